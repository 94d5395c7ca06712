' Shared helpers for the calculator form: opening the help file, reading a marker line from
' ReadMe.txt for the version box, stripping a leading "=" from a formula, and formatting an
' XGFloat for the memo display. HelpOpen first looks for an already open help window and only
' starts the .chm when none exists, keeping the process in dBigCalculator.eProcess.
Option Strict Off
Option Explicit On

Imports System.IO

Module CommonRoutine

    ' A Declare passes a String as VBByRefStr, which Mono cannot marshal from Nothing; as LPTStr
    ' Nothing still arrives as the null class name that FindWindow takes for "any class".
    Private Declare Auto Function FindWindow Lib "USER32.DLL" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPTStr)> ByVal cnm As String, ByVal cap As String) As Integer
    Private Declare Auto Function ShowWindow Lib "USER32.DLL" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Integer


    Sub HelpOpen()
        Dim fileName As String
        Dim wnd As IntPtr
        fileName = "dBigCalculatorHelp_VBNET"

        ' The match is by window title equal to the bare file name, so a nonzero handle means the
        ' help is already open.
        wnd = New IntPtr(FindWindow(Nothing, fileName))

        If Not (wnd = IntPtr.Zero) Then
            Call ShowWindow(wnd, 9)
            'アプリが最小化されている場合は復元する
            Exit Sub
        End If
        Try
            ' The full path is built only after the title search, and it also appears in the
            ' not-found message.
            fileName = Application.StartupPath + "\" + fileName
            dBigCalculator.eProcess = Process.Start(fileName + ".chm")
        Catch err As Exception
            MsgBox("ヘルプファイル(" + fileName + ".chm)が見つかりません。", vbOKOnly, "大きな電卓_VB.NETヘルプ")
        End Try
    End Sub
    Sub VersionInfo()
        Dim Rbuf As String
        Dim filePath As String
        Rbuf = ""
        filePath = Application.StartupPath + "\ReadMe.txt"
        Try
            Dim sr1 As New StreamReader(filePath, System.Text.Encoding.GetEncoding("Shift-JIS"))    '文字コード指定で読み込み'

            Do While sr1.Peek() >= 0               '1行ずつ読み込み'
                Rbuf = sr1.ReadLine
                If (InStr(Rbuf, "[dBigCalculator_ControlString]") <> 0) Then
                    ' Keeps up to 10 characters from the first "("; a marker line without "("
                    ' makes Mid raise, and the Catch then leaves Rbuf empty.
                    Rbuf = Mid(Rbuf, InStr(Rbuf, "("), 10)
                    Exit Do
                End If
                ' Reset so a file without the marker yields "" rather than its last line.
                Rbuf = ""
            Loop

            sr1.Close()
        Catch err As Exception
            Rbuf = ""
        End Try
        MsgBox("表示の大きな電卓_VB.NET : V0.01" + vbLf + vbLf + Rbuf + " ご利用開始" + vbLf + vbLf + "Copyright 2015 Example Works", vbOKOnly, "バージョン情報")
    End Sub
    Function XnStSet(ByVal Formula As String) As String
        Dim S As String
        S = Trim(Formula)
        ' "  = 1+2" becomes "1+2"; only one leading "=" is removed.
        If Left(S, 1) = "=" Then S = LTrim(Mid(S, 2))
        XnStSet = S
    End Function
    Function MemoFloat(ByRef MemoN As XGFloat) As String
        'Memo表示用のXGFloat変換
        Dim e As Long
        Dim Rbuf, temp As String
        If MemoN.m(0) + MemoN.m(1) = 0 Then
            Rbuf = "0.0"
        Else
            ' Example: m(0)=1, m(1)=2345, e=-3 gives "1.0000002345...e-3", with a non-negative
            ' exponent shown as "e+".
            Rbuf = Trim(Str(MemoN.m(0))) + "." + Right("0000000000" + Trim(Str(MemoN.m(1))), 10)
            e = MemoN.e
            temp = "e+" + Trim(Str(e))
            If e < 0 Then temp = "e" + Trim(Str(e))
            Rbuf = Rbuf + "..." + temp
            If MemoN.s < 0 Then Rbuf = "-" + Rbuf
        End If
        MemoFloat = Rbuf
    End Function

End Module
