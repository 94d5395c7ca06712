' Formats the numeric entry box and lays out, resizes and colours the calculator form. The tbNum
' TextChanged handler rewrites whatever text lands in tbNum and writes the result back, using
' tbNum.Tag to skip the event raised by its own write. Layout is driven by Scl, a percentage
' turned into the factor K = Scl / 100. ChangeBCSize rescales every control from stored base sizes
' and then calls KeyBoardType when the title ends in "(Keyboard Type)"; GeneralType brings the
' full keypad back. The SizeChanged handler keeps the formula box between zero and 275 * K, and
' uses MeHeight to ignore the resize events it causes itself.
Partial Public Class dBigCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the text as an integer part grouped by threes, a fraction, and an exponent such as
    ''' e+3, and writes it back only when it differs. For example "1234567.50E3" becomes "1 234
    ''' 567.50 e+3"; outside Input mode the trailing zero is dropped, giving "1 234 567.5 e+3".
    ''' </summary>
    Private Sub tbNum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNum.TextChanged
        ' Tag False marks text written by this handler, so the event raised by that write is
        ' consumed here and the handler does not run again on its own output.
        If tbNum.Tag = False Then
            tbNum.Tag = True
            Exit Sub
        End If

        Dim x As String = tbNum.Text
        Dim St1 As String = x
        Dim j, kP As Int16
        Dim M$
        j = Len(St1)
        If j = 0 Then Exit Sub

        Dim Li As Int16, St2 As String = "", St3 As String
        'tbNUm(4)の、文字代入時スペース、改行（今は不要）を拾う//「
        For Li = 1 To j
            St3 = Mid(St1, Li, 1)
            If St3 <> " " And St3 <> vbLf And St3 <> vbCr Then St2 = St2 + St3
        Next Li

        kP = InStr(1, St2, "E")
        ' Only the first E is lowered, and the exponent is then found by searching for "e".
        If kP <> 0 Then St2 = Strings.Left(St2, kP - 1) + "e" + Mid(St2, kP + 1)

        kP = InStr(1, St2, "e")
        ' A leading e has no mantissa, so the box is cleared. Tag is lowered only when there is
        ' text, because clearing an empty box raises no change event.
        If kP = 1 Then
            If tbNum.Text <> "" Then tbNum.Tag = False
            tbNum.Text = "" : Exit Sub
        End If

        Dim StE As String = ""
        If kP <> 0 Then
            StE = Mid(St2, kP) : St2 = Strings.Left(St2, kP - 1)
            kP = Len(StE)
            If kP > 1 Then
                St3 = Mid(StE, 2, 1)
                ' An unsigned exponent gets a "+", so "e5" becomes "e+5", while a bare "e" is kept
                ' as typed.
                If St3 <> "-" And St3 <> "+" Then StE = "e+" + Mid(StE, 2)
            End If
            kP = Len(StE)
            ' An exponent with three digits, such as "e+123", is cut to "e+12" while typing; a
            ' computed result that long is only reported and kept.
            If kP > 4 Then
                If lbIR.Text = "Input" Then StE = Strings.Left(StE, 4) : Else : MsgBoxBC("計算結果が表示範囲外です。", , "数値欄表示")
            End If
        End If
        '「//小数点以下数値関連
        Dim S$
        j = Len(St2)
        ' Only warns; the text is still formatted.
        If j > Ksize1 + 3 Then MsgBoxBC("入力数値が表示桁数を越えています。", , "数値欄表示")

        kP = InStr(1, St2, ".")
        ' Without a point, kP points one past the end, so the whole string becomes the integer
        ' part and St2 ends up empty.
        If kP = 0 Then kP = j + 1

        St1 = Strings.Left(St2, kP - 1) : St2 = Mid(St2, kP)
        If kP = 1 Then
            ' ".5" gains a leading zero and becomes "0.5".
            St1 = "0" + St1 : j = j + 1
        ElseIf kP = 2 Then
            ' A lone minus becomes "-0."; before a fraction, which keeps its own point, "-0".
            If Strings.Left(St1, 1) = "-" Then St1 = IIf(St2 = "", "-0.", "-0")
        ElseIf kP > 3 Then
            ' Inserts a space after every third digit, counting back from the point. For
            ' "1234567", kP is 8, so spaces go in after 4 and then 1 characters, giving "1 234
            ' 567". When the digit count is a multiple of three, Li reaches 0 and adds a leading
            ' space, which LTrim removes.
            For Li = kP - 4 To 0 Step -3
                St1 = Strings.Left(St1, Li) + " " + Mid(St1, Li + 1)
            Next
        End If
        St1 = LTrim(St1)
        ' A leading zero before a longer integer part, as in "0123", is dropped.
        If kP > 2 And Strings.Left(St1, 1) = "0" Then St1 = Mid(St1, 2)
        '「小数点上数値処理

        j = Len(St2) : S = Strings.Left(St2, 4)
        ' Joins the first four characters with the remaining runs of three; since spaces were
        ' already stripped, S equals St2, with no separators in the fraction.
        If j > 3 Then
            For Li = 4 To j - 1 Step 3
                S = S + Mid(St2, Li + 1, 3)
            Next Li
        End If
        If lbIR.Text <> "Input" Then
            j = Len(S)
            ' Trailing zeros and spaces are cut one at a time. "2.000" ends as "2." because the
            ' point stops the loop, and an empty S stops it at once.
            Do
                M = Strings.Right(S, 1)
                If M = "0" Or M = " " Then
                    j = j - 1 : S = Strings.Left(S, j)
                End If
            Loop While M = "0" Or M = " "
        End If

        St2 = St1 : If S <> "" Then St2 = St2 + S
        ' The space is appended even when StE is empty, so text without an exponent still ends in
        ' a space.
        St2 = St2 + " " + StE

        If St2 <> x Then
            ' Tag is lowered only when the assignment really changes the text and so raises the
            ' event that must be skipped.
            If tbNum.Text <> St2 Then tbNum.Tag = False
            tbNum.Text = St2
        End If
        tbNum.Focus()
        tbNum.SelectionStart = Len(tbNum.Text)
    End Sub

    Private Sub tbNum_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbNum.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Direct editing is unlocked only while lbIR shows "Input"; otherwise MsgBoxBC reports
            ' the refusal, which also marks lbX.Tag.
            If lbIR.Text = "Input" Then
                tbNum.ReadOnly = False
            Else
                MsgBoxBC("「Input」時以外では右クリック無効です。", , "数値欄操作")
            End If
        End If
    End Sub

    Private Sub tbFormula_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbFormula.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lbIR.Text = "数式の入力中" Then
                tbFormula.ReadOnly = False
            Else
                MsgBoxBC("「数式の入力中」以外では右クリック無効です。", , "数式欄操作")
            End If
        End If
    End Sub

    Private Sub 数式欄縮小()
        ' With tbFormula anchored at the bottom, the formula box absorbs the 18-pixel change, and
        ' SizeChanged then clamps it.
        Me.Height = Me.Height - 18
    End Sub

    Private Sub 数式欄拡大()
        Me.Height = Me.Height + 18
    End Sub

    Private Sub 数式欄源サイズ()
        ChangeBCSize()
    End Sub

    Private Sub 電卓源サイズ()
        ' Resets to 100% and, through GeneralType, to the keypad layout, so ChangeBCSize then
        ' works from K = 1 without the keyboard suffix.
        Scl = 100 : lbSize.Text = CStr(Scl) + "%"
        Me.GeneralType()

        ChangeBCSize()
    End Sub

    Public Sub BigBigCal_Color(ByVal BCColorH As Color, ByVal FColor As Color)
        Me.BackColor = BCColorH
        ' The text colour is kept in Me.Tag so it can be read back later; on the light grey
        ' background 224,224,224, lbX and lbIR are drawn green instead.
        Me.Tag = FColor

        lbX.ForeColor = FColor : lbIR.ForeColor = FColor : lbDigits0.ForeColor = FColor
        lbMaker.ForeColor = FColor : lbAngle0.ForeColor = FColor : cbInverse.ForeColor = FColor
        lbSize0.ForeColor = FColor : lbMode0.ForeColor = FColor
        If BCColorH = Color.FromArgb(224, 224, 224) Then
            lbX.ForeColor = Color.FromArgb(0, 128, 0) : lbIR.ForeColor = Color.FromArgb(0, 128, 0)
        End If
    End Sub

    Private Sub KeyBoardType()
        Dim K As Single = Scl / 100
        ' The title is cut to 15 characters before the suffix is added. Without its leading space
        ' the suffix is 15 characters long, which is what Right(Me.Text, 15) checks elsewhere.
        Me.Text = Strings.Left(Me.Text, 15) + " (Keyboard Type)"
        ' Hides the keypad buttons, leaving the entry boxes and the status labels.
        cmbClear.Visible = 0 : cmbClearEntry.Visible = 0 : cmbBack.Visible = 0
        cmbNum0.Visible = 0 : cmbNum1.Visible = 0 : cmbNum2.Visible = 0
        cmbNum3.Visible = 0 : cmbNum4.Visible = 0 : cmbNum5.Visible = 0
        cmbNum6.Visible = 0 : cmbNum7.Visible = 0 : cmbNum8.Visible = 0
        cmbNum9.Visible = 0 : cmbPlus.Visible = 0
        cmbMinus.Visible = 0 : cmbMultipl.Visible = 0 : cmbDiv.Visible = 0
        cmbEqual.Visible = 0 : cmbRoot.Visible = 0 : cmbx2.Visible = 0
        cmbDMS.Visible = 0 : cmbExp.Visible = 0 : cmbPoint.Visible = 0
        cmbPlusMinus.Visible = 0 : cmb1ByNum.Visible = 0
        cmbFunctions.Visible = 0
        cmbMemoClear.Visible = 0 : cmbMemoReCall.Visible = 0
        cmbMemoPlus.Visible = 0
        tbFormula.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        ' At 100% the form is 285 pixels plus the formula box. The Bottom anchor is off during the
        ' resize, so the formula box keeps its height.
        Me.Height = 60 + 225 * K + tbFormula.Height
        tbFormula.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom
        ' The status labels are placed relative to the new bottom edge and, for the inverse
        ' controls, moved right to x = 505 * K.
        cbInverse.Top = Me.Height - 30 - 65 * K : cbInverse.Left = 505 * K
        lbInverse.Top = Me.Height - 30 - 45 * K : lbInverse.Left = 505 * K : lbAngle0.Top = Me.Height - 30 - 65 * K
        lbAngle.Top = Me.Height - 30 - 45 * K : lbDigits0.Top = Me.Height - 30 - 65 * K : lbDigits.Top = Me.Height - 30 - 45 * K
        lbMode0.Top = Me.Height - 30 - 65 * K : lbMode.Top = Me.Height - 30 - 45 * K : lbSize0.Top = Me.Height - 30 - 65 * K
        lbSize.Top = Me.Height - 30 - 45 * K
    End Sub

    Public Sub GeneralType()
        Dim K As Single = Scl / 100
        ' Cutting the title to 15 characters drops any " (Keyboard Type)" suffix.
        Me.Text = Strings.Left(Me.Text, 15)
        tbFormula.Anchor = AnchorStyles.Top Or AnchorStyles.Left 'AnchoがTopとBottomとShiftで
        Me.Height = 30 + 510 * K + tbFormula.Height  'チラツク欠陥を吸収するためにここで３行必要
        tbFormula.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom
        cmbClear.Visible = 1 : cmbClearEntry.Visible = 1 : cmbBack.Visible = 1
        cmbNum0.Visible = 1 : cmbNum1.Visible = 1 : cmbNum2.Visible = 1
        cmbNum3.Visible = 1 : cmbNum4.Visible = 1 : cmbNum5.Visible = 1
        cmbNum6.Visible = 1 : cmbNum7.Visible = 1 : cmbNum8.Visible = 1
        cmbNum9.Visible = 1 : cmbPlus.Visible = 1
        cmbMinus.Visible = 1 : cmbMultipl.Visible = 1 : cmbDiv.Visible = 1
        cmbEqual.Visible = 1 : cmbRoot.Visible = 1 : cmbx2.Visible = 1
        cmbDMS.Visible = 1 : cmbExp.Visible = 1 : cmbPoint.Visible = 1
        cmbPlusMinus.Visible = 1 : cmb1ByNum.Visible = 1
        cmbFunctions.Visible = 1
        cmbMemoClear.Visible = 1 : cmbMemoReCall.Visible = 1
        cmbMemoPlus.Visible = 1
        ' Puts the status labels back above the keypad, with the inverse controls at x = 27 * K.
        cbInverse.Top = Me.Height - 30 - 262 * K : cbInverse.Left = 27 * K
        lbInverse.Top = Me.Height - 30 - 243 * K : lbInverse.Left = 27 * K : lbAngle0.Top = Me.Height - 30 - 317 * K
        lbAngle.Top = Me.Height - 30 - 299 * K : lbDigits0.Top = Me.Height - 30 - 317 * K : lbDigits.Top = Me.Height - 30 - 299 * K
        lbMode0.Top = Me.Height - 30 - 317 * K : lbMode.Top = Me.Height - 30 - 299 * K : lbSize0.Top = Me.Height - 30 - 317 * K
        lbSize.Top = Me.Height - 30 - 299 * K
    End Sub

    Private Function MsgBoxBC(ByVal MsgSt As String, _
     Optional ByVal Buttons As Integer = 0, _
     Optional ByVal Title As String = vbNullString) As Integer
        ' Every message, whatever its text, sets lbX.Tag to "Err."; the button result is returned
        ' unchanged.
        MsgBoxBC = MsgBox(MsgSt, Buttons, Title)
        lbX.Tag = "Err."
    End Function

    Private Sub lbInverse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Whatever was written to the label, its text is forced to mirror cbInverse.
        If cbInverse.Checked Then
            lbInverse.Text = "ON"
        Else
            lbInverse.Text = "OFF"
        End If
    End Sub

    Private Sub lbAngle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any text other than Degree or Gradian becomes Radian.
        If lbAngle.Text <> "Degree" And lbAngle.Text <> "Gradian" Then
            lbAngle.Text = "Radian"
        End If
    End Sub

    ''' <summary>
    ''' Opens the menu item's drop-down as though it had been clicked.
    ''' </summary>
    Private Sub 電卓の形と色クリック()
        電卓の形と色ToolStripMenuItem.ShowDropDown()
    End Sub

    Private Sub 計算の基本クリック()
        計算の基本ToolStripMenuItem.ShowDropDown()
    End Sub

    Private Sub ヘルプクリック()
        ヘルプToolStripMenuItem.ShowDropDown()
    End Sub

    Private Sub dBigCalculator_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' A non-empty MeHeight means this event comes from a resize the handler made itself, so it
        ' is cleared and ignored. After "H=0", the form shrinks once more by the formula box
        ' height, and the same check swallows the event that this raises.
        If (MeHeight <> "") Then
            If (MeHeight = "H=0") Then
                MeHeight = "H=00" : Me.Height = Me.Height - tbFormula.Height
            End If
            MeHeight = ""
            Exit Sub
        End If
        If Scl = 0 Then Scl = 100 'J()からJ5にて、Scl=0の時、スタンバイ中、必要
        Dim Ki As Int16
        Dim K As Single = Scl / 100
        Ki = tbFormula.Height
        ' A collapsed formula box resets the form to the layout's default height: at 100% that is
        ' 540 for the keypad layout or 285 for keyboard type.
        If Ki = 0 Then
            MeHeight = "H=0"
            If Strings.Right(Me.Text, 15) <> "(Keyboard Type)" Then
                Me.Height = 30 + 500 * K + 10 : Else : Me.Height = 60 + 225 * K
            End If
        ElseIf Ki > 275 * K Then
            MeHeight = "H=Max" : Me.Height = Me.Height - Ki + 275 * K
        End If
    End Sub

    Public Sub ChangeBCSize()
        Dim K As Single = Scl / 100, i As Int16, C As Control

        ' Base sizes are stored per index, so those arrays must follow the order of Me.Controls.
        ' Anchors are set to Top-Left first so that size changes do not stretch anchored controls.
        For i = 0 To Me.Controls.Count - 1
            C = Me.Controls.Item(i)
            C.Anchor = AnchorStyles.Top Or AnchorStyles.Left '//「大きいホウの文字のとき、高さがカックンとなるの防止
            If C.Name <> "MenuStrip1" Then
                C.Font = New Font(Me.Controls.Item(i).Font.FontFamily, ControlsFontSize(i) * K, Me.Controls.Item(i).Font.Style)
                C.Height = ControlsHeght(i) * K : C.Width = ControlsWidth(i) * K
                ' The top 30 pixels stay unscaled; a base top of 130 at K = 1.5 gives 30 + 150 =
                ' 180.
                C.Left = ControlsLeft(i) * K : C.Top = 30 + (ControlsTop(i) - 30) * K
            End If
            C = Nothing
        Next i
        With Me
            ' The right margin grows with the square root of K: 35 at 100% and 42 at 144%. The
            ' form's height ends 40 pixels below lbMaker's bottom.
            .Width = CInt(.tbNum.Left + .tbNum.Width + 35 * Math.Sqrt(K))
            .Height = 30 + .lbMaker.Top + .lbMaker.Height + 10
        End With
        For i = 0 To Me.Controls.Count - 1
            ' Anchors are restored only after the form size is final.
            Me.Controls.Item(i).Anchor = ControlsAnchor(i)
        Next i
        With Me
            ' The height just set fits the keypad layout, so the shorter keyboard layout and its
            ' label positions are applied again.
            If Strings.Right(.Text, 15) = "(Keyboard Type)" Then KeyBoardType()
        End With
    End Sub

End Class
