''' <summary>
''' The calculator's jobs through its window, as a user runs them: buttons clicked, keys typed,
''' menus chosen and dialogs answered.
''' </summary>
Public Class CalculatorTests
    Private Shared Function Num(c As dBigCalculator) As String
        ' The box text is trimmed, and a computed integer shows with a trailing point, as in
        ' "42.".
        Return c.tbNum.Text.Trim()
    End Function

    Private Shared Sub Click(ParamArray buttons() As Button)
        For Each b In buttons
            b.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub StepModeComputesAsTheKeypadIsClicked()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' In step mode 12 + 30 = gives 42, and lbIR shows the evaluated formula with
                   ' each entry as a variable, X00 and then X01.
                   Click(c.cmbNum1, c.cmbNum2, c.cmbPlus, c.cmbNum3, c.cmbNum0, c.cmbEqual)
                   Assert.Equal("42.", Num(c))
                   Assert.Equal("=  X00 + X01", c.lbIR.Text)
                   Click(c.cmbClear, c.cmbNum2, c.cmbDiv, c.cmbNum3, c.cmbEqual)
                   Assert.Equal("0.6666666667", Num(c))
                   Click(c.cmbClear, c.cmbNum3, c.cmbMultipl)
                   ' The brackets are typed as keys, and 3 × (1 + 2) gives 9.
                   Ui.Type(c, "(")
                   Click(c.cmbNum1, c.cmbPlus, c.cmbNum2)
                   Ui.Type(c, ")")
                   Click(c.cmbEqual)
                   Assert.Equal("9.", Num(c))
                   ' x², √, ± and 1/x act on the shown number at once, with no click on equals.
                   Click(c.cmbClear, c.cmbNum2, c.cmbx2)
                   Assert.Equal("4.", Num(c))
                   Click(c.cmbClear, c.cmbNum9, c.cmbRoot)
                   Assert.Equal("3.", Num(c))
                   Click(c.cmbClear, c.cmbNum5, c.cmbPlusMinus)
                   Assert.Equal("-5", Num(c))
                   Click(c.cmbClear, c.cmbNum4, c.cmb1ByNum)
                   Assert.Equal("0.25", Num(c))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheFunctionsDialogAppliesItsFunctionAngleAndInverse()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Click(c.cmbNum3, c.cmbNum0)
                   ' The handler is queued before the click that opens Functions. It picks degrees
                   ' and Sin, so 30 gives 0.5, and the unit comes back to the main form's label.
                   Ui.Expect(Sub(f)
                                 CType(f, Functions).cmbRDG.Text = "Degree"
                                 CType(f, Functions).cmbSin.PerformClick()
                             End Sub)
                   Click(c.cmbFunctions)
                   Assert.Equal("0.5", Num(c))
                   Assert.Equal("Degree", c.lbAngle.Text)
                   Click(c.cmbClear, c.cmbNum0, c.cmbPoint, c.cmbNum5)
                   Ui.Expect(Sub(f)
                                 ' The unit is still degrees from the last dialog, so Sin-1 of 0.5
                                 ' gives 30. The inverse box is set only for that call and reads
                                 ' unchecked on the main form afterwards.
                                 CType(f, Functions).cbInverse.Checked = True
                                 CType(f, Functions).cmbSin.PerformClick()
                             End Sub)
                   Click(c.cmbFunctions)
                   Assert.Equal("30.", Num(c))
                   Assert.Equal("=  Sin-1 X00", c.lbIR.Text)
                   Assert.False(c.cbInverse.Checked)
                   Click(c.cmbClear, c.cmbNum5)
                   Ui.Expect(Sub(f) CType(f, Functions).cmbFactorial.PerformClick())
                   Click(c.cmbFunctions)
                   Assert.Equal("120.", Num(c))
               End Sub)
    End Sub

    <Fact>
    Public Sub CancellingTheFunctionsDialogLeavesAngleAndInverse()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' Choices made before Cancel are dropped: the unit stays Radian and the inverse
                   ' box stays unchecked.
                   Ui.Expect(Sub(f)
                                 CType(f, Functions).cmbRDG.Text = "Gradian"
                                 CType(f, Functions).cbInverse.Checked = True
                                 CType(f, Functions).cmbCancel.PerformClick()
                             End Sub)
                   Click(c.cmbFunctions)
                   Assert.Equal("Radian", c.lbAngle.Text)
                   Assert.False(c.cbInverse.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheColourDialogColoursTheCalculatorAndReturnsToIt()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' rbColorN gives a navy background. After btnReturn the main form must be
                   ' enabled again and still compute, showing that the dialog handed control back.
                   Ui.Expect(Sub(f)
                                 CType(f, dBCColor).rbColorN.PerformClick()
                                 CType(f, dBCColor).btnReturn.PerformClick()
                             End Sub)
                   c.色指定フォームToolStripMenuItem.PerformClick()
                   Assert.Equal(Drawing.Color.Navy, c.BackColor)
                   Assert.True(c.Enabled)
                   Click(c.cmbNum1, c.cmbPlus, c.cmbNum2, c.cmbEqual)
                   Assert.Equal("3.", Num(c))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheMemoryAddsRecallsAndClears()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' 5 M+, CE, 3 M+ leaves 8 in memory for MR, and MC followed by MR recalls 0.
                   Click(c.cmbNum5, c.cmbMemoPlus, c.cmbClearEntry, c.cmbNum3, c.cmbMemoPlus, c.cmbMemoReCall)
                   Assert.Equal("8.", Num(c))
                   Click(c.cmbMemoClear, c.cmbMemoReCall)
                   Assert.Equal("0.", Num(c))
                   ' By keys, with the number box, which typing focuses, getting each key after the form.
                   Ui.Type(c, "5")
                   Assert.True(c.tbNum.Focused)
                   ' Ctrl+P adds to memory, Delete clears the entry, Ctrl+R recalls and
                   ' Ctrl+Delete clears memory. After the MC above, only the 5 is stored, so the
                   ' recall shows 5.
                   Ui.Key(c, Keys.Control Or Keys.P)
                   Ui.Key(c, Keys.Delete)
                   Ui.Key(c, Keys.Control Or Keys.R)
                   Assert.Equal("5.", Num(c))
                   Ui.Key(c, Keys.Control Or Keys.Delete)
                   Ui.Key(c, Keys.Control Or Keys.R)
                   Assert.Equal("0.", Num(c))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheKeyboardReachesEveryButton()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Ui.Type(c, "12+30")
                   ' Return acts as equals and Escape clears. In degrees, "s" applies Sin to 30 at
                   ' once, giving 0.5.
                   Ui.Key(c, Keys.Return)
                   Assert.Equal("42.", Num(c))
                   c.lbAngle.Text = "Degree"
                   Ui.Key(c, Keys.Escape)
                   Ui.Type(c, "30s")
                   Assert.Equal("0.5", Num(c))
                   Assert.Equal("=  Sin X00", c.lbIR.Text)
                   Ui.Type(c, "1")
                   ' Shift+S is sent with the character "S" and gives Sinh. The variable number
                   ' keeps counting from the earlier entries, so this one is X02.
                   Ui.Key(c, Keys.S Or Keys.Shift, "S"c)
                   Assert.Equal("=  Sinh X02", c.lbIR.Text)
                   Ui.Key(c, Keys.Escape)
                   Ui.Type(c, "4r")
                   Assert.Equal("0.25", Num(c))
               End Sub)
    End Sub

    ''' <summary>
    ''' In formula input each key writes what its button writes, so the key map shows in the
    ''' formula: the README's table, key by key.
    ''' </summary>
    <Fact>
    Public Sub EachKeyWritesItsButtonIntoAFormula()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   c.数式計算ToolStripMenuItem.PerformClick()
                   ' Each letter writes one function: q √, u 3√, w ^2, y ^3, x e^, l Ln, g Log, s
                   ' Sin, c Cos and t Tan, with shifted s, c and t giving their hyperbolic forms.
                   Ui.Type(c, "quwyxlgsct")
                   For Each k In {Keys.S, Keys.C, Keys.T}
                       ' Letter key codes run in alphabet order, so k − Keys.A counts on from "A":
                       ' Keys.S gives "S".
                       Ui.Key(c, k Or Keys.Shift, ChrW(AscW("A"c) + k - Keys.A))
                   Next
                   ' m writes Mod, p Pai, a Abs, o Round and f Fix, while the operators and
                   ' brackets write themselves, and E writes "e" for an exponent.
                   Ui.Type(c, "mpaof+-*/^!()7.E")
                   ' N after the exponent's e writes its minus sign, so the formula ends with
                   ' "7.e-".
                   Ui.Key(c, Keys.N)
                   Assert.Equal(" √ 3√ ^2 ^3 e^ Ln Log Sin Cos Tan Sinh Cosh Tanh Mod Pai Abs Round Fix + - * / ^ ! ( )7.e-", c.tbFormula.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FormulaModeAsksForEachVariableAndComputes()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' Entering formula mode sets lbMode, and Ctrl+P, the memory key, writes the
                   ' variable X00 into the formula.
                   c.数式計算ToolStripMenuItem.PerformClick()
                   Assert.Equal("数式計算", c.lbMode.Text)
                   Ui.Key(c, Keys.Control Or Keys.P)
                   Assert.Equal(" X00", c.tbFormula.Text)
                   Click(c.cmbMultipl)
                   Ui.Type(c, "(")
                   ' The M+ button writes the next variable, so the formula becomes X00 × (X01 +
                   ' 3).
                   Click(c.cmbMemoPlus, c.cmbPlus, c.cmbNum3)
                   Ui.Type(c, ")")
                   Click(c.cmbEqual)
                   ' Equals then asks for each variable in turn and names it in lbX: X00 = 2 and
                   ' X01 = 4 give 2 × (4 + 3) = 14.
                   Assert.Equal("X00", c.lbX.Text)
                   Click(c.cmbNum2, c.cmbEqual)
                   Assert.Equal("X01", c.lbX.Text)
                   Click(c.cmbNum4, c.cmbEqual)
                   Assert.Equal("14.", Num(c))
                   ' lbP lists each variable with its value, and the result is stored as X02 after
                   ' the inputs.
                   Assert.Equal({"X00 2.", "X01 4.", "X02 14."}, Enumerable.Range(0, c.NlbP).Select(Function(i) c.lbP(i, 0) & " " & c.lbP(i, 1)))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnOpenBracketSendsTheFormulaBack()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   c.数式計算ToolStripMenuItem.PerformClick()
                   Ui.Type(c, "(1+2")
                   ' Clearing Ui.Shown makes the check see only the bracket message. The formula
                   ' is not evaluated, and lbIR keeps its formula-input text.
                   Ui.Shown.Clear()
                   Click(c.cmbEqual)
                   Assert.Equal({"括弧の対応が正しくとれていません。"}, Ui.Shown)
                   Assert.Equal("数式の入力中", c.lbIR.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDisplayTurnsToExponentAndDegreesAndBack()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Ui.Type(c, "1234")
                   ' F6 toggles the exponent display: 1234 becomes 1.234 e+3, and the second press
                   ' turns it back to "1 234." with digit grouping.
                   Ui.Key(c, Keys.F6)
                   Assert.Equal("1.234 e+3", Num(c))
                   Ui.Key(c, Keys.F6)
                   Assert.Equal("1 234.", Num(c))
                   Ui.Key(c, Keys.Escape)
                   Ui.Type(c, "800")
                   ' N negates and r takes the reciprocal, so −1/800 = −0.00125, which shows in
                   ' exponent form until F6 turns it back.
                   Ui.Key(c, Keys.N)
                   Ui.Type(c, "r")
                   Assert.Equal("-1.25 e-03", Num(c))
                   Ui.Key(c, Keys.F6)
                   Assert.Equal("-0.00125", Num(c))
                   ' A number typed into the box after a right click, with no integer digit.
                   Ui.Key(c, Keys.Escape)
                   Ui.Type(c, "1")
                   ' A right click makes the box editable, and text put there is reformatted, so
                   ' "-.5" gains its leading zero.
                   Ui.Raise(c.tbNum, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                   Assert.False(c.tbNum.ReadOnly)
                   c.tbNum.Text = "-.5"
                   Assert.Equal("-0.5", Num(c))
                   Ui.Key(c, Keys.Escape)
                   Ui.Type(c, "12.5125")
                   ' F7 toggles degrees, minutes and seconds: 0.5125° × 60 = 30.75', and 0.75' ×
                   ' 60 = 45", so 12.5125 reads 12° 30' 45". The pattern allows for the grouping
                   ' spaces.
                   Ui.Key(c, Keys.F7)
                   Assert.Matches("^1 ?2ﾟ_ 30' ?_45", Num(c))
                   Assert.EndsWith(" [DMS]", c.lbIR.Text)
                   Ui.Key(c, Keys.F7)
                   Assert.Equal("12.5125", Num(c))
               End Sub)
    End Sub

    <Fact>
    Public Sub EightDigitsAndTheHistoryWindow()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' The eight-digit menu item rounds the display to eight digits, so 2/3 shows
                   ' 0.66666667.
                   c.有効８桁ToolStripMenuItem.PerformClick()
                   Click(c.cmbNum2, c.cmbDiv, c.cmbNum3, c.cmbEqual)
                   Assert.Equal("0.66666667", Num(c))
                   Dim rows As New List(Of String)
                   Ui.Expect(Sub(f)
                                 ' The rows are read before btnCancel, each giving the variable,
                                 ' its value and its source. The newest row, X02, comes first.
                                 For Each it As ListViewItem In CType(f, ProcessForm).lvProcess.Items
                                     rows.Add(it.Text & " " & it.SubItems(1).Text & " " & it.SubItems(3).Text)
                                 Next
                                 CType(f, ProcessForm).btnCancel.PerformClick()
                             End Sub)
                   c.計算履歴ToolStripMenuItem.PerformClick()
                   Assert.Equal({"X02 6.6666666666666 X00 / X01", "X01 3. Input", "X00 2. Input"}, rows)
               End Sub)
    End Sub
End Class
