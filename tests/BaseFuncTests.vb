''' <summary>
''' The arithmetic core through Functs, as the calculator calls it: Nsize and Ksize1 come from the
''' running form, and results are shown with SjToMj_X2C at its 10 digits.
''' </summary>
Public Class BaseFuncTests
    ''' <summary>
    ''' With b omitted, the one operand is passed as both x and y, which is how single-argument
    ''' functions such as √ and ! are called here.
    ''' </summary>
    Private Shared Function Value(op As String, a As String, Optional b As String = Nothing) As XGFloat
        Return Value(op, MjToSj_C2X(a), MjToSj_C2X(If(b, a)))
    End Function

    Private Shared Function Value(op As String, x As XGFloat, y As XGFloat) As XGFloat
        ' The result is sized by the running form's Nsize, so Ui.Calc must come first. Functs
        ' returns 1 on success, and asserting it makes any failure fail the test at once.
        Dim z As New XGFloat(dBigCalculator_VBNET.My.MyProject.Forms.dBigCalculator.Nsize)
        Assert.Equal(1S, Functs(op, x, y, z))
        Return z
    End Function

    Private Shared Function Shown(op As String, a As String, Optional b As String = Nothing) As String
        Return SjToMj_X2C(Value(op, a, b))
    End Function

    ''' <summary>Functs' answer when it fails, and the messages shown on the way.</summary>
    Private Shared Function Failing(op As String, a As String, Optional b As String = Nothing) As String
        ' Only the return code and messages matter here, so z is a small XGFloat of size 2.
        ' Ui.Shown is cleared first so that only this call's messages are joined.
        Dim x As XGFloat = MjToSj_C2X(a), y As XGFloat = MjToSj_C2X(If(b, a)), z As New XGFloat(2)
        Ui.Shown.Clear()
        Dim r = Functs(op, x, y, z)
        Return r & " " & String.Join("|", Ui.Shown)
    End Function

    <Fact>
    Public Sub EveryFunctionGetsItsDigitsFromTheCore()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   Dim p = Value("*", "123456789012", "987654321098")
                   ' Each element of m holds ten digits, and e is the power of ten of the first
                   ' element: 1219·10^20 + 3263113658·10^10 + 5886175176 is the whole 24-digit
                   ' product, 121932631136585886175176.
                   Assert.Equal({1219.0, 3263113658.0, 5886175176.0, 0}, p.m.Take(4))
                   Assert.Equal(20, p.e)
                   Assert.Equal("0.3333333333", Shown("/", "1", "3"))
                   Assert.Equal("0.6666666667", Shown("/", "2", "3"))
                   ' The quotient 1/7 carries more digits than are shown, so multiplying it back
                   ' by 7 shows 1 at ten digits.
                   Assert.Equal("1.000000000", SjToMj_X2C(Value("*", Value("/", "1", "7"), MjToSj_C2X("7"))))
                   Assert.Equal("1.414213562", Shown("√", "2"))
                   Assert.Equal("2.154434690", Shown("3√", "10"))
                   Assert.Equal("3.141592654", Shown("Pai", "0"))
                   Assert.Equal("2.718281828", Shown("e^", "1"))
                   Assert.Equal("12.18249396", Shown("e^", "2.5"))
                   Assert.Equal("0.6931471806", Shown("Ln", "2"))
                   Assert.Equal("0.3010299957", Shown("Log", "2"))
                   Assert.Equal("1.414213562", Shown("^", "2", "0.5"))
                   Dim f = Value("!", "20")
                   ' 20! = 2432902008176640000 splits as 243290200 at e = 10, followed by
                   ' 8176640000.
                   Assert.Equal({243290200.0, 8176640000.0, 0}, f.m.Take(3))
                   Assert.Equal(10, f.e)
                   Assert.Equal("0.8414709848", Shown("Sin", "1"))
                   Assert.Equal("0.5403023059", Shown("Cos", "1"))
                   Assert.Equal("1.557407725", Shown("Tan", "1"))
                   Assert.Equal("1.175201194", Shown("Sinh", "1"))
                   Assert.Equal("1.543080635", Shown("Cosh", "1"))
                   Assert.Equal("0.7615941560", Shown("Tanh", "1"))
                   ' The trig functions take their unit from this label's text, so changing it
                   ' switches them between radians, degrees and gradians.
                   c.lbAngle.Text = "Degree"
                   Assert.Equal("0.5000000000", Shown("Sin", "30"))
                   Assert.Equal("0.5000000000", Shown("Cos", "60"))
                   Assert.Equal("1.000000000", Shown("Tan", "45"))
                   Assert.Equal("30.00000000", Shown("Sin-1", "0.5"))
                   c.lbAngle.Text = "Gradian"
                   ' 100 gradians are a right angle, so its sine is 1.
                   Assert.Equal("1.000000000", Shown("Sin", "100"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ProductsAndQuotientsTakeTheSignsAndKeepZero()
        Ui.Calc()
        Ui.Run(Sub()
                   Assert.Equal("-12.00000000", Shown("*", "-3", "4"))
                   Assert.Equal("12.00000000", Shown("*", "-3", "-4"))
                   Assert.Equal("-3.000000000", Shown("/", "12", "-4"))
                   Assert.Equal("3.000000000", Shown("/", "-12", "-4"))
                   Assert.Equal(0S, Value("*", "0", "5").s)
                   Assert.Equal(0S, Value("*", "5", "0").s)
                   Assert.Equal(0S, Value("/", "0", "7").s)
                   Assert.Equal("-0.8414709848", Shown("Sin", "-1"))
                   Assert.Equal("0.5403023059", Shown("Cos", "-1"))
                   Assert.Equal("-1.557407725", Shown("Tan", "-1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AQuotientIsRightToItsLastElement()
        Ui.Calc()
        Ui.Run(Sub()
                   Dim q = Value("/", "2", "3")
                   Assert.Equal(-10, q.e)
                   ' Taking n + 4 elements reaches the last checked element, so the rounding up to
                   ' …6667 is tested as well as the leading digits.
                   Assert.Equal({6666666666.0, 6666666666.0, 6666666666.0, 6666666666.0, 6666666666.0, 6666666667.0}, q.m.Take(q.n + 4))
                   ' A divisor of three elements: 1.0124999998 8609375001 1548828123 … e-20.
                   q = Value("/", "1", "98765432109876543210")
                   Assert.Equal(-20, q.e)
                   Assert.Equal({1.0, 124999998.0, 8609375001.0, 1548828123.0, 8431396485.0, 5321075438.0}, q.m.Take(q.n + 4))
               End Sub)
    End Sub

    <Fact>
    Public Sub SinesAndCosinesOfAnglesPastAHundredThousand()
        Ui.Calc()
        Ui.Run(Sub()
                   ' 200000 is 63661 multiples of π, more than a Short holds.
                   Assert.Equal("0.9974440469", Shown("Cos", "200000"))
                   ' This small result comes back in E notation, still with ten significant
                   ' digits.
                   Assert.Equal("-7.145189521E-02", Shown("Sin", "200000"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusedOperandsAreErrorsWithTheirMessages()
        Ui.Calc()
        Ui.Run(Sub()
                   ' A refused operand makes Functs return -1 and show one message, which Failing
                   ' appends after the code.
                   Assert.Equal("-1 多倍長数のゼロでの除算エラー", Failing("/", "10", "0"))
                   Assert.Equal("-1 負の値の累乗計算は整数値のべき数のみを取り扱います。", Failing("^", "-2", "2.5"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnErrorValueStaysAnErrorThroughProductsAndQuotients()
        Dim c = Ui.Calc()
        Ui.Run(Sub()
                   ' Log is Ln x / Ln 10, so the error of Ln 0 passes through a quotient.
                   Assert.Equal("-1 対数計算は正の値を取り扱います。", Failing("Log", "0"))
                   ' In degrees Sin-1 multiplies its radians by 180/π.
                   c.lbAngle.Text = "Degree"
                   ' The error from Sin-1 of 2 stays -1 through that multiplication by 180/π.
                   Assert.Equal("-1 絶対値が１よりも大きな数字の逆正弦は求められません。", Failing("Sin-1", "2"))
               End Sub)
    End Sub
End Class
