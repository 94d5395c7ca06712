''' <summary>
''' The rules that formula mode and the step-by-step mode rest on, with the names that the main
''' window's Load gives them.
''' </summary>
Public Class FormulaExeTests
    <Fact>
    Public Sub FmPickUpClassesEachToken()
        Ui.Calc()
        Ui.Run(Sub()
                   Dim tokens = {"X05", "Y01", "Z03", "A", "Pai", "+", "*", "Mod", "^", "^2", "!", "Sin-1", "e^", "√", "Abs", "(", ")", "="}
                   ' Tokens map to shared class numbers: X and Z registers give 2, while Y
                   ' registers and a single letter give 1; Sin-1 and e^ both give 7, and √ and Abs
                   ' both give 12.
                   Assert.Equal({2, 1, 2, 1, 11, 3, 4, 4, 5, 6, 13, 7, 7, 12, 12, 8, 9, 10}, tokens.Select(Function(t) CInt(FmPickUp(t))))
                   ' An unknown word returns 10, the same class as "=", and raises exactly one
                   ' message box.
                   Assert.Equal(10S, FmPickUp("Sine"))
                   Assert.Equal({"この電卓計算の数式に Sine は使えません。"}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub FmArrangeSpacesATypedFormulaAndKeepsItsConstants()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' The returned text spaces every token, pads register numbers to two digits (x1
                   ' becomes X01), capitalises names and keeps each numeric constant as typed.
                   Assert.Equal(" X01 * ( Sin 30 + 2.5e-1 ) - 3√ X07 ! Mod B", FmArrange("x1*(sin30+2.5e-1)-3√X7!modb", c.Xn))
                   ' The tag instead names the constants Y01 and Y02 in order of appearance. Their
                   ' values go into Xn from index 101: 30 at 101, and 2.5e-1, which is 0.25, at
                   ' 102.
                   Assert.Equal(" X01 * ( Sin Y01 + Y02 ) - 3√ X07 ! Mod B", c.tbFormulaTag)
                   Assert.Equal("30.00000000", SjToMj_X2C(c.Xn(101)))
                   Assert.Equal("0.2500000000", SjToMj_X2C(c.Xn(102)))
                   ' A plus sign just inside a bracket is dropped, and the text before it stays.
                   Assert.Equal(" 1 + ( 5 )", FmArrange("1+(+5)", c.Xn))
               End Sub)
    End Sub

    <Fact>
    Public Sub FmCheckSplitsAFormulaAtItsBrackets()
        Ui.Calc()
        Ui.Run(Sub()
                   Dim s(100) As String, n As Short
                   ' A return of 0 means the formula passed. The bracketed part becomes piece 0,
                   ' the outer text with that bracket replaced by Z00 becomes piece 1, and n ends
                   ' at 1.
                   Assert.Equal(0S, FmCheck(" X01 + ( X02 * Y01 ) - Y02", s, n))
                   Assert.Equal(1S, n)
                   Assert.Equal({" X02 * Y01", " X01 + Z00 - Y02"}, s.Take(2))
               End Sub)
    End Sub

    <Theory>
    <InlineData(" ( Y01 + Y02", "括弧の対応が正しくとれていません。")>
    <InlineData(" Y01 ) + ( Y02", "括弧の対応が正しくありません。")>
    <InlineData(" Y01 + * Y02", "演算子が連続している( + * )ので計算できません。")>
    <InlineData(" ) Y01", "数式の先頭に "")"" は使えません。")>
    <InlineData(" Y01 + Sin", "数式の最後尾の ""Sin"" の後ろには数値が必要です。")>
    <InlineData(" Y01 Y02", "数値が演算子を介さずに連続している( 定数 定数 )ので計算できません。")>
    Public Sub FmCheckRefusesABrokenFormula(formula As String, message As String)
        Ui.Calc()
        Ui.Run(Sub()
                   Dim s(100) As String, n As Short
                   ' Each broken formula returns -1 and shows exactly one message box with the
                   ' text given for it.
                   Assert.Equal(-1S, FmCheck(formula, s, n))
                   Assert.Equal({message}, Ui.Shown)
               End Sub)
    End Sub
End Class
