' Builds a short settings code from the window type, mode, colour, number base, angle unit and
' scale when the calculator exits. If that code differs from the stored one, it writes it into the
' control line of the readme file, then disposes the form. Closing the window runs the same path.
' The other menu handlers switch the layout, open the Adjuster or dBCColor form modally, or apply
' a preset colour through dBCColor's handlers.
Option Strict On
Option Explicit On 

Imports System
Imports System.IO

Partial Public Class dBigCalculator
    Inherits System.Windows.Forms.Form

    Public WithEvents tbNum As System.Windows.Forms.TextBox
    Public WithEvents tbFormula As System.Windows.Forms.TextBox
    Public WithEvents lbMode0 As System.Windows.Forms.Label
    Public WithEvents lbDigits As System.Windows.Forms.Label
    Public WithEvents lbInverse As System.Windows.Forms.Label
    Public WithEvents lbAngle As System.Windows.Forms.Label
    Public WithEvents lbSize0 As System.Windows.Forms.Label
    Public WithEvents lbSize As System.Windows.Forms.Label

    'Menuがクリックされた時の処理
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click


        '初期化
        Dim TCType As String
        ' InStr returns 0 when the title lacks the keyboard suffix. That gives A, or B in formula
        ' mode, for the normal window, and K, or J in formula mode, for the keyboard window.
        If InStr(Me.Text, " (Keyboard Type)") = 0 Then
            TCType = "A"
            If lbMode.Text = "数式計算" Then TCType = "B"
        Else
            TCType = "K"
            If lbMode.Text = "数式計算" Then TCType = "J"

        End If

        TCType &= BCColor

        ' Base 10 adds "0", base 8 adds "8", and any other value adds "2".
        If lbDigits.Text = "10" Then TCType &= "0" Else If lbDigits.Text = "8" Then TCType &= "8" Else TCType &= "2"
        TCType &= Strings.Left(lbAngle.Text, 1)
        ' Pads the scale to three digits: Scl 5 becomes "00" & "5" = "005", and Scl 100 becomes
        ' "00100", trimmed to "100". A scale over 999 keeps only its last three digits.
        TCType &= Strings.Right("00" & CStr(Scl), 3)

        ' An unchanged code skips all file work and goes straight to disposing the form.
        If TCType = BgBgCType Then GoTo ENDRTN


        BgBgCType = TCType


        Dim FR As StreamReader
        Dim FW As StreamWriter
        ' Lines are stored from index 1, and index 0 stays unused. A file longer than 1000 lines
        ' raises an index error, which ends in the Catch below.
        Dim Buf(1000) As String
        Dim n As Short
        Dim i As Short
        Dim j As Short
        Dim nMax As Short

        Try
            FR = New StreamReader(readmePath, System.Text.Encoding.GetEncoding("Shift-JIS"))

            While FR.Peek >= 0

                n += 1s

                Buf(n) = FR.ReadLine
            End While

            FR.Close()

            nMax = n

            ' If no line holds the marker, the loop ends with i = nMax + 1, which the next test
            ' catches.
            For i = 1s To nMax
                If InStr(Buf(i), "[dBigCalculator_ControlString]") <> 0 Then Exit For
            Next

            If i > nMax Then
                MsgBox("ReadMeファイルが破損しているため設定の変更を保存できませんでした。", , "表示の大きな電卓_VB.NETの終了")

                GoTo ENDRTN
            End If


            j = CShort(InStr(Buf(i), "Consented"))

            ' "Consented" is 9 characters, so Left(j + 8) keeps the text up to its end. Mid from j
            ' + 16 then drops the 7 characters after it, which are the old code. For example, with
            ' j = 31 it keeps characters 1–39, inserts the new code, and resumes at character 47.
            ' If "Consented" is absent, j is 0.
            Buf(i) = Strings.Left(Buf(i), j + 8) & BgBgCType & Mid$(Buf(i), j + 16)

            ' False overwrites the file. It is rewritten in the same Shift-JIS encoding it was
            ' read in, so the Japanese text round-trips.
            FW = New StreamWriter(readmePath, False, System.Text.Encoding.GetEncoding("Shift-JIS"))

            For i = 1s To nMax

                '上書き
                FW.WriteLine(Buf(i))
            Next

            FW.Close()

        Catch ex As Exception
            MsgBox("エラー発生により設定の変更を保存できませんでした。", , "表示の大きな電卓_VB.NETの終了")

            GoTo ENDRTN
        End Try


' The success, missing-marker and error paths all end here, so the form is disposed in each case.
ENDRTN:


        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closing the window by any means runs the same save-and-dispose path. The handler ignores its
    ''' sender and event arguments, so passing Nothing is enough.
    ''' </summary>
    Private Sub dBigCalculator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        終了ToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub 普通の電卓ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 普通の電卓ToolStripMenuItem.Click
        Dim sOldHeight As Short
        ' ChangeBCSize gives the formula box its designed height again. The box is anchored to the
        ' bottom, so changing the form by the old height less the new one gives the box its old
        ' height back and keeps the rest of the form the same: at 100% a box shrunk to 0 makes the
        ' form 55 shorter.
        sOldHeight = CShort(Me.tbFormula.Height)
        GeneralType()

        ChangeBCSize()
        Me.Height = Me.Height + sOldHeight - tbFormula.Height
    End Sub

    Private Sub キーボード専用ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キーボード専用ToolStripMenuItem.Click
        KeyBoardType()
    End Sub
    
    Private Sub サイズ変更ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles サイズ変更ToolStripMenuItem.Click
        '「サイズ変更」をクリック
        Dim Fm5 As New Adjuster()

        ' ShowDialog blocks until the Adjuster closes. A form shown modally is not disposed on
        ' close, so it is disposed explicitly.
        Fm5.ShowDialog()
        Fm5.Dispose()
    End Sub

    Private Sub 色指定フォームToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 色指定フォームToolStripMenuItem.Click
        '「色指定フォーム」をクリック
        Dim Fm2 As New dBCColor()

        Fm2.ShowDialog()
        Fm2.Dispose()

    End Sub


    Private Sub 白ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 白ToolStripMenuItem.Click
        ' Each colour item calls the matching handler on dBCColor with Nothing for both arguments,
        ' so the menu and that form share one colour routine.
        dBCColor.rbColorW_Click(Nothing, Nothing)

    End Sub

    Private Sub ピンクToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ピンクToolStripMenuItem.Click
        dBCColor.rbColorP_Click(Nothing, Nothing)
    End Sub

    Private Sub 黄ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 黄ToolStripMenuItem.Click
        dBCColor.rbColorY_Click(Nothing, Nothing)
    End Sub

    Private Sub 藤ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 藤ToolStripMenuItem.Click
        dBCColor.rbColorZ_Click(Nothing, Nothing)
    End Sub

    Private Sub 浅黄ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 浅黄ToolStripMenuItem.Click
        dBCColor.rbColorJ_Click(Nothing, Nothing)
    End Sub

    Private Sub 緑ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 緑ToolStripMenuItem.Click
        dBCColor.rbColorG_Click(Nothing, Nothing)
    End Sub

    Private Sub 黒ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 黒ToolStripMenuItem.Click
        dBCColor.rbColorD_Click(Nothing, Nothing)
    End Sub

    Private Sub 青ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 青ToolStripMenuItem.Click
        dBCColor.rbColorN_Click(Nothing, Nothing)
    End Sub

    Private Sub 赤ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 赤ToolStripMenuItem.Click
        dBCColor.rbColorR_Click(Nothing, Nothing)
    End Sub

    Private Sub シアンToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles シアンToolStripMenuItem.Click
        dBCColor.rbColorI_Click(Nothing, Nothing)
    End Sub

End Class
