Imports System.Reflection
Imports System.Threading

' Every test drives the one calculator window, so they run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' work on one STA thread with its own message loop, the thread that owns the
''' calculator's default instance (My.Forms keeps one per thread). A timer on that thread answers
''' the modal boxes and dialogs that the code opens: a message box with its first button (OK or
''' Yes), keeping its text in Shown, and a dialog with the next queued answer, or by closing it.
''' </summary>
Friend Module Ui
    Private ReadOnly Marshal As Control = StartThread()
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Seen As New HashSet(Of Form)
    Private Failure As Exception
    Friend ReadOnly Shown As New List(Of String)

    Private Function StartThread() As Control
        Dim made As Control = Nothing
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                made = New Control()
                                made.CreateControl()
                                Dim tick As New Windows.Forms.Timer With {.Interval = 50}
                                AddHandler tick.Tick, AddressOf Answer
                                tick.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        Return made
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim box As Boolean = f.GetType().Name = "MessageBoxForm"
            If box Then
                ' Pressed on every tick until it is gone: a box not yet laid out ignores a click.
                If Seen.Add(f) Then Shown.Add(CStr(Field(f, "msgbox_text")))
                CType(Field(f, "buttons"), Button())(0).PerformClick()
            ElseIf Seen.Add(f) Then
                Try
                    ' A window manager would activate the dialog; Xvfb has none, so its Activated
                    ' handler, which fills it, is run here.
                    GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {EventArgs.Empty})
                    If Answers.Count > 0 Then Answers.Dequeue()(f) Else f.Close()
                Catch ex As Exception
                    Failure = ex
                    f.Close()
                End Try
            End If
        Next
    End Sub

    Private Function Field(box As Form, name As String) As Object
        Return box.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
    End Function

    ''' <summary>Queues what is done to the next modal form that opens.</summary>
    Friend Sub Expect(answer As Action(Of Form))
        Answers.Enqueue(answer)
    End Sub

    Friend Sub Run(work As Action)
        Dim err As Exception = Nothing
        Failure = Nothing
        Marshal.Invoke(Sub()
                           Try
                               work()
                           Catch ex As Exception
                               err = ex
                           End Try
                       End Sub)
        If err Is Nothing Then err = Failure
        If err IsNot Nothing Then Throw New Exception("On the UI thread: " & err.Message, err)
    End Sub

    ''' <summary>
    ''' A fresh start of the calculator: its default instance, shown, as the program makes it.
    ''' </summary>
    Friend Function Calc() As dBigCalculator
        Dim c As dBigCalculator = Nothing
        Run(Sub()
                Answers.Clear()
                Shown.Clear()
                dBigCalculator_VBNET.My.MyProject.Forms.dBigCalculator = Nothing
                c = dBigCalculator_VBNET.My.MyProject.Forms.dBigCalculator
                c.Show()
            End Sub)
        Return c
    End Function

    ''' <summary>
    ''' A key as the form gets it with KeyPreview on: down, the character it types, if any, and up,
    ''' first to the form and then to the control that has the focus.
    ''' </summary>
    Friend Sub Key(c As dBigCalculator, k As Keys, Optional ch As Char = Nothing)
        Dim targets As New List(Of Control) From {c}
        If c.ActiveControl IsNot Nothing AndAlso c.ActiveControl.Focused Then targets.Add(c.ActiveControl)
        For Each t In targets
            Raise(t, "OnKeyDown", New KeyEventArgs(k))
        Next
        If ch <> Nothing Then
            For Each t In targets
                Raise(t, "OnKeyPress", New KeyPressEventArgs(ch))
            Next
        End If
        For Each t In targets
            Raise(t, "OnKeyUp", New KeyEventArgs(k))
        Next
    End Sub

    ''' <summary>Types each character with the key that makes it, letters and digits by their own.</summary>
    Friend Sub Type(c As dBigCalculator, text As String)
        For Each ch In text
            Dim k As Keys = Keys.None
            If Char.IsDigit(ch) Then k = Keys.D0 + AscW(ch) - 48
            If Char.IsLetter(ch) Then k = Keys.A + AscW(Char.ToUpper(ch)) - 65
            Key(c, k, ch)
        Next
    End Sub

    Friend Sub Raise(target As Control, name As String, args As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub
End Module
