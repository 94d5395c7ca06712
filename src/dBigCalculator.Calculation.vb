' Runs the step-by-step and formula actions of the calculator form. It switches the displayed
' number between exponent and plain notation, attaches operators to the formula text in tbFormula,
' evaluates a bracketed term or the whole formula, and stores results in numbered X slots. Each
' evaluation passes every piece through FormulaExe.FmDFunc, FmDmdm and FmDas in that order, and
' the value at Zn(nz - 1) is taken as the result. nx1Up picks the next free slot, one whose x
' field is 1, and ResultXnSet fills it and updates XnSt, the labels and tbNum. When evaluation
' fails in cmbCal1, cmbCal2 or cmbCalce, the current slot is marked free again and lbX.Tag is set
' to "Err.".
Option Strict Off
Option Explicit On

Partial Public Class dBigCalculator
	Inherits System.Windows.Forms.Form
	'
	'========================================================================================
	'       逐次計算処理 part1(Excecute関連)
	'========================================================================================
	'

    '

	Private Sub cmbFE_Click(ByVal sender As System.Object, ByVal ee As System.EventArgs) Handles cmbFE.Click

		Dim nSS As Long
		Dim i, j, k, m As Short
		Dim s, s1, s2, s3 As String
		
		'-----   エラー表示の時
		s1 = tbNum.Text
		' Text holding either marker is an error display, so there is no number to convert.
		If InStr(1, s1, "正常値でない") <> 0 Then Exit Sub
		If InStr(1, s1, "ﾟ") <> 0 Then Exit Sub
		
		'-----   数式計算で計算結果の表示中でない時
		If lbMode.Text = "数式計算" And Strings.Left(lbIR.Text, 4) <> "計算結果" Then Exit Sub
		
		'----  イベントを起こしたコントロールが指数部付記ボタン
		k = Len(s1)
		' Spaces and line breaks are dropped first, so the positions of the sign, point and "e"
		' found below count only characters of the number.
		s = s1
		s1 = ""
		For i = 1 To k
            s2 = Mid(s, i, 1)
            If s2 <> " " And s2 <> vbCr And s2 <> vbLf Then s1 = s1 & s2
        Next 
		
		If s1 = "" Then Exit Sub
		
		'数値が在れば、指数部は無し状態、直さなければ成らない
		k = InStr(1, s1, "e")
		' m is the position of the first digit: 1, or 2 when a minus sign takes position 1. Every
		' slice below uses it to step over the sign.
		m = 1 'k=0のときも
		If Strings.Left(s1, 1) = "-" Then m = 2
		' With no exponent yet, k counts the characters before the point, sign included. Each
		' stripped leading zero lowers it by one, and the exponent written is k - m. Example:
		' "0.012" gives j = 2 and "0012" with k = 1; after stripping it is "12" with k = -1, so
		' the text becomes "1.2e-2".
		If k = 0 Then
			'----- 小数点の存在のクリアと、指数部付記書変え 
			j = InStr(1, s1, ".")
			s1 = Replace(s1, ".", "")
			k = Len(s1)
			' Without a point every character belongs to the integer part, so k stays the full
			' length.
			If j <> 0 Then k = j - 1
			Do While Mid(s1, m, 1) = "0"
				s1 = Strings.Left(s1, m - 1) & Mid(s1, m + 1)
				k = k - 1
			Loop 
			
			i = Len(s1)
			' Trailing zeros add nothing to the mantissa and are cut off one by one, with i
			' tracking the shrinking length.
			Do While Strings.Right(s1, 1) = "0"
				i = i - 1
				s1 = Strings.Left(s1, i)
			Loop 
			' & binds more loosely than -, so k - m is worked out before joining. Example: "-12.5"
			' gives m = 2, s1 = "-125" and k = 3, so the result is "-1.25e1".
			s1 = Strings.Left(s1, m) & "." & Mid(s1, m + 1) & "e" & k - m
			tbNum.Text = s1
			Exit Sub
		End If
		
		' The text already has an exponent. nSS is the value after "e" and s1 keeps only the
		' mantissa. j becomes the count of characters before the point and k the length without
		' the point, both including any sign.
		nSS = Val(Mid(s1, k + 1))
		s1 = Strings.Left(s1, k - 1)
		k = Len(s1)
		j = InStr(1, s1, ".")
		If j = 0 Then
			j = k
		Else
			s1 = Replace(s1, ".", "")
			j = j - 1
			k = k - 1
		End If
		' The text is left unchanged when either the integer part (j + nSS) or the fraction part
		' would run past Ksize1 + 1 characters.
		If j + nSS > Ksize1 + 1 Or k - j - nSS > Ksize1 + 1 Then Exit Sub
		' Example: "1.2e-3" has j = 1, k = 2, so two zeros are inserted to give "0.0012". j counts
		' the sign too, so m - 1 takes it off: "-1.2e-3" has j = 2 and gives "-0.0012".
		If nSS <= 0 Then
			k = -nSS - j + m - 1
			If k >= 0 Then
				s3 = StrDup(k, "0")
				s1 = Strings.Left(s1, m - 1) & "0." & s3 & Mid(s1, m)
			Else
				' A negative k means the point falls inside the digits. Example: "12.3e-1" has j =
				' 2 and k = -1, so the first character is kept before the point, giving "1.23".
				s1 = Strings.Left(s1, m - 1 - k) & "." & Mid(s1, m - k)
			End If
		Else
			' For a positive exponent, k is the number of zeros that must follow the digits.
			' Example: "1.2e3" gives k = 3 - 2 + 1 = 2 and "1200.". "1.234e2" gives k = -1, so the
			' point goes after j + nSS = 3 characters: "123.4".
			k = nSS - k + j
			If k >= 0 Then
				s3 = StrDup(k, "0")
				s1 = s1 & s3 & "."
			Else
				s1 = Strings.Left(s1, j + nSS) & "." & Mid(s1, j + nSS + 1)
			End If
		End If
		
		tbNum.Text = s1
	End Sub
	
    ''' <summary>
    ''' Attaches operator c to the formula. ca selects unary handling (c2a), binary handling (c2b)
    ''' or plain appending; a completed term is evaluated before c is joined to it.
    ''' </summary>
    Public Sub cmbCal2(ByVal c As String, ByVal ca As String)
        '
        '----------**********----------
        '   cmb2 & cmb2a & cmb2b のサブルーチン
        '
        'cmbReCall	【cmb2】(A EXP x**/carec mcov)	'4項間演算,State & "**"
        'cmbFuncInv	【cmb2a】(² ³√)	'関数、逆関数、Input中の時には数ともども行う
        'cmbRootDeg 【cmb2b】(√ yˣ logy ˣ√ nC● nPr●)	'2項間演算、対象操作数を自動で検索して始末してくれる
        '
        Dim t As String  '2項間演算を行う時の左操作数の右端
        Dim ss As String
        Dim s1 As String
        Dim kb As Short, k3 As Short, ksp As Short
        '
        If tbFormula.Text = "" Then Exit Sub
        ' nz is reset before any evaluation; the term's result is later read from Zn(nz - 1) by
        ' ResultXnSet.
        nz = 0
        
        ' The last space-separated token is the rightmost item of the formula. FmPickUp classifies
        ' it, and code 2 is the class handled as an X term.
        k3 = UBound(Split(tbFormula.Text, " "))
        ss = Split(tbFormula.Text, " ")(k3)
        ksp = FormulaExe.FmPickUp(ss)

        ' When the last token is not an X term, c2a removes it together with the space before it
        ' and carries on as if the term ended in a variable. Any other ca overwrites the token
        ' with c and evaluates nothing.
        If ksp <> 2 Then
            k3 = InStrRev(tbFormula.Text, ss)
            If ca = "c2a" Then
                tbFormula.Text = Strings.Left(tbFormula.Text, k3 - 2)
                ksp = 2
            Else
                tbFormula.Text = Strings.Left(tbFormula.Text, k3 - 1) & c
                Exit Sub
            End If
        End If
        '
			If ca = "c2a" Then                      '単項演算で次の項への繋ぎ無し
				' t is everything after the last "(", that is, the innermost open term.
				kb = InStrRev(tbFormula.Text, "(")
				t = Mid(tbFormula.Text, kb + 1)
				If t = "" Then Exit Sub
				' A length of 4 fits a single " Xnn" item. The current number is stored in its
				' slot and c is just appended, with nothing evaluated.
				If ksp = 2 And Len(t) = 4 Then      '第１項の始動中
					If Xn(nx).x = 1 Then Xn(nx) = NumBox
					tbFormula.Text = tbFormula.Text & " " & c
					lbIR.Text = "Next Input"
					Exit Sub
				End If
				s1 = t
				If Xn(nx).x = 1 Then Xn(nx) = NumBox
				' The term runs through the three evaluators in turn; a non-zero return from any
				' of them falls through to the error handling below. On success the term text is
				' replaced by the new X label, followed by c.
				kb = FormulaExe.FmDFunc(s1, MemoAE, Xn, nz, Zn)
				If kb = 0 Then
					kb = FormulaExe.FmDmdm(s1, MemoAE, Xn, nz, Zn)
					If kb = 0 Then
						kb = FormulaExe.FmDas(s1, MemoAE, Xn, nz, Zn)
						If kb = 0 Then
							nx1Up()
							ResultXnSet(t)
							tbFormula.Text = Replace(tbFormula.Text, t, " " & lbX.Text) & " " & c
							Exit Sub
						End If
					End If
				End If
			ElseIf ca = "c2b" Then                  '２項演算で次の項への繋ぎ無し
				' The left operand starts after whichever of the last "(", "+" or "-" lies
				' furthest right, so an earlier sum or difference stays outside it.
				kb = InStrRev(tbFormula.Text, "(")  '最後の"("までを求めるのにあたり
				k3 = InStrRev(tbFormula.Text, "+")
				If k3 > kb Then kb = k3             '最後の"+"までを求めるのにあたり
				k3 = InStrRev(tbFormula.Text, "-")
				If k3 > kb Then kb = k3             '最後の"-"までを求めるのにあたり
				t = Mid(tbFormula.Text, kb + 1)
				If ksp = 2 And Len(t) = 4 Then      '第２項の始動中
					If Xn(nx).x = 1 Then Xn(nx) = NumBox
					tbFormula.Text = tbFormula.Text & " " & c
					lbX.Text = "X" & Strings.Right("0" & nx, 2)
					lbIR.Text = "Next Input"
					Exit Sub
				End If
				s1 = t
				If Xn(nx).x = 1 Then Xn(nx) = NumBox
				' Unlike the c2a branch, only FmDFunc and FmDmdm are applied; by construction t
				' holds no "+" or "-".
				kb = FormulaExe.FmDFunc(s1, MemoAE, Xn, nz, Zn)
				If kb = 0 Then
					kb = FormulaExe.FmDmdm(s1, MemoAE, Xn, nz, Zn)
					If kb = 0 Then
						nx1Up()
						ResultXnSet(t)
						tbFormula.Text = Replace(tbFormula.Text, t, " " & lbX.Text) & " " & c
						Exit Sub
					End If
				End If
			Else
				' Any other ca stores the displayed number if the current slot is still free,
				' appends c and waits for the next input.
				If Xn(nx).x = 1 Then
					Xn(nx) = NumBox
				End If
				tbFormula.Text = tbFormula.Text & " " & c
				lbX.Text = "X" & Strings.Right("0" & nx, 2)
				lbIR.Text = "Next Input"
				Exit Sub
			End If
        '
        Xn(nx).x = 1
        lbX.Tag = "Err."
        tbFormula.Focus()
        tbNum.Focus()
    End Sub

    ''' <summary>
    ''' Applies the one-operand function c to the X term ending the formula. It is written postfix
    ''' as " Xnn c" for c1a and prefix as " c Xnn" otherwise, and the result goes into a new X slot.
    ''' </summary>
    Public Sub cmbCal1(ByVal c As String, ByVal ca As String)
        '
        '----------**********----------
        '	cmb1 & cmb1a & cmb1p_& cmb1p_a のサブルーチン
        '
        'cmbSMP 　【cmb1】(SMP)	'1項間演算、対象操作数はXの無名数
        'cmbRec 【cmb1p_】(1/x)  ['1項間演算、対象操作数は端項のXの無名数
        'cmbFact 【 cmb1】(x!)   '1項間演算、対象操作数は端項のXの無名数、Input中なら繋ぎを行う
        'cmbRec 【cmb1p_a】(1/x)	'1項間演算、対象操作数は端項のXの無名数、Input中なら繋ぎを行う
        '（SMP と 1/x はx!と１/xは後者が状態異常時も実行するのでInput中の時対応が異なる）

		Dim s1, sn As String
		Dim ksp, k3 As Short

        '-----   項が１つも無い時
        If tbFormula.Text = "" Then Exit Sub
        nz = 0

        k3 = UBound(Split(tbFormula.Text, " "))
        s1 = Split(tbFormula.Text, " ")(k3)
        ksp = FormulaExe.FmPickUp(s1)

        If ksp <> 2 Then Exit Sub   '項が、端項「ｘn」のXの無名数でない時終了


        If ca = "c1a" Then
            s1 = " " & lbX.Text & " " & c
            sn = s1
            If Xn(nx).x = 1 Then Xn(nx) = NumBox
            k3 = FormulaExe.FmDFunc(sn, MemoAE, Xn, nz, Zn)
            If k3 <> 0 Then GoTo ErrCalc
            nx1Up()
            ResultXnSet(s1)

        Else
            s1 = ""
            ' With the inverse box checked, c1pa writes c followed by "-1" and clears the box, so
            ' the inverse applies to this one operation.
            If ca = "c1pa" And cbInverse.Checked = True Then
                s1 = "-1"
                cbInverse.Checked = False
            End If

            s1 = " " & c & s1 & " " & lbX.Text
            sn = s1
            If Xn(nx).x = 1 Then Xn(nx) = NumBox
            ' The expression built here is evaluated by FmDFunc alone.
            k3 = FormulaExe.FmDFunc(sn, MemoAE, Xn, nz, Zn)
            If k3 <> 0 Then GoTo ErrCalc
            nx1Up()
            ResultXnSet(s1)
        End If

        lbX.Text = "X" & Strings.Right("0" & nx, 2)
        ' The last token is read again: an X term there is replaced by the new label in every
        ' place it occurs, and any other token gets the label appended.
        k3 = UBound(Split(tbFormula.Text, " "))
        s1 = Split(tbFormula.Text, " ")(k3)

        If FormulaExe.FmPickUp(s1) = 2 Then tbFormula.Text = Replace(tbFormula.Text, s1, lbX.Text) _
            Else tbFormula.Text = tbFormula.Text & " " & lbX.Text
        Exit Sub

ErrCalc:
        Xn(nx).x = 1
        lbX.Tag = "Err."
        tbFormula.Focus()
        tbNum.Focus()
    End Sub

    ''' <summary>
    ''' For cep, only appends c. For cea, closes and evaluates the innermost bracket; for any other
    ''' ca, closes all brackets and evaluates the whole formula.
    ''' </summary>
    Public Sub cmbCalce(ByVal c As String, ByVal ca As String)
        '
        '----------**********----------
        '	cmbCaluculate を離散的に実行するときのサブルーチン
        '
        'cmbExcectCe		【Cmd_cep】「式の実行」
        'cmbCalculateA	【cmbcea】「直接計算」

        Dim i As Short
        Dim s1, sn As String
        Dim s(100) As String
        Dim n_s, ksp, kb, k3 As Short

        '-----   式の現状に逐次計算ボタンを張り付ける時	---------------------------------------------------
        If ca = "cep" Then
            k3 = UBound(Split(tbFormula.Text, " "))
            s1 = Split(tbFormula.Text, " ")(k3)
            ksp = FormulaExe.FmPickUp(s1)
            ' Nothing is appended when the formula ends in an item of code 2 or 11.
            If ksp = 2 Or ksp = 11 Then
                Exit Sub
            Else
                tbFormula.Text = tbFormula.Text & " " & c
            End If
            Exit Sub
        Else
            '逐次計算の実行スタートまでの操作を効かなくする
            If tbFormula.Text = "" Then Exit Sub
            k3 = UBound(Split(tbFormula.Text, " "))
            s1 = Split(tbFormula.Text, " ")(k3)
            ksp = FormulaExe.FmPickUp(s1)
            ' Codes 3, 4 and 5 stop evaluation altogether.
            If ksp = 3 Or ksp = 4 Or ksp = 5 Then Exit Sub 'エラーで数式ﾓｰﾄﾞの時

            If ca = "cea" Then	 '-----   単項演算子が張り付く時	--------------
				' The term to evaluate begins after the nearest "(", "+" or "-" that lies before
				' the last "(", so whatever is written just before that bracket is included.
				' Example: in " X01 + f( X02" the term becomes " f( X02 )".
				kb = InStrRev(tbFormula.Text, "(")  '最後の"("より後ろにある項に繋ぐ
                If kb = 0 Then Exit Sub
                n_s = InStrRev(tbFormula.Text, "+", kb)
                k3 = InStrRev(tbFormula.Text, "-", kb)
                kb = InStrRev(tbFormula.Text, "(", kb - 1)
                If k3 > n_s Then n_s = k3
                If n_s > kb Then kb = n_s
                tbFormula.Text = tbFormula.Text & " )" '	最終("(")に対応する")"を置く
                s1 = Mid(tbFormula.Text, kb + 1)  '対象式操作項をstring変数sn「EXP」に挿入
                sn = s1
                ' FmCheck splits the term into s(0) to s(n_s), and nz starts at n_s. After each
                ' piece is evaluated, its result is copied from Zn(nz - 1) down to Zn(i).
                kb = FormulaExe.FmCheck(sn, s, n_s)        'NX->n_Sに。
                nz = n_s
                If Xn(nx).x = 1 Then Xn(nx) = NumBox
                For i = 0 To n_s
                    kb = FormulaExe.FmDFunc(s(i), MemoAE, Xn, nz, Zn)
                    If kb <> 0 Then GoTo ErrCalc
                    kb = FormulaExe.FmDmdm(s(i), MemoAE, Xn, nz, Zn)
                    If kb <> 0 Then GoTo ErrCalc
                    kb = FormulaExe.FmDas(s(i), MemoAE, Xn, nz, Zn)
                    If kb <> 0 Then GoTo ErrCalc
                    Zn(i) = Zn(nz - 1)
                Next 
                nx1Up()
                ResultXnSet(s1)
                ' Only the evaluated term is replaced by the new label; the rest of the formula
                ' stays.
                tbFormula.Text = Replace(tbFormula.Text, s1, " " & lbX.Text)
                Exit Sub
            Else	  '------   ＝を打った時	-----------------------------
                ' One " )" is appended for each "(" in the text, counting from the start. The
                ' search ends because only ")" is ever added.
                kb = 0
                Do 
                    kb = InStr(kb + 1, tbFormula.Text, "(")
                    If kb <> 0 Then tbFormula.Text = tbFormula.Text & " )" Else Exit Do
                Loop 
                s1 = tbFormula.Text	'入力された式（計算初期化された）
                sn = s1
                kb = FormulaExe.FmCheck(sn, s, n_s) 'sn の式をs()に配列要素n_s個
                nz = n_s
                If Xn(nx).x = 1 Then Xn(nx) = NumBox
                For i = 0 To n_s
                    kb = FormulaExe.FmDFunc(s(i), MemoAE, Xn, nz, Zn)
                    If kb <> 0 Then GoTo ErrCalc
                    kb = FormulaExe.FmDmdm(s(i), MemoAE, Xn, nz, Zn)
                    If kb <> 0 Then GoTo ErrCalc
                    kb = FormulaExe.FmDas(s(i), MemoAE, Xn, nz, Zn)
                    If kb <> 0 Then GoTo ErrCalc
                    Zn(i) = Zn(nz - 1)
                Next 
                nx1Up()
                ResultXnSet(s1)
                ' After "=", the whole formula collapses to the label of the slot holding the
                ' result.
                tbFormula.Text = " " & lbX.Text
            End If
        End If
        Exit Sub
        '
ErrCalc:
        Xn(nx).x = 1
        lbX.Tag = "Err."
        tbFormula.Focus()
        tbNum.Focus()
    End Sub

    Public Sub ResultXnSet(ByVal Formla As String)
        ' Takes the last value in Zn into Xn(nx), so it must follow nx1Up and a successful
        ' evaluation.
        Xn(nx) = Zn(nz - 1)
        XnSt(nx) = CommonRoutine.XnStSet(Formla)  'ｘの式表現
        lbIR.Text = "= " & Formla
        lbX.Text = "X" & Strings.Right("0" & nx, 2)
        tbNum.Text = BaseFunc.SjToMj_X2C(Xn(nx))
    End Sub

    Public Sub nx1Up()
        '
        Const c1 As Short = 100 '   ｘの上限数
        Dim i, j As Short
        Dim s1 As String
        '
        If nx >= 0 Then ProcessAdd(nx) '先にx[nx]を始末する

        Do 
		    '結果nx+1を1以上c1以内に持って行く
		    nx = nx + 1
            ' Index 100 is never used as a slot; reaching it wraps nx to 0. Every slot is first
            ' marked free, then each Xnn still written in the formula is marked used again so it
            ' is not chosen. Example: "X07" gives Val("07") = 7, so Xn(7).x = 0.
            If nx = c1 Then  'c1に到達した時nxを0にしてx0~c1の全てを有効化
                For i = 0 To c1
                    Xn(i).x = 1
                Next 
                j = 1
                s1 = tbFormula.Text
                Do 
                    j = InStr(j, s1, "X")
                    If j = 0 Then Exit Do
                    Xn(CInt(Val(Mid(s1, j + 1, 2)))).x = 0  '±数式内にあるXｎを無効化
                    ' j steps past the two digits; the loop ends only through the Exit Do when no
                    ' further "X" is found.
                    j = j + 3
                Loop While j > 3
                nx = 0
            End If
        Loop While Xn(nx).x <> 1  'xnは開いている（x=1の）ところに行く
    End Sub

    Private Sub ExecFormula(ByVal Formla As String)
        ' "式を実行" ボタンが押されたとき
        '
        '----------**********----------
        '
        Dim Sn(100) As String
        Dim FmEr, n_s As Short
        Dim s As String, i As Short

        ' The expression checked and evaluated is always tbFormulaTag; any value passed in as
        ' Formla is replaced.
        Formla = tbFormulaTag 'tbFormula.Text

        s = Formla 'start of formula check
        FmEr = FormulaExe.FmCheck(s, Sn, n_s)
        If FmEr <> 0 Then GoTo ExecErr
        '    *******   ****************   *****************
        '
        nz = n_s
        For i = 0 To n_s
            FmEr = FormulaExe.FmDFunc(Sn(i), MemoAE, Xn, nz, Zn)
            ' A failing evaluator returns without a message and leaves nx and the slots unchanged.
            If FmEr <> 0 Then Exit Sub
            FmEr = FormulaExe.FmDmdm(Sn(i), MemoAE, Xn, nz, Zn)
            If FmEr <> 0 Then Exit Sub
            FmEr = FormulaExe.FmDas(Sn(i), MemoAE, Xn, nz, Zn) ' 【'Err.'発生点 】
            If FmEr <> 0 Then Exit Sub
            Zn(i) = Zn(nz - 1)
        Next 
        '
        '	for End of Formula Calcurate
        '
        ' 次にxn（k+1)番に空き番があるか
        For i = 0 To 100
            If Xn(i).x = 1 Then
                nx = i
                GoTo ExecAdd
            End If
        Next 
        '
        MsgBoxBC("変数の数が制限を越えています(<100)。", vbOKOnly, "数式モードの変数入力中")
        Exit Sub
        '
ExecAdd:
        '
        Xn(nx) = Zn(nz - 1)
        XnSt(nx) = CommonRoutine.XnStSet(tbFormula.Text)
        ProcessAdd(nx)
        ' nxs records slot numbers in the order results were added, and nxmax is its last used
        ' index.
        nxmax = nxmax + 1
        nxs(nxmax) = nx
        lbIR.Text = "計算結果（次[C]で新規、[Exec]で式を見直して繰り返し）"
        lbX.Text = "X" & Strings.Right("0" & nx, 2)
        tbNum.Text = BaseFunc.SjToMj_X2C(Xn(nx))
        Exit Sub
ExecErr:
        lbX.Tag = "Err."
        lbX.Text = ""
        lbIR.Text = "数式の入力中"
        tbNum.Text = ""
        tbFormula.Focus()
        Exit Sub
    End Sub

    Private Sub XnnInputPrepare(ByVal Formla As String, ByRef nxmax As Short, ByRef nxs() As Short)
        '
        '----------**********----------
        '	数式内の変数(Xn)の番号を記録し、かつ重複した場合にはその番号の入力を１度とする
        '
        Dim i, j As Short
        Dim k As Short
        Dim Ss As String
        '
        Formla = tbFormulaTag 'tbFormula.Text

        ' Collects each distinct number written as X plus two digits in tbFormulaTag into nxs(1)
        ' to nxs(nxmax). Example: "X03*X05+X03" gives nxs(1) = 3, nxs(2) = 5 and nxmax = 2.
        nxmax = 0
        k = 1
        Do While k > 0
            k = InStr(k, Formla, "X")
            If k = 0 Then Exit Do
            k = k + 1
            Ss = Mid(Formla, k, 2)
            j = Val(Ss)
            For i = 1 To nxmax
                If j = nxs(i) Then GoTo Next_k
            Next 
            ' Not Found then
            nxmax = nxmax + 1
            ' On the 100th distinct number the message is shown and the scan stops without storing
            ' it, leaving nxmax at 100.
            If nxmax >= 100 Then
                MsgBoxBC("数式内の変数の数が制限を越えました（<100）。", vbOKOnly, "数式モードの変数入力準備")
                Exit Sub
            End If
            nxs(nxmax) = j
Next_k: '
            '
        Loop 
        '
    End Sub
    '
    Private Sub FormulatingSet()
        '
        lbIR.Text = "数式の入力中"
        ' In formula entry the three memory buttons are relabelled to write A, X or a new X
        ' variable into the formula.
        cmbMemoReCall.Text = "A"
        cmbMemoClear.Text = "X"
        cmbMemoPlus.Text = "newX"

        tlTip.SetToolTip(cmbMemoReCall, "数式へメモリを表す記号Ａを記入")
        tlTip.SetToolTip(cmbMemoClear, "数式へ変数頭記号のＸを記入")
        tlTip.SetToolTip(cmbMemoPlus, "数式へ新たな変数Ｘ**を記入")
        '
    End Sub

    Public Function NumBox() As XGFloat
        Dim xNum As XGFloat = BaseFunc.MjToSj_C2X(tbNum.Text)
        ' As a side effect, XnSt(nx) is set from lbIR, so any caller storing this value into
        ' Xn(nx) also gets a matching expression entry.
        XnSt(nx) = CommonRoutine.XnStSet(lbIR.Text)
        Return xNum
    End Function

    Public Sub cmbNumAdd(ByVal s As String)

        ' A character that starts a new entry clears the display first. In 逐次計算 mode TopNum also
        ' opens a new X slot; otherwise TopNum2 only resets the state.
        If lbIR.Text <> "Input" Then  '   ＩＮＰＵＴ中でない状態で
            If lbMode.Text = "逐次計算" Then '逐次計算中の時には次のｘに送る
                TopNum()
            Else  '   数式中の時
                TopNum2()
            End If
        End If
        tbNum.Text = tbNum.Text & s

    End Sub

    Public Sub TopNum()
        Dim k3 As Short
        Dim s1 As String

        nx1Up()
        lbIR.Text = "Input"
        lbX.Text = "X" & Strings.Right("0" & nx, 2)
        If tbFormula.Text <> "" Then
            k3 = UBound(Split(tbFormula.Text, " "))
            s1 = Split(tbFormula.Text, " ")(k3)
            ' If the formula ends in an X term, every occurrence of that term with its leading
            ' space is removed, and the new label is appended in its place.
            If FormulaExe.FmPickUp(s1) = 2 Then _
            tbFormula.Text = Replace(tbFormula.Text, " " & s1, "") '【p1】
        End If
        tbFormula.Text = tbFormula.Text & " " & lbX.Text
        tbNum.Text = ""
    End Sub

    Public Sub TopNum2()
        lbIR.Text = "Input"
        tbNum.Text = ""
    End Sub
End Class
