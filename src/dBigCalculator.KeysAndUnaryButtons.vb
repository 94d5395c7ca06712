' Maps keyboard input onto the calculator's buttons and commands, and implements the sign-change,
' reciprocal, π and degree-minute-second buttons. The form's KeyUp handler looks up key codes in
' KeyCTOCbtn and fires the matching CBtnCls button. It also runs function-key and Ctrl shortcuts,
' and forwards other keys to the tbNum or tbFormula handler according to the state shown in lbIR.
' Each box's KeyDown makes it read-only, so KeyPress can turn typed characters into button clicks
' through CharCToCBtn instead of inserting them. The unary routines share state through lbMode,
' lbIR, lbX, tbFormula, and the Xn and XnSt arrays, indexed by the two digits at the end of lbX.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class dBigCalculator
	Inherits System.Windows.Forms.Form
	
	
	Private Sub dBigCalculator_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		Dim i, cbi As Short
		
		If eventArgs.Alt Then Exit Sub
		
		' Undoes the read-only state set by the tbNum and tbFormula KeyDown handlers, so each box
		' is read-only only while a key is down.
		tbNum.ReadOnly = False
		tbFormula.ReadOnly = False
		
		If Not eventArgs.Control Then
			
			
			' After an error, the "Err." tag makes the next Return or keypad Separator only clear
			' the tag and be marked handled, so that key fires no button.
			If (eventArgs.KeyCode = Keys.Return Or eventArgs.KeyCode = Keys.Separator) And lbX.Tag = "Err." Then
				lbX.Tag = ""
				eventArgs.Handled = True
				Exit Sub
			End If
			
			' KeyCTOCbtn holds 13 pairs, with the key code in row 1 and the CBtnCls index in row
			' 0; the first match fires and ends the handler. For entries 10 to 12, Shift selects
			' the button three places further on: if entry 11 maps to button b, Shift fires b+3.
			For i = 0 To 12 Step 1
				If eventArgs.KeyCode = KeyCTOCbtn(1, i) Then
					cbi = KeyCTOCbtn(0, i)
					If i > 9 And eventArgs.Shift Then
						cbi = cbi + 3
					End If
					CBtnCls(cbi).m_CmdBtn_Click(Nothing, Nothing)
					Exit Sub
				End If
			Next 
			
			' Keys not in the table fall through to these single-key commands; none exits, but at
			' most one can match a given key.
			If eventArgs.KeyCode = Keys.Back Then cmbBack_Click(Nothing, Nothing)
			If eventArgs.KeyCode = Keys.F6 Then cmbFE_Click(Nothing, Nothing)
			If eventArgs.KeyCode = Keys.F7 Then cmbDMS_Click(Nothing, Nothing)
			If eventArgs.KeyCode = Keys.Escape Then cmbClear_Click(Nothing, Nothing)
			If eventArgs.KeyCode = Keys.Delete Then cmbClearEntry_Click(Nothing, Nothing)
			
		Else
			
			' With Ctrl held, only these shortcuts apply, and the branch always exits, so nothing
			' below runs for Ctrl keys. The memory keys are left to the number box's own handler
			' when that box has focus.
			If Not tbNum.Focused Then
				If eventArgs.KeyCode = Keys.Delete Then cmbMemoClear_Click(Nothing, Nothing)
				If eventArgs.KeyCode = Keys.P Then cmbMemoPlus_Click(Nothing, Nothing)
				If eventArgs.KeyCode = Keys.R Then cmbMemoReCall_Click(Nothing, Nothing)
			End If
			
			If eventArgs.KeyCode = Keys.G Then
				電卓の形と色クリック()
			End If
			If eventArgs.KeyCode = Keys.D Then
				
				計算の基本クリック()
			End If
			If eventArgs.KeyCode = Keys.H Then
				
				ヘルプクリック()
			End If
			
			If eventArgs.KeyCode = Keys.Up Then
				数式欄縮小()
			End If
			If eventArgs.KeyCode = Keys.Down Then
				数式欄拡大()
			End If
			If eventArgs.KeyCode = Keys.Left Then
				数式欄源サイズ()
			End If
			If eventArgs.KeyCode = Keys.Right Then
				電卓源サイズ()
				Exit Sub
			End If
			Exit Sub
		End If
		
		If (lbMode.Text = "逐次計算" Or (lbMode.Text = "数式計算" And lbIR.Text = "数式の入力中")) And eventArgs.KeyCode = Keys.I And eventArgs.Shift Then
			If Not cbInverse.Checked Then
				cbInverse.Checked = True
			Else
				cbInverse.Checked = False
			End If
			eventArgs.Handled = True
			Exit Sub
		End If
		
		' Remaining keys go to the handler for the current state; the call is skipped when that
		' box has focus, because its own KeyUp already fired for this key.
		If lbIR.Text = "数式の入力中" Then
			If Not tbFormula.Focused Then
				tbFormula_KeyUp(Nothing, eventArgs)
			End If
		Else
			If Not tbNum.Focused Then
				tbNum_KeyUp(Nothing, eventArgs)
			End If
		End If
		
	End Sub
	
	Private Sub tbNum_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tbNum.KeyDown
		
		If eventArgs.Alt Then Exit Sub
		' Being read-only during the press keeps typed characters out of the box, so KeyPress can
		' map them to buttons; the form's KeyUp makes it writable again.
		tbNum.ReadOnly = True
		
	End Sub
	
    Private Sub tbNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles tbNum.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Dim cbi As Short

        ' Character shortcuts apply in "逐次計算" mode, or in "数式計算" mode during number input or after
        ' a recall. Characters from "!" to "z" are upper-cased by subtracting 32 ("a", 97, becomes
        ' "A", 65) before CharCToCBtn gives a button index; a negative index means no button.
        If lbMode.Text = "逐次計算" Or (lbMode.Text = "数式計算" And (lbIR.Text = "Input" Or VB.Left(lbIR.Text, 15) = " Recalled Memo.")) Then
            If KeyAscii >= Asc("!") And KeyAscii <= Asc("z") Then
                If KeyAscii >= Asc("a") Then
                    KeyAscii = KeyAscii - 32
                End If
                cbi = CharCToCBtn(KeyAscii)
                If cbi >= 0 Then
                    CBtnCls(cbi).m_CmdBtn_Click(Nothing, Nothing)
                    Exit Sub
                End If
            End If
        End If


    End Sub
	
	Private Sub tbNum_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tbNum.KeyUp
		If eventArgs.Alt Then Exit Sub
		
		' These memory shortcuts are the ones the form's KeyUp skips while tbNum has focus, so
		' each fires once.
		If eventArgs.Control Then
			If eventArgs.KeyCode = Keys.Delete Then cmbMemoClear_Click(Nothing, Nothing)
			If eventArgs.KeyCode = Keys.P Then cmbMemoPlus_Click(Nothing, Nothing)
			If eventArgs.KeyCode = Keys.R Then cmbMemoReCall_Click(Nothing, Nothing)
			
		End If
	End Sub
	
	
	Private Sub tbFormula_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tbFormula.KeyDown
		
		If eventArgs.Alt Then Exit Sub
		' In "逐次計算" the formula box only displays, so every key leaves it read-only.
		If lbMode.Text = "逐次計算" Then
			tbFormula.ReadOnly = True
			Exit Sub
		End If
		tbFormula.ReadOnly = True
		' In the "fEdit" state held in cmbBack.Tag, Back and Delete may edit the text; other
		' characters are let through by KeyPress.
		If cmbBack.Tag = "fEdit" Then
			If (eventArgs.KeyCode = Keys.Back Or eventArgs.KeyCode = Keys.Delete) Then
				tbFormula.ReadOnly = False
			End If
		End If
	End Sub
	
    Private Sub tbFormula_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles tbFormula.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Dim cbi As Short
		
		' During formula entry outside "fEdit", characters map to buttons as in tbNum_KeyPress; in
		' "fEdit" the box becomes writable so the character goes into the formula text.
		If lbMode.Text = "数式計算" And lbIR.Text = "数式の入力中" Then
			If Not (cmbBack.Tag = "fEdit") Then
				If KeyAscii >= Asc("!") And KeyAscii <= Asc("z") Then
					If KeyAscii >= Asc("a") Then
						KeyAscii = KeyAscii - 32
					End If
					cbi = CharCToCBtn(KeyAscii)
					If cbi >= 0 Then
						CBtnCls(cbi).m_CmdBtn_Click(Nothing, Nothing)
						Exit Sub
					End If
				End If
			Else
				tbFormula.ReadOnly = False
			End If
		End If
	End Sub
	
    Private Sub tbFormula_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles tbFormula.KeyUp
        Dim hs As Short

        If lbMode.Text = "逐次計算" Then Exit Sub
        If eventArgs.Alt Then Exit Sub

        ' Shift+Ctrl+Return or Separator toggles "fEdit". Leaving restores the window colour.
        ' Entering is offered only during formula entry and happens only on a Yes from MsgBoxBC,
        ' after which the box is tinted and focus passes through tbNum back to tbFormula.
        If eventArgs.Shift And eventArgs.Control And (eventArgs.KeyCode = Keys.Return Or eventArgs.KeyCode = Keys.Separator) Then
            If cmbBack.Tag = "fEdit" Then
                cmbBack.Tag = ""
                tbFormula.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Window)
            Else
                If lbIR.Text = "数式の入力中" Then
                    hs = MsgBoxBC("数式欄のエディトモードへ移行します。" & vbLf & "キー入力のみ有効です。" & vbLf & "また、電卓ボタンショートカット機能は利用できません。" & vbLf & "このモードから抜け出るには、再度Shift+Ctrl+Enterキーを押します。", vbYesNo, "数式欄エディトモード")
                    If hs = MsgBoxResult.Yes Then
                        cmbBack.Tag = "fEdit"
                        tbFormula.BackColor = System.Drawing.Color.FromArgb(176, 248, 248)
                        tbNum.Focus()
                        tbFormula.Focus()
                    End If
                End If
            End If
            Exit Sub
        End If

        ' In "fEdit" all other keys are left to the text box itself.
        If cmbBack.Tag = "fEdit" Then Exit Sub

        ' Here the memory shortcuts are Ctrl+X, N and A rather than the Delete, P and R used for
        ' tbNum.
        If eventArgs.Control Then
            If eventArgs.KeyCode = Keys.X Then cmbMemoClear_Click(Nothing, Nothing)
            If eventArgs.KeyCode = Keys.N Then cmbMemoPlus_Click(Nothing, Nothing)
            If eventArgs.KeyCode = Keys.A Then cmbMemoReCall_Click(Nothing, Nothing)
        End If
    End Sub
	
	
	Private Sub cmbNumPai()
		Dim i, houseki As Integer
		Dim PaiL As String
		Dim Ndmy As New XGFloat(Nsize)
        ' Unless a number is being entered, π goes into a new variable: nx1Up runs and lbX gets a
        ' two-digit suffix, so nx = 5 gives "X05" and nx = 12 gives "X12" from "012".
        If VB.Left(lbIR.Text, 5) <> "Input" Then
            nx1Up()
            lbX.Text = "X" & VB.Right("0" & nx, 2)
        End If
		lbIR.Text = "=  Pai"
		
		' If FmPickUp rates the last space-separated token as 2, the text is cut at that token's
		' last occurrence and the label put in its place; otherwise the label is appended after a
		' space. An index of -1 means no tokens.
		i = UBound(Split(tbFormula.Text, " "))
		If i = -1 Then
			tbFormula.Text = " " & lbX.Text
		Else
			PaiL = Split(tbFormula.Text, " ")(i)
			If FmPickUp(PaiL) = 2 Then
				tbFormula.Text = VB.Left(tbFormula.Text, InStrRev(tbFormula.Text, PaiL) - 1) & lbX.Text
			Else
				tbFormula.Text = tbFormula.Text & " " & lbX.Text
			End If
		End If
		' Functs returns -1 on failure; the result in Ndmy is stored under the label's last two
		' digits, so "X07" gives index 7.
		i = Functs("Pai", Ndmy, Ndmy, Ndmy)
		If i = -1 Then
			Call MsgBoxBC("πの計算が正常に行われませんでした。", vbOKOnly, "πの計算")
			Exit Sub
		End If
		houseki = Val(VB.Right(lbX.Text, 2))
		Xn(houseki) = Ndmy
		XnSt(houseki) = "Pai"
		tbNum.Text = SjToMj_X2C(Ndmy)
	End Sub
	
	
    Public Sub cmbNumPM()
        Dim hsgn As Short
        Dim PMdmy As String


        ' Does nothing for the error text, and refuses a degree-minute-second display (marked by
        ' "ﾟ") and a recalled X variable.
        If InStr(1, tbNum.Text, "正常値でない") <> 0 Then Exit Sub
        If InStr(1, tbNum.Text, "ﾟ") <> 0 Then
            Call MsgBoxBC("度分秒表示の符号逆転はできません", vbOKOnly, "符号逆転")
            Exit Sub
        End If

        If VB.Right(lbIR.Text, 17) = ": Recalled Memo.X" Then
            Call MsgBoxBC("呼び出したX付変数は符号を逆転して入力できません。" & vbLf & _
                    "いったん、メモリへ入れ、それを呼び出して符号を逆転して下さい。", vbOKOnly, "符号逆転")
            Exit Sub
        End If

        ' ei is the position of "e" in the display, or 0 when there is no exponent.
        Dim ei As Short = InStr(1, tbNum.Text, "e")
        If lbMode.Text = "逐次計算" Then
            If lbIR.Text = "Next Input" Then Exit Sub
            If ei = 0 Or lbIR.Text <> "Input" Then
                ' Outside number entry the sign change becomes a new variable "= - Xnn": the
                ' display is first saved into Xn when its x field is 1, then the label and formula
                ' are updated as for π.
                If VB.Left(lbIR.Text, 5) <> "Input" Then
                    hsgn = Val(VB.Right(lbX.Text, 2))
                    If Xn(hsgn).x = 1 Then
                        Xn(hsgn) = MjToSj_C2X(tbNum.Text)
                        XnSt(hsgn) = XnStSet(lbIR.Text)
                    End If
                    nx1Up()
                    lbIR.Text = "= - " & lbX.Text
                    lbX.Text = "X" & VB.Right("0" & nx, 2)
                    hsgn = UBound(Split(tbFormula.Text, " "))
                    PMdmy = Split(tbFormula.Text, " ")(hsgn)
                    If FmPickUp(PMdmy) = 2 Then
                        tbFormula.Text = VB.Left(tbFormula.Text, InStrRev(tbFormula.Text, PMdmy) - 1) & lbX.Text
                    Else
                        tbFormula.Text = tbFormula.Text & " " & lbX.Text
                    End If
                End If
                ' The leading "-" is toggled as text; the stored value's s field is negated only
                ' when its x field is 0.
                If VB.Left(tbNum.Text, 1) = "-" Then
                    tbNum.Text = Mid(tbNum.Text, 2)
                Else
                    tbNum.Text = "-" & tbNum.Text
                End If

                hsgn = Val(VB.Right(lbX.Text, 2))
                If Xn(hsgn).x = 0 Then
                    Xn(hsgn).s = -Xn(hsgn).s
                End If
                XnSt(hsgn) = XnStSet(lbIR.Text)

            Else
                ' With an exponent during "Input", the exponent sign is flipped instead: "1.5e-3"
                ' has ei = 4, so "1.5e" & "+" & "3" gives "1.5e+3". The character after "e" is
                ' replaced, so a sign is expected there.
                If Mid(tbNum.Text, ei + 1, 1) = "-" Then
                    tbNum.Text = VB.Left(tbNum.Text, ei) & "+" & Mid(tbNum.Text, ei + 2)
                Else
                    tbNum.Text = VB.Left(tbNum.Text, ei) & "-" & Mid(tbNum.Text, ei + 2)
                End If
            End If
		ElseIf VB.Left(lbIR.Text, 5) = "Input" Or VB.Left(lbIR.Text, 15) = " Recalled Memo." Then
			If ei = 0 Or VB.Left(lbIR.Text, 15) = " Recalled Memo." Then
				If VB.Left(tbNum.Text, 1) = "-" Then
					tbNum.Text = Mid(tbNum.Text, 2)
				Else
					tbNum.Text = "-" & tbNum.Text
				End If
				hsgn = Val(VB.Right(lbX.Text, 2))
				If Xn(hsgn).x = 0 Then
					Xn(hsgn).s = -Xn(hsgn).s
                    ' A recalled value gets "(+/-)" appended to lbIR so XnStSet records the
                    ' change.
                    If VB.Left(lbIR.Text, 5) <> "Input" Then lbIR.Text = lbIR.Text & "(+/-)"
                    XnSt(hsgn) = XnStSet(lbIR.Text)
				End If
			Else
				If Mid(tbNum.Text, ei + 1, 1) = "-" Then
					tbNum.Text = VB.Left(tbNum.Text, ei) & "+" & Mid(tbNum.Text, ei + 2)
				Else
					tbNum.Text = VB.Left(tbNum.Text, ei) & "-" & Mid(tbNum.Text, ei + 2)
				End If
			End If
		ElseIf lbIR.Text = "数式の入力中" Then
			' During formula entry only a trailing "e+" or "e-" is flipped, so "3e+" becomes
			' "3e-"; other text is left unchanged.
			hsgn = Len(tbFormula.Text) - 1
			If VB.Right(tbFormula.Text, 2) = "e+" Then
				tbFormula.Text = Mid(tbFormula.Text, 1, hsgn) & "-"
			ElseIf VB.Right(tbFormula.Text, 2) = "e-" Then 
				tbFormula.Text = Mid(tbFormula.Text, 1, hsgn) & "+"
			End If
		End If
	End Sub
	
	Public Sub cmbNum1Byx()
		Dim rsgn, thouseki, Je As Short
		Dim Nx1 As String
		Dim Ndmy, NumX As New XGFloat(Nsize)
		
		If lbIR.Text = "Next Input" Then Exit Sub
        If InStr(1, tbNum.Text, "正常値でない") <> 0 Then Exit Sub
		
		If tbFormula.Text = "" Then Exit Sub
		
		If InStr(1, tbNum.Text, "ﾟ") <> 0 Then
            Call MsgBoxBC("度分秒表示のときは逆数をとれません", vbOKOnly, "逆数")
            Exit Sub
        End If

        If VB.Right(lbIR.Text, 17) = ": Recalled Memo.X" Then
			Call MsgBoxBC("呼び出したX付変数は逆数をとって入力できません。" & vbLf & _
				"いったん、メモリへ入れ、それを呼び出して逆数をとって下さい。", vbOKOnly, "逆数")
			Exit Sub
		End If
		
		NumX = MjToSj_C2X(tbNum.Text)
		thouseki = Val(VB.Right(lbX.Text, 2))
		' The operand comes from the display, but when the variable's x field is 0 and no number
		' is being entered, the stored Xn value is used instead. An s field of 0 is refused with
		' the zero-reciprocal message.
		If Xn(thouseki).x = 0 And Not (lbIR.Text = "Input") Then NumX = Xn(thouseki)
		If NumX.s = 0 Then
			Call MsgBoxBC("ゼロの逆数はとれません。", vbOKOnly, "逆数の計算")
            Exit Sub
        End If
		
		
		If lbMode.Text = "逐次計算" Then
            ' Ndmy is set up with NumX's n field and the arguments 1, 0, 1, then divided by NumX
            ' through Functs, which returns -1 on failure.
            Ndmy.ReSet(NumX.n, 1, 0, 1)
			Je = Functs("/", Ndmy, NumX, Ndmy)
			If Je = -1 Then
				Call MsgBoxBC("逆数の計算が正常に行われませんでした。", vbOKOnly, "逆数の計算")
				Exit Sub
			End If
			
			' As with +/-, outside number entry the reciprocal becomes a new variable "= 1 / Xnn";
			' during entry "(1/x)" is appended to lbIR.
			If VB.Left(lbIR.Text, 5) <> "Input" Then
				If Xn(thouseki).x = 1 Then
					Xn(thouseki) = NumX
					XnSt(thouseki) = XnStSet(lbIR.Text)
				End If
				nx1Up()
				lbIR.Text = "= 1 / " & lbX.Text
				lbX.Text = "X" & VB.Right("0" & nx, 2)
			Else
				lbIR.Text = lbIR.Text & "(1/x)"
			End If
			
			rsgn = UBound(Split(tbFormula.Text, " "))
			Nx1 = Split(tbFormula.Text, " ")(rsgn)
			If FmPickUp(Nx1) = 2 Then
				' Replace substitutes every occurrence of the last token's text, while cmbNumPai
				' and cmbNumPM cut only at its last occurrence.
				tbFormula.Text = Replace(tbFormula.Text, Nx1, lbX.Text)
			Else
				tbFormula.Text = tbFormula.Text & " " & lbX.Text
			End If
			
			' The index is read again because lbX may have just moved to a new variable.
			thouseki = Val(VB.Right(lbX.Text, 2))
			Xn(thouseki) = Ndmy
			XnSt(thouseki) = XnStSet(lbIR.Text)
        ElseIf VB.Left(lbIR.Text, 5) = "Input" Or VB.Left(lbIR.Text, 15) = " Recalled Memo." Then


            Ndmy.ReSet(NumX.n, 1, 0, 1)
			
			Je = Functs("/", Ndmy, NumX, Ndmy)
			If Je = -1 Then
				Call MsgBoxBC("逆数の計算が正常に行われませんでした。", vbOKOnly, "逆数の計算")
				Exit Sub
			End If
			lbIR.Text = lbIR.Text & "(1/x)"
			Xn(thouseki) = Ndmy
			XnSt(thouseki) = XnStSet(lbIR.Text)
			
		Else
			' In any other state nothing is stored and the display stays as it was.
			Exit Sub
		End If
		tbNum.Text = SjToMj_X2C(Ndmy)
	End Sub
	
	Private Sub cmbDMS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDMS.Click
        Dim dd As Double
		Dim d, hm, dmy As Short
		Dim MS, ds2, MJ2 As String
		Dim deci, s6, sA As New XGFloat(Nsize)
		
		' Disabled in any state whose cmbBack tag ends in "Edit", and in "数式計算" mode until lbIR
		' starts with "計算結果".
		If VB.Right(cmbBack.Tag, 4) = "Edit" Then Exit Sub
		
		MJ2 = tbNum.Text
		If lbMode.Text = "数式計算" And VB.Left(lbIR.Text, 4) <> "計算結果" Then Exit Sub
        If InStr(1, MJ2, "正常値でない") <> 0 Then Exit Sub
		If MJ2 = "" Then Exit Sub
		
		' The button toggles: a display already in degree-minute-second form is rebuilt from the
		' value stored in Xn, and " [DMS]" is removed.
		If InStr(1, MJ2, "ﾟ") <> 0 Then
			hm = Val(VB.Right(lbX.Text, 2))
			tbNum.Text = SjToMj_X2C(Xn(hm))
			lbIR.Text = Replace(lbIR.Text, " [DMS]", "")
			Exit Sub
		End If
		' An exponent display goes through cmbFE_Click first; if "e" remains, the conversion is
		' refused.
		If InStr(1, MJ2, "e") <> 0 Then
			Call cmbFE_Click(Nothing, Nothing)
			MJ2 = tbNum.Text
			If InStr(1, MJ2, "e") <> 0 Then
				Call MsgBoxBC("絶対値が範囲外のため度分秒への変換ができません", vbOKOnly, "度分秒への変換")
				Exit Sub
			End If
		End If
		
		' The text is split at the decimal point; a whole number gets ".0", so "12" has d = 3,
		' becomes "12.0", and its fraction is 0.
		d = InStr(1, MJ2, ".")
		If d = 0 Then
            d = Len(MJ2) + 1
            MJ2 = MJ2 & ".0"
        End If

        deci = MjToSj_C2X("0." & Mid(MJ2, d + 1))
        MJ2 = VB.Left(MJ2, d - 1)

        s6.ReSet(Nsize, 1, 0, 60)

		' The fraction is multiplied by 60, and dd is taken from deci's m(0) and e fields with Fix
		' for the minutes text. Subtracting dd and multiplying by 60 again gives the seconds text,
		' with trailing zeros stripped.
		dmy = Functs("*", deci, s6, deci)
		dd = Fix(deci.m(0) * (10 ^ deci.e))
		MS = Str(dd)
		sA.ReSet(Nsize, 1, 0, dd)
		dmy = Functs("-", deci, sA, deci)
		dmy = Functs("*", deci, s6, deci)
		ds2 = SjToMj_X2C(deci)
		d = Len(ds2)
		Do While VB.Right(ds2, 1) = "0"
			d = d - 1
			ds2 = VB.Left(ds2, d)
		Loop 
        MJ2 = MJ2 & "ﾟ_" & MS & "'_" & ds2

        hm = Val(VB.Right(lbX.Text, 2))
		' The value is saved through NumBox() when the x field is 1 or a number is being entered,
		' so the reverse toggle can restore it from Xn.
		If Xn(hm).x = 1 Or lbIR.Text = "Input" Then Xn(hm) = NumBox()
		tbNum.Text = MJ2
		lbIR.Text = lbIR.Text & " [DMS]"
		
    End Sub
End Class
