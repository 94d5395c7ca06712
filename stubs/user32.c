/*
 * Stand-in for the two functions of Windows' USER32.DLL that HelpOpen (src/CommonRoutine.vb)
 * calls, for running the calculator under Mono. USER32.DLL cannot be had off Windows; the build
 * compiles this file into the program's folder as libUSER32.DLL.so, the name under which Mono
 * looks for USER32.DLL there.
 *
 * This desktop holds no window titled as the help, so FindWindow answers 0 as Windows does when
 * no window has the title, and ShowWindow, with no window to show, answers 0.
 */

int FindWindow(const char *class_name, const char *window_name)
{
    (void)class_name;
    (void)window_name;
    return 0;
}

int ShowWindow(void *window, int command)
{
    (void)window;
    (void)command;
    return 0;
}
