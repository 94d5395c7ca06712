' Handles the calculator form's menus and buttons, switching between the "逐次計算" and "数式計算" modes
' and routing key and button input to the text box that is active. lbMode.Text holds the mode and
' lbIR.Text holds the input state ("Input", " Recalled Memo.X", "数式の入力中", results), and nearly
' every handler branches on these two strings. In formula mode, Exec moves from formula entry
' through one prompt per X variable and then to ExecFormula. ProcessAdd fills the 100-row lbP
' history table that the history dialog shows, and cmbClear_Click resets the variables, the
' history and the input state.
Option Explicit On
Imports System.Windows.Forms

Partial Public Class dBigCalculator
    Inherits System.Windows.Forms.Form

#Region "Manu Selections"

    ''' <summary>
    ''' Does nothing if this mode is already active, and switches only after the user answers Yes to
    ''' the explanation dialog.
    ''' </summary>
    Private Sub 逐次計算ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 逐次計算ToolStripMenuItem.Click
        If lbMode.Text = "逐次計算" Then
            MsgBoxBC("ただいま、逐次計算実行中です。", vbOKOnly, "計算モードの変更")
            Exit Sub
        End If

        Dim Outstr As String = "計算モードを逐次計算モードに切り替えます。" + vbCr + _
            "一般的な電卓と同様に、演算子や関数が入力される毎に計算をします。" + vbCr + _
            "関数計算は数値入力が先行し関数指定は後からとなります。" + vbCr + _
            "入力数値には、Xと２桁の数字で表した変数名が自動的に付けられます。" + vbCr + _
            "計算結果にも変数名が付けられ、その内容を示す数式も表示されます。" + vbCr + _
            "また、現在の数式は数式欄へ表示されるので確認ができます。"
        If MsgBoxBC(Outstr, vbYesNo, "計算モードの変更") = MsgBoxResult.No Then Exit Sub

        逐次計算セット()

    End Sub

    Private Sub 逐次計算セット()
        ' Font sizes scale with Scl as a percentage, so with Scl = 100 the Exec/equals caption is
        ' 22 pt.
        Dim scl1 As Single = Scl / 100

        cmbEqual.Text = "＝"
        cmbEqual.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 22 * scl1, FontStyle.Bold)
        cmbMemoClear.Text = "MC"
        cmbMemoReCall.Text = "MR"
        cmbMemoPlus.Text = "M+"
        tlTip.SetToolTip(cmbMemoClear, "メモリの消去")
        tlTip.SetToolTip(cmbMemoPlus, "メモリへ加算")
        tlTip.SetToolTip(cmbMemoReCall, "メモリの呼び出し")
        tbFormula.TabStop = False
        lbMode.Text = "逐次計算"

        ' Clearing last is what sets lbIR and lbX to this mode's starting text and moves focus to
        ' tbNum, so the mode label must already be set.
        cmbClear_Click(Nothing, Nothing)
    End Sub

    Private Sub 数式計算ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 数式計算ToolStripMenuItem.Click
        If lbMode.Text = "数式計算" Then
            MsgBoxBC("ただいま、数式計算実行中です。", vbOKOnly, "計算モードの変更")
            Exit Sub
        End If

        Dim Outstr As String = "計算モードを数式計算モードに切り替えます。" + vbCr + _
            "数式欄に数式を記入後 Execボタンをクリックします。" + vbCr + _
            "Xと２桁の数字で表示した変数が数式内にあれば入力要求があります。" + vbCr + _
            "入力すべき変数がなければ、即計算が実行され結果が表示されます。" + vbCr + _
            "変数の入力は、対応する数を数値欄へ記入後 Execボタンをクリックします。" + vbCr + _
            "全ての変数を入力し終われば計算が実行され結果が表示されます。" + vbCr + _
            "なお、メモリ内の数値を用いる場合は、あらかじめ保存しておきます。"
        If MsgBoxBC(Outstr, vbYesNo, "計算モードの変更") = MsgBoxResult.No Then Exit Sub

        数式計算セット()

    End Sub

    Private Sub 数式計算セット()
        Dim scl1 As Single = Scl / 100

        cmbEqual.Text = "Exec"
        cmbEqual.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 22 * scl1, FontStyle.Bold)
        FormulatingSet()
        tbFormula.TabStop = True
        lbMode.Text = "数式計算"

        ' Because lbMode was set first, the clear takes its formula branch: lbIR becomes "数式の入力中"
        ' and focus goes to tbFormula.
        cmbClear_Click(Nothing, Nothing)
    End Sub

    Private Sub 有効８桁ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 有効８桁ToolStripMenuItem.Click
        ' Each digit setting uses a display font of Scl * 0.72 points and differs only in
        ' typeface, label and Ksize1.
        Dim scl1 As Single = Scl * 0.72
        lbDigits.Text = "8"
        Ksize1 = 8
        tbNum.Font = New System.Drawing.Font("Arial", scl1, FontStyle.Bold)
    End Sub

    Private Sub 有効１０桁ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 有効１０桁ToolStripMenuItem.Click
        Dim scl1 As Single = Scl * 0.72
        lbDigits.Text = "10"
        Ksize1 = 10
        tbNum.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", scl1, FontStyle.Bold)
    End Sub

    Private Sub 有効１２桁ToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 有効１２桁ToolStripMenuItem.Click
        Dim scl1 As Single = Scl * 0.72
        lbDigits.Text = "12"
        Ksize1 = 12
        tbNum.Font = New System.Drawing.Font("Arial Narrow", scl1, FontStyle.Bold)
    End Sub

    Private Sub DegreeToolStripMenuItem_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DegreeToolStripMenuItem.Click
        lbAngle.Text = "Degree"
    End Sub

    Private Sub RadianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadianToolStripMenuItem.Click
        lbAngle.Text = "Radian"
    End Sub

    Private Sub GradianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradianToolStripMenuItem.Click
        lbAngle.Text = "Gradian"
    End Sub

    Private Sub 計算履歴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 計算履歴ToolStripMenuItem.Click
        Dim PrF As New ProcessForm
        ' With NlbP at zero the dialog is not shown at all.
        If NlbP = 0 Then Exit Sub
        ' In 逐次計算 mode, a current result that already holds a value (x = 0) is added to the
        ' history first, so the dialog includes it.
        If lbMode.Text = "逐次計算" And lbIR.Text <> "Input" And Xn(nx).x = 0 Then ProcessAdd(nx)
        PrF.ShowDialog()
        PrF.Dispose()
    End Sub

    ''' <summary>
    ''' Turns a value into history text: st gets the mantissa with its decimal point and es gets the
    ''' exponent suffix. Because a is ByRef, the carry step below also changes the caller's value.
    ''' </summary>
    Private Sub ProcessValue(ByRef a As XGFloat, ByRef st As String, ByRef es As String)

        Dim ex As Integer = a.e

        ' A low chunk of exactly 9999999999 is rounded up into the middle chunk, and a middle
        ' chunk that overflows ten digits carries into m(0).
        If a.m(2) = 9999999999.0# Then
            a.m(2) = 0
            a.m(1) = a.m(1) + 1
        End If

        If a.m(1) > 9999999999.0# Then
            a.m(0) = a.m(0) + Fix(a.m(1) / 10000000000.0#)
            a.m(1) = 0
        End If

        Dim L As Short

        If a.m(0) + a.m(1) + a.m(2) = 0 Then
            ' For zero, ex stays equal to a.e, so es is still built from the stored exponent.
            st = "0."
        Else
            st = Trim(Str(a.m(0)))
            L = Len(st)
            ' The middle and low chunks are zero-padded to ten digits each, and L remembers how
            ' many digits the leading chunk had.
            st = st + Trim(Strings.Right("0000000000" + Trim(Str(a.m(1))), 10) + Strings.Right("0000000000" + Trim(Str(a.m(2))), 10))

            ' Small negative exponents give plain notation: m = 123, 4500000000, 0 with e = -1
            ' puts the point after L + e = 2 digits, giving "12.345" after trailing zeros are
            ' removed. Otherwise the point goes after the first digit and the exponent becomes e +
            ' L - 1, so e = 5 gives "1.2345" and "e+7".
            If ex <= 0 And ex > -10 And L + ex > 0 Then
                L = L + ex
                ex = 0
            Else
                ex = ex + L - 1
                L = 1
            End If

            st = Strings.Left(st, L) + "." + Mid(st, L + 1)
            If a.s < 0 Then st = "-" + st
            Do While Strings.Right(st, 1) = "0"
                st = Strings.Left(st, Len(st) - 1)
            Loop

        End If

        L = Len(st)
        ' The mantissa text, including any minus sign, is cut to 15 characters.
        If L > 15 Then st = Strings.Left(st, 15)

        If ex > 0 Then
            es = "e+" + Trim(Str(ex))
        ElseIf ex < 0 And ex > -2100000000 Then
            es = "e" + Trim(Str(ex))
        Else
            es = ""
        End If

    End Sub

    ''' <summary>
    ''' Writes row NlbP of lbP as name, mantissa, exponent and XnSt text. The name is "X" plus two
    ''' digits, so nx = 7 gives "X07".
    ''' </summary>
    Private Sub ProcessAdd(ByVal nx As Short)
        Dim est As String = "", est2 As String = ""

        ProcessValue(Xn(nx), est2, est)

        lbP(NlbP, 0) = "X" + Strings.Right("0" + Trim(Str(nx)), 2)
        lbP(NlbP, 1) = est2
        lbP(NlbP, 2) = est
        lbP(NlbP, 3) = XnSt(nx)

        ' After row 99 is written the counter becomes 0. A later call then writes row 0 again and
        ' continues from 1.
        If NlbP = 99 Then
            NlbP = 0       ' value zero is used to indicate full up 
        ElseIf NlbP = 0 Then
            NlbP = 1
        Else
            ' If equal to the previous one do not record
            If lbP(NlbP, 0) = lbP(NlbP - 1, 0) And lbP(NlbP, 1) = lbP(NlbP - 1, 1) And lbP(NlbP, 2) = lbP(NlbP - 1, 2) And lbP(NlbP, 3) = lbP(NlbP - 1, 3) Then Exit Sub
            ' A row identical to the previous one has already been written, but the counter is not
            ' advanced, so the next entry overwrites it.
            NlbP = NlbP + 1
        End If

    End Sub

    Private Sub ヘルプの表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ヘルプの表示ToolStripMenuItem.Click
        HelpOpen()
    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        VersionInfo()
    End Sub

#End Region

#Region "Command Buttons"

    Private Sub cmbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClear.Click
        Dim ix As Short

        ' nx = -1 means no current variable. Every Xn slot is reset with x = 1, which the recall
        ' steps below treat as "no value yet" and answer by asking for input.
        nx = -1

        For ix = 0 To 200
            Xn(ix).ReSet(Nsize, 0, 0, 0)
            Xn(ix).x = 1
        Next ix

        tbNum.Text = ""

        tbFormula.Text = ""
        If lbMode.Text = "逐次計算" Then
            lbIR.Text = "（入力値　または　計算結果）"
            lbX.Text = "数値"
        Else
            lbX.Text = ""
            lbIR.Text = "数式の入力中"
            FormulatingSet()
        End If

        cbInverse.Checked = False

        NlbP = 0

        For ix = 0 To 99
            Dim j As Short
            For j = 0 To 3
                lbP(ix, j) = ""
            Next j
        Next ix

        ' Clearing the Tag ends edit mode, which the button handlers detect by a Tag that ends in
        ' "Edit".
        cmbBack.Tag = ""
        tbFormula.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Window)

        If lbMode.Text = "逐次計算" Then tbNum.Focus()
        If lbMode.Text = "数式計算" Then tbFormula.Focus()

    End Sub

    Private Sub cmbClearEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClearEntry.Click

        ' Buttons are ignored while edit mode is active.
        If Strings.Right(cmbBack.Tag, 4) = "Edit" Then Exit Sub

        ' With part of the formula selected, the user must confirm, because CE erases the whole
        ' formula and not only the selection.
        If tbFormula.SelectionLength <> 0 And lbIR.Text = "数式の入力中" Then
            If MsgBoxBC("CEボタン（Delキー）は入力値全体を消去します。" + vbLf + "部分的に消去する場合は入力エディトモードに入ってから行って下さい。" + vbLf + _
                "入力値全体を消去していいですか。", vbOKCancel, "入力値の消去") = MsgBoxResult.Cancel Then Exit Sub
        End If

        If lbMode.Text = "逐次計算" Then
            If lbIR.Text = "Input" Then
                tbNum.Text = ""
            End If
        Else
            If lbIR.Text = "数式の入力中" Then
                tbFormula.Text = ""
            ElseIf Strings.Left(lbIR.Text, 5) = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo." Then
                lbIR.Text = "Input"
                tbNum.Text = ""
            End If
        End If

    End Sub

    Private Sub cmbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBack.Click
        Dim mst As String, Le As Short

        ' Trailing spaces are trimmed before the last character is removed. In the number box, the
        ' message text containing "表示できません" is left untouched.
        If Strings.Right(cmbBack.Tag, 4) = "Edit" Then Exit Sub

        If lbIR.Text = "Input" Then
            mst = RTrim(tbNum.Text)
            If InStr(1, mst, "表示できません") <> 0 Then Exit Sub
            Le = Len(mst)
            If Le = 0 Then Exit Sub
            tbNum.Text = Strings.Left(mst, Le - 1)
        ElseIf lbIR.Text = "数式の入力中" Then
            Dim st As String = RTrim(tbFormula.Text)
            Le = Len(st)
            If Le = 0 Then Exit Sub
            tbFormula.Text = Strings.Left(st, Le - 1)
            tbFormula.Focus()
            tbFormula.SelectionStart = Len(tbFormula.Text)
            tbFormula.ScrollToCaret()
        End If

    End Sub
#End Region

#Region "Calculational Button Control"

    Private Sub cmbFunctions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFunctions.Click
        ' In formula mode the function picker opens only while a formula is being typed.
        If lbMode.Text = "数式計算" And lbIR.Text <> "数式の入力中" Then Exit Sub

        FuncF = New Functions
        FuncF.ShowDialog()
        FuncF.Dispose()

    End Sub

    ''' <summary>
    ''' Central dispatcher for calculator buttons. CtbChar is the text to enter and CtbAct selects
    ''' the action: "n1" digit or symbol, "nPai", "nPM", "n1Byx", "cee", and the "c1", "c2" and "ce"
    ''' prefixes.
    ''' </summary>
    Public Sub CmdBtn_Control(ByVal CtbChar As String, ByVal CtbAct As String)

        If Strings.Right(cmbBack.Tag, 4) = "Edit" Then Exit Sub

        If lbMode.Text = "逐次計算" Then
            If CtbAct = "n1" Then ' Clicked with an Integer of the range 0 to 9 ************************
                ' Blocks a second decimal point, and a second exponent marker, in the number being
                ' typed.
                If lbIR.Text = "Input" And CtbChar = "." And InStr(1, tbNum.Text, ".") <> 0 Then Exit Sub
                If CtbChar = "e+" And InStr(1, tbNum.Text, "e") <> 0 Then Exit Sub
                cmbNumAdd(CtbChar)
            ElseIf CtbAct = "nPai" Then
                cmbNumPai()
            ElseIf CtbAct = "nPM" Then
                If tbNum.Text = "" Then Exit Sub
                cmbNumPM()
            ElseIf CtbAct = "n1Byx" Then
                If tbNum.Text = "" Then Exit Sub
                cmbNum1Byx()
            ElseIf Strings.Left(CtbAct, 2) = "c2" Then
                cmbCal2(CtbChar, CtbAct)
            ElseIf Strings.Left(CtbAct, 2) = "c1" Then
                cmbCal1(CtbChar, CtbAct)
            ElseIf Strings.Left(CtbAct, 2) = "ce" Then
                cmbCalce(CtbChar, CtbAct)
            End If
            ' After each sequential step, the formula box scrolls to its end so the newest part
            ' stays visible.
            tbFormula.SelectionStart = Len(tbFormula.Text)
            tbFormula.ScrollToCaret()

        Else ' in case that mode is " Numerics"
            If CtbAct = "n1" Then ' Clicked with an Integer of the range 0 to 9 ************************
                ' In formula mode a digit goes to tbNum while a variable value is being entered,
                ' or is appended to the formula text while the formula is being typed.
                If lbIR.Text = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo." Then
                    If lbIR.Text = "Input" And CtbChar = "." And InStr(1, tbNum.Text, ".") <> 0 Then Exit Sub
                    If CtbChar = "e+" And InStr(1, tbNum.Text, "e") <> 0 Then Exit Sub
                    cmbNumAdd(CtbChar)
                ElseIf lbIR.Text = "数式の入力中" Then
                    tbFormula.Text = tbFormula.Text + CtbChar
                    tbFormula.Focus()
                    tbFormula.SelectionStart = Len(tbFormula.Text)
                    tbFormula.ScrollToCaret()
                    Exit Sub
                End If
            ElseIf CtbAct = "nPM" Then
                If tbNum.Text = "" And lbIR.Text <> "数式の入力中" Then Exit Sub
                cmbNumPM()
            ElseIf CtbAct = "n1Byx" Then
                If tbNum.Text = "" Then Exit Sub
                cmbNum1Byx()
            ElseIf CtbAct = "cee" Then

                ' "cee" (Exec) acts on the current state: after a result it returns to formula
                ' entry, during formula entry it starts the variable prompts, and during a prompt
                ' it accepts the value and moves on.
                If Strings.Left(lbIR.Text, 4) = "計算結果" Then
                    tbNum.Text = ""
                    lbX.Text = ""
                    lbIR.Text = "数式の入力中"

                    tbFormula.Focus()
                    FormulatingSet()
                    tbFormula.SelectionLength = 0
                    tbFormula.SelectionStart = Len(tbFormula.Text)


                ElseIf Strings.Left(lbIR.Text, 5) <> "Input" And Strings.Left(lbIR.Text, 15) <> " Recalled Memo." And tbFormula.Text <> "" Then
                    ' from Formulating Mode to Recall mode Phase-1 

                    cmbMemoClear.Text = "MC"
                    cmbMemoReCall.Text = "MR"
                    cmbMemoPlus.Text = "M+"
                    tlTip.SetToolTip(cmbMemoClear, "メモリの消去")
                    tlTip.SetToolTip(cmbMemoPlus, "メモリへ加算")
                    tlTip.SetToolTip(cmbMemoReCall, "メモリの呼び出し")

                    ' The formula is rearranged first, then XnnInputPrepare fills nxmax with the
                    ' number of variables to prompt for and nxs with their indexes, starting at
                    ' nxs(1).
                    tbFormula.Text = FmArrange(tbFormula.Text, Xn)
                    XnnInputPrepare(tbFormula.Text, nxmax, nxs)
                    tbNum.Focus()

                    ' With nxmax at 100 or more no prompting starts, and with zero variables the
                    ' formula runs at once.
                    If nxmax >= 100 Then Exit Sub
                    If nxmax = 0 Then
                        lbIR.Text = "Input Terminated"
                        ExecFormula(tbFormula.Text)
                        Exit Sub
                    End If

                    nx2 = 1
                    nx = nxs(nx2)

                    lbX.Text = "X" + Strings.Right("0" + CStr(nx), 2)
                    lbIR.Text = " Recalled Memo.X"

                    ' A variable that already holds a value (x other than 1) is shown as a
                    ' recalled value that Exec can accept as it is. Otherwise the prompt waits for
                    ' typed input.
                    If Xn(nx).x <> 1 Then
                        tbNum.Text = SjToMj_X2C(Xn(nx))
                    Else
                        lbIR.Text = "Input"
                    End If

                ElseIf Strings.Left(lbIR.Text, 5) = "Input" Or Strings.Left(lbIR.Text, 15) = " Recalled Memo." Then
                    ' from Recall Mode to Formulating Mode

                    If lbIR.Text = "Input" Then
                        ' Only typed input is parsed from the box; a recalled value keeps what is
                        ' already in Xn(nx). Each accepted value is added to the history.
                        Xn(nx) = NumBox()
                    End If
                    ProcessAdd(nx)
                    nx2 = nx2 + 1
                    nx = nxs(nx2)
                    ' Once the counter passes nxmax, every variable has been supplied and the
                    ' formula is executed.
                    If nx2 > nxmax Then
                        lbIR.Text = "Input Terminated"
                        ExecFormula(tbFormula.Text)
                    Else
                        lbX.Text = "X" + Strings.Right("0" + CStr(nx), 2)
                        tbNum.Text = ""
                        lbIR.Text = " Recalled Memo.X"

                        If Xn(nx).x <> 1 Then
                            tbNum.Text = SjToMj_X2C(Xn(nx))
                        Else
                            lbIR.Text = "Input"
                        End If
                    End If
                End If
                If lbIR.Text = "数式の入力中" Then
                    tbFormula.Focus()
                End If
            Else
                If lbIR.Text = "数式の入力中" Then
                    ' Operators and functions are appended with a leading space. With Inverse
                    ' checked, a "c1pa" function gets "-1" appended and Inverse is turned off.
                    tbFormula.Text = tbFormula.Text + " " + CtbChar
                    If CtbAct = "c1pa" And cbInverse.Checked = True Then
                        tbFormula.Text = tbFormula.Text + "-1"
                        cbInverse.Checked = False
                    End If
                    tbFormula.Focus()
                    tbFormula.SelectionStart = Len(tbFormula.Text)
                    tbFormula.ScrollToCaret()
                End If
            End If
        End If

    End Sub

#End Region

#Region "Others"

    Private Sub cmbMemoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMemoClear.Click
        ' During formula entry the memory buttons insert names instead: MC appends " X", MR
        ' appends " A", and M+ appends the next unused X variable.
        If lbIR.Text <> "数式の入力中" Then
            MemoAE(0).ReSet(Nsize, 0, 0, 0)
            cmbMemoReCall.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
        Else
            tbFormula.Text = tbFormula.Text + " X"
            tbFormula.Focus()
            tbFormula.SelectionStart = Len(tbFormula.Text)
        End If
    End Sub

    Private Sub cmbMemoReCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMemoReCall.Click
        If lbMode.Text = "逐次計算" Then
            ' In 逐次計算 mode TopNum is called first unless a number is being typed.
            If Strings.Left(lbIR.Text, 5) <> "Input" Then TopNum()
        Else
            If lbIR.Text = "数式の入力中" Then
                tbFormula.Text = tbFormula.Text + " A"
                tbFormula.Focus()
                tbFormula.SelectionStart = Len(tbFormula.Text)
                Exit Sub
            End If
        End If

        lbIR.Text = " Recalled Memo."
        tbNum.Text = SjToMj_X2C(MemoAE(0))

        ' The recalled memory is also stored into the variable named by the last two characters of
        ' lbX, so "X07" stores into Xn(7).
        Dim ix As Short = Val(Strings.Right(lbX.Text, 2))
        Xn(ix) = MemoAE(0)
        XnSt(ix) = XnStSet(lbIR.Text)

    End Sub

    Private Sub cmbMemoPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMemoPlus.Click
        If lbIR.Text <> "数式の入力中" Then
            ' Memory cannot be added to while the number is shown in degree-minute-second form.
            If InStr(1, tbNum.Text, "ﾟ") <> 0 Then MsgBoxBC(" 度分秒表示のときはメモリ加算できません。", vbOKOnly, "メモリへの加算") : Exit Sub
            Dim nx1 As Short, A As XGFloat
            nx1 = Val(Strings.Right(lbX.Text, 2))
            ' The stored value is used when the variable holds one (x = 0). Otherwise the
            ' displayed text is parsed.
            If Xn(nx1).x = 0 Then
                A = Xn(nx1)
            Else
                A = MjToSj_C2X(tbNum.Text)
            End If
            ' Functs is called with "+" and with MemoAE(0) as both first operand and destination,
            ' and the MR button turns light green while the memory's s field is nonzero.
            Functs("+", MemoAE(0), A, MemoAE(0))
            MemoAToE_ControlTipText()
            If MemoAE(0).s <> 0 Then
                cmbMemoReCall.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
            Else
                cmbMemoReCall.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
            End If
        Else
            Dim k As Short, k1 As Short, st As String
            ' Finds the lowest k from 0 to 99 whose slot has no value (x = 1) and whose name
            ' appears nowhere in the formula. "X" followed by two digits is compared with k, and
            ' for k below 10 a single digit is compared too. For example, "X00 + X01" with all
            ' slots empty yields " X02".
            For k = 0 To 99
                If Xn(k).x = 1 Then
                    k1 = 1
                    Do
                        ' When InStr finds no further "X", k1 becomes 1 and the scan stops, which
                        ' means k is unused.
                        k1 = InStr(k1, tbFormula.Text, "X") + 1
                        If k1 = 1 Then Exit Do
                        If IsNumeric(Mid(tbFormula.Text, k1, 2)) Then
                            If k <> CDbl(Mid(tbFormula.Text, k1, 2)) Then
                                Continue Do
                            Else
                                Continue For
                            End If
                        ElseIf k < 10 Then
                            If IsNumeric(Mid(tbFormula.Text, k1, 1)) Then
                                If k <> CDbl(Mid(tbFormula.Text, k1, 1)) Then
                                    Continue Do
                                Else
                                    Continue For
                                End If
                            End If

                        End If
                    Loop While k1 > 1
                    Exit For
                End If
            Next k
            ' If no index is free the loop ends with k = 100, and a bare " X" is written instead.
            If k > 99 Then
                MsgBoxBC("Ｘ変数は00～99使用済みです、Xのみを記入します。", vbOKOnly, "未使用Ｘ変数の記入")
                st = " X"
            Else
                st = " X" + Strings.Right("0" + CStr(k), 2)
            End If

            tbFormula.Text = tbFormula.Text + st
            tbFormula.Focus()
            tbFormula.SelectionStart = Len(tbFormula.Text)
        End If

    End Sub

    Private Sub MemoAToE_ControlTipText()
        tlTip.SetToolTip(cmbMemoReCall, MemoFloat(MemoAE(0)))
    End Sub

    Private Sub cbInverse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInverse.CheckedChanged
        ' The label flips on every change, including the programmatic uncheck in CmdBtn_Control,
        ' so it stays in step with the checkbox only if both start in agreement.
        If lbInverse.Text = "OFF" Then
            lbInverse.Text = "ON"
        Else
            lbInverse.Text = "OFF"
        End If
    End Sub

    Private Sub dBigCalculator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Both text boxes are made read-only and lbX.Tag is cleared before any key is forwarded.
        tbNum.ReadOnly = True
        tbFormula.ReadOnly = True
        lbX.Tag = ""

        If lbIR.Text = "数式の入力中" Then
            ' A key goes to the handler of the box that matches the input state, and only when
            ' that box is not focused, so a key already delivered to it is not handled twice.
            If tbFormula.Focused = False Then tbFormula_KeyDown(Nothing, e)
        Else
            If tbNum.Focused = False Then tbNum_KeyDown(Nothing, e)
        End If
    End Sub

    Private Sub dBigCalculator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If lbIR.Text = "数式の入力中" Then
            If tbFormula.Focused = False Then tbFormula_KeyPress(Nothing, e)
        Else
            If tbNum.Focused = False Then tbNum_KeyPress(Nothing, e)
        End If
    End Sub

#End Region

End Class
