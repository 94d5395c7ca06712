''' <summary>
''' Arbitrary-precision calculator arithmetic on XGFloat values, whose digits are held in Double
''' elements carried at 1e10 with a power-of-ten exponent and a separate sign. Functs is the entry
''' point: it takes an operator or function name, copies the operands and sends them to the _RF
''' routines. MjToSj_C2X turns typed text into an XGFloat, and SjToMj_X2C turns one back into text
''' rounded to Ksize1 digits. Almost every routine normalizes its ByRef arguments in place with
''' Arrange_RF and builds on Add_RF, Multipl_RF, Div_RF and DivD_RF; the transcendental functions
''' iterate Newton steps or series until the correction falls about 10·(n+1.9) digits below the
''' result. Failures show a MsgBox and set x to -1, and the basic operations sum x so that mark
''' reaches the final result.
''' </summary>
Module BaseFunc
    ''' <summary>
    ''' Carry limit for every element: an element reaching this value gives 1 to the element at the
    ''' next lower index, which is the more significant one.
    ''' </summary>
    Const c10e10 As Double = 1.0E+10#

    ''' <summary>
    ''' Copied from the dBigCalculator form by SignificantDigits before each public entry point uses
    ''' them. Nsize sizes the XGFloats made here, and Ksize1 sets the rounding point for output and
    ''' the Mod guard.
    ''' </summary>
    Private Ksize As Short
    Private Nsize As Short
    Private Ksize1 As Short

    ''' <summary>
    ''' Returns 1 on success and -1 when the name is not recognized or the result carries x of -1 or
    ''' less; the value itself comes back through zz.
    ''' </summary>
    Public Function Functs(ByVal FmName As String, ByRef xxa As XGFloat, ByRef yya As XGFloat, ByRef zz As XGFloat) As Short
        SignificantDigits()

        Functs = 1
        Dim xx As New XGFloat(Nsize)
        Dim dr As Double
        Dim tt0 As New XGFloat(Nsize), yy0 As New XGFloat(Nsize)

        ' Work on copies, because nearly every routine below runs Arrange_RF on its ByRef
        ' arguments and would otherwise reshape the caller's xxa and yya.
        tt0 = xxa.Clone
        yy0 = yya.Clone

        Select Case FmName
            Case "+"
                zz = Add_RF(tt0, yy0)
            Case "-"
                zz = Subtract_RF(tt0, yy0)
            Case "*"
                zz = Multipl_RF(tt0, yy0)
            Case "/"
                zz = Div_RF(tt0, yy0)
            Case "^2"
                zz = Power_RF(tt0, 2)
            Case "^3"
                zz = Power_RF(tt0, 3)
            Case "^"
                zz = PowerX_RF(tt0, yy0)
            Case "√"
                zz = Sqr_RF(tt0)
            Case "3√"
                zz = Root_RF(tt0, 3.0#)
            Case "Pai"
                zz = Pai_RF(Nsize)
            Case "Cos"
                ' Trigonometric inputs are turned into radians first, and the inverse functions
                ' below turn their radian results back into the unit shown on the form.
                xx = RDG2R(tt0).Clone
                zz = Cos_RF(xx)
            Case "Sin"
                xx = RDG2R(tt0).Clone
                zz = Sin_RF(xx)
            Case "Tan"
                xx = RDG2R(tt0).Clone
                zz = Tan_RF(xx)
            Case "Cos-1"
                xx = Acs_RF(tt0).Clone
                zz = R2RDG(xx)
            Case "Sin-1"
                xx = Asn_RF(tt0).Clone
                zz = R2RDG(xx)
            Case "Tan-1"
                xx = Atn_RF(tt0).Clone
                zz = R2RDG(xx)
            Case "e^"
                zz = Exp_RF(tt0)
            Case "Ln"
                zz = Loge_RF(tt0)
            Case "Log"
                zz = Log10_RF(tt0)
            Case "Sinh"
                zz = Sinh_RF(tt0)
            Case "Cosh"
                zz = Cosh_RF(tt0)
            Case "Tanh"
                zz = Tanh_RF(tt0)
            Case "Sinh-1"
                zz = Asinh_RF(tt0)
            Case "Cosh-1"
                zz = Acosh_RF(tt0)
            Case "Tanh-1"
                zz = Atanh_RF(tt0)
            Case "!"
                ' Arrange_RF puts the leading digits in m(0) with e a multiple of 10, so a whole
                ' number below 1e10 sits entirely in m(0) with e of 0.
                Arrange_RF(tt0)
                zz = tt0.Clone
                If tt0.x <= -1 Then
                    zz.x = -1
                Else
                    ' Capping the exponent at ±10 keeps 10^dr a finite Double; Factorial_RF
                    ' rejects anything above 1,000,000 in any case.
                    dr = tt0.e
                    If Math.Abs(dr) > 10 Then _
                            dr = Math.Sign(dr) * 10
                    ' Worked case: 25 arranges to m(0)=25, e=0, so dr = 25·10^0·1 = 25.
                    dr = tt0.m(0) * (10.0# ^ dr) * tt0.s
                    zz = Factorial_RF(dr, tt0.n)
                End If
            Case "Abs"
                zz = Abs_RF(tt0)
            Case "Fix"
                zz = Fix_RF(tt0)
            Case "Round"
                zz = Round_RF(tt0)
            Case "Mod"
                ' When the dividend's exponent exceeds the divisor's by more than Ksize1 digits,
                ' the integer quotient would not fit in the shown digits, so the operand comes
                ' back marked as an error instead.
                If tt0.e - yy0.e > Ksize1 Then
                    MsgBox("剰余計算の除数と被除数の位差が有効桁数を越えています。")
                    zz = tt0.Clone
                    zz.x = -1
                Else
                    zz = Mod_RF(tt0, yy0)
                End If
            ' An unrecognized name returns a copy of the first operand together with -1.
            Case Else
                zz = tt0.Clone
                Functs = -1
        End Select

        ' This check also catches errors reported from inside a case that had been recognized.
        If zz.x <= -1 Then _
            Functs = -1
        Return Functs
    End Function

    ''' <summary>
    ''' Whitespace and line breaks are dropped, a lowercase "e" splits off a decimal exponent, then
    ''' the sign and point are stripped and the digits are cut into 10-digit elements. Empty text
    ''' leaves the newly constructed result as it is.
    ''' </summary>
    Public Function MjToSj_C2X(ByVal xx As String) As XGFloat
        Dim i As Short, xxx As String, es As Short, k As Short, rr As Double

        SignificantDigits()
        MjToSj_C2X = New XGFloat(Nsize)

        es = Len(xx)

        xxx = xx
        xx = ""
        ' Keeps every character except spaces, CR and LF, so pasted text that spans lines still
        ' parses.
        For i = 1 To es
            Dim z As String = xxx.Substring(i - 1, 1)

            If z <> " " And z <> vbCr And z <> vbLf Then
                xx &= z
            End If
        Next

        'スペースは取り除く；数字の後にeで指数があれば取り出す
        i = InStr(1, xx, "e")
        rr = 0
        If i <> 0 Then
            rr = Val(Mid(xx, i + 1))
            ' This is the same 2,000,000,000 exponent ceiling that Arrange_RF enforces; Exit
            ' Function returns the newly constructed value.
            If Math.Abs(rr) > 2000000000.0# Then
                MsgBox("与えられた数字は桁の位が大きすぎて取り扱えません。", vbOKOnly, "大きな電卓")
                Exit Function
            End If
            xx = Left(xx, i - 1)
        End If
        es = Len(xx)

        If es <> 0 Then
            MjToSj_C2X.s = 1 'サインがマイナスか
            If Left(xx, 1) = "-" Then
                MjToSj_C2X.s = -1
                xx = Mid(xx, 2)
            End If
            ' A leading zero makes sure at least one digit comes before the point.
            If Left(xx, 1) = "." Then xx = "0" & xx
            es = Len(xx)
            i = InStr(1, xx, ".")
            If i = 0 Then i = es + 1
            xxx = Left(xx, i - 1) & Mid(xx, i + 1) '小数点を取り除く
            ' i−1 digits precede the point, and m(0) is read as a full 10-digit integer, so e =
            ' (i−1) − 10 + rr. Example "12.5": i=3, m(0)=1250000000, e=−8, giving 1.25e9·1e−8 =
            ' 12.5. This e need not be a multiple of 10; later Arrange_RF calls realign it.
            MjToSj_C2X.e = i - 11 + rr 'とりあえず指数部決定
            'xxxをVal関数で要素に振り分け
            k = 0
            rr = 0

            For k = 0 To Nsize
                ' Padding each slice with zeros to 10 characters scales a short final slice
                ' correctly ("5" becomes 5000000000), and slices past the end read as 0. Only
                ' elements 0 to Nsize are filled here.
                MjToSj_C2X.m(k) = Val(Left(Mid(xxx, 10 * k + 1, 10) & "0000000000", 10))
                rr = rr + MjToSj_C2X.m(k)
            Next

            ' All-zero digits such as "0.000" become a proper zero instead of zero elements
            ' carrying an exponent.
            If rr = 0 Then MjToSj_C2X.ReSet(Nsize, 0, 0, 0.0#)
        End If
    End Function

    ''' <summary>
    ''' Error values and zero give fixed strings. Anything else is rounded to Ksize1 significant
    ''' digits and shown as a plain decimal, or in E±xx form when the point would fall outside those
    ''' digits.
    ''' </summary>
    Public Function SjToMj_X2C(ByRef a As XGFloat) As String
        Dim km(a.n + 3) As Double, k As Short, ie As Integer, mb As Short, mf As Short
        Dim el As String

        If a.x <= -1 Then
            SjToMj_X2C = "正常値でないため表示できません。"
            Exit Function
        End If

        If a.s = 0 Then
            SjToMj_X2C = "0.0"
        Else
            SignificantDigits()
            'おおむね正しいものとして，四捨五入するだけ
            '四捨五入
            mf = 0
            ' mf counts the leading zeros inside m(0)'s 10-digit field, and mb/mf then locate the
            ' last kept digit. Example: m(0)=12345 gives mf=5; with Ksize1=20, mb=2 and mf=5, so
            ' element 2 keeps its top 5 digits (5+10+5=20).
            If a.m(0) <> 0 Then _
                mf = 9 - Int(Math.Log10(a.m(0)))
            mb = Int((Ksize1 + mf) / 10)
            mf = (Ksize1 + mf) Mod 10
            For k = 0 To a.n + 3
                km(k) = a.m(k)
            Next
            ' Rounds only element mb at position 10^(10−mf); a round-up that fills the element to
            ' exactly 1e10 is carried upward by the loop below.
            km(mb) = Fix(Math.Round(km(mb) / (10 ^ (10 - mf)))) * (10 ^ (10 - mf))
            For k = mb To 1 Step -1
                If km(k) = c10e10 Then
                    km(k - 1) = km(k - 1) + 1
                    km(k) = 0
                End If
            Next
            ' km(0) is written without padding, so the string begins at the first significant
            ' digit; every later element is padded to 10 digits before the cut to Ksize1
            ' characters.
            SjToMj_X2C = (Trim(Str(km(0))))
            For k = 1 To mb
                SjToMj_X2C = SjToMj_X2C & Right("0000000000" & Trim(Str(km(k))), 10)
            Next
            SjToMj_X2C = Left(SjToMj_X2C, Ksize1)
            ' ie is the number of digits before the decimal point: the digit count of km(0) plus
            ' e. Example: 12.5 arranges to m(0)=12, e=0, so ie=2 and the text becomes "12.5000…".
            ie = Int(Math.Log10(km(0)) + 0.00000000001) + 1 + a.e
            ' ie=0 means the value lies in [0.1, 1); ie=Ksize1 means the kept digits are exactly
            ' the integer part, so no point is added.
            If ie = 0 Then
                'ie=0の時
                SjToMj_X2C = "0." & SjToMj_X2C
            ElseIf ie = Ksize1 Then
                SjToMj_X2C = SjToMj_X2C
            Else
                If ie < 0 Or ie > Ksize1 Then
                    '指数形表示
                    SjToMj_X2C = Left(SjToMj_X2C, 1) & "." & Mid(SjToMj_X2C, 2)
                    If ie < 0 Then SjToMj_X2C = SjToMj_X2C & "E-"
                    If ie > Ksize1 Then SjToMj_X2C = SjToMj_X2C & "E+"
                    ' The shown exponent is ie−1 because one digit stays before the point.
                    ' Example: ie=−3 (0.000ddd) gives "d.dd…E-04".
                    el = Trim(Str(Math.Abs(ie - 1)))
                    If Len(el) < 2 Then el = "0" & el
                    SjToMj_X2C = SjToMj_X2C & el
                Else
                    SjToMj_X2C = Left(SjToMj_X2C, ie) & "." & Mid(SjToMj_X2C, ie + 1)
                End If
            End If
            If a.s = -1 Then SjToMj_X2C = "-" & SjToMj_X2C
        End If
    End Function

    ''' <summary>
    ''' Refreshes the module copies of the size settings from the form, so each public entry point
    ''' picks up a changed precision.
    ''' </summary>
    Private Sub SignificantDigits()
        Nsize = dBigCalculator.Nsize
        Ksize = dBigCalculator.Ksize
        Ksize1 = dBigCalculator.Ksize1
    End Sub

    ''' <summary>
    ''' "Radian" returns a copy, "Degree" multiplies by π/180, and any other label text multiplies
    ''' by π/200. π is recomputed by Pai_RF on every call.
    ''' </summary>
    Public Function RDG2R(ByRef xx As XGFloat) As XGFloat
        Dim xxr As New XGFloat(dBigCalculator.Nsize), trgc As New XGFloat(dBigCalculator.Nsize)

        Select Case dBigCalculator.lbAngle.Text
            Case "Radian"
                xxr = xx.Clone
            Case Else
                If dBigCalculator.lbAngle.Text = "Degree" Then
                    trgc.ReSet(dBigCalculator.Nsize, 1, 0, 180)
                Else
                    trgc.ReSet(dBigCalculator.Nsize, 1, 0, 200)
                End If
                xxr = Multipl_RF(xx, Div_RF(Pai_RF(dBigCalculator.Nsize), trgc))
        End Select
        Return xxr
    End Function

    ''' <summary>
    ''' The inverse of RDG2R, multiplying by 180/π or 200/π chosen by the same label text.
    ''' </summary>
    Public Function R2RDG(ByRef xx As XGFloat) As XGFloat
        Dim trgc As New XGFloat(dBigCalculator.Nsize)

        Select Case dBigCalculator.lbAngle.Text
            Case "Radian"
                R2RDG = xx.Clone
            Case Else
                If dBigCalculator.lbAngle.Text = "Degree" Then
                    trgc.ReSet(dBigCalculator.Nsize, 1, 0, 180)
                Else
                    trgc.ReSet(dBigCalculator.Nsize, 1, 0, 200)
                End If
                R2RDG = Multipl_RF(xx, Div_RF(trgc, Pai_RF(dBigCalculator.Nsize)))
        End Select
    End Function

    ''' <summary>
    ''' Results are sized to the longer operand so that neither one's digits are dropped.
    ''' </summary>
    Public Function Maxn_RF(ByRef a As XGFloat, ByRef b As XGFloat) As Short
        Maxn_RF = a.n
        If b.n > a.n Then _
            Maxn_RF = b.n
    End Function

    Private Function Minn_RF(ByRef a As XGFloat, ByRef b As XGFloat) As Short
        Minn_RF = a.n
        If b.n < a.n Then _
            Minn_RF = b.n
    End Function

    Private Function Abs_RF(ByRef a As XGFloat) As XGFloat
        Abs_RF = New XGFloat(a.n)
        Abs_RF = a.Clone
        Abs_RF.s = 1
    End Function

    ''' <summary>
    ''' Moves the digits kc decimal places toward lower weight while raising e by kc, so the value
    ''' keeps its size but loses whatever is pushed past m(n+3). A shift wider than every element
    ''' leaves no digits, and Arrange_RF then makes the result zero.
    ''' </summary>
    Private Function ArrangeC_RF(ByRef a As XGFloat, ByVal kc As Integer) As XGFloat
        'aの指数部をkcだけ大きくする処理（kcは10の倍数でなくてもいい）
        'kcの符号はしっかりとっている
        Dim me1, me2 As Double, k1 As Integer, k2 As Short
        ArrangeC_RF = New XGFloat(a.n)

        ' k1 counts whole elements and kd the remaining 0–9 digit shift inside an element; for
        ' example kc=23 gives k1=2 and kd=3.
        k1 = Fix((kc + 0.1) / 10)
        If k1 <= a.n + 3 Then
            '変化あり
            Dim kd As Integer = kc - 10 * k1
            k2 = 0
            me1 = a.m(0) / (10 ^ kd)
            ' Each source element divided by 10^kd splits in two: the integer part joins the
            ' current target and the remainder, scaled by 10^(10−kd), starts the next one. With
            ' kd=3, 1234567890 gives 1234567 here and 890·1e7 below.
            While k1 < a.n + 3
                me2 = Fix(me1)
                me1 = Math.Round((me1 - me2) * (10 ^ kd))
                ArrangeC_RF.m(k1) = ArrangeC_RF.m(k1) + me2
                k1 = k1 + 1

                ArrangeC_RF.m(k1) = me1 * (10.0# ^ (10 - kd))
                k2 = k2 + 1
                me1 = a.m(k2) / (10 ^ kd)
            End While
            ' The part of the last source element that does not fit is truncated into m(n+3).
            ArrangeC_RF.m(a.n + 3) = ArrangeC_RF.m(a.n + 3) + Fix(me1)

            'この時点では，繰り上がりが残ってます
            For k2 = a.n + 3 To 1 Step -1
                If ArrangeC_RF.m(k2) >= c10e10 Then
                    ArrangeC_RF.m(k2) = ArrangeC_RF.m(k2) - c10e10
                    ArrangeC_RF.m(k2 - 1) = ArrangeC_RF.m(k2 - 1) + 1
                End If
            Next k2
        End If

        ArrangeC_RF.e = a.e + kc
        ArrangeC_RF.s = a.s
        Arrange_RF(ArrangeC_RF)
    End Function

    ''' <summary>
    ''' Returns a copy whose m(0) holds exactly 10 digits, with e lowered by the shift, so e is
    ''' usually not a multiple of 10 afterward. The dividers use it to get a full-precision Double
    ''' from the leading element. A zero input is returned unchanged.
    ''' </summary>
    Private Function ArrangeA_RF(ByRef a As XGFloat) As XGFloat
        '桁数整形サブルーチン（与えられた数値の最高桁が要素0の1桁目になるよう
        '演算でなく，形式を整えるためのサブルーチン
        Dim c, c1, i10 As Double, k, kc As Short

        ArrangeA_RF = a.Clone
        If ArrangeA_RF.s = 0 Then Exit Function

        'まず最高桁を求める；要素0の1桁目に左詰めするため
        kc = 9 - Int(Math.Log10(ArrangeA_RF.m(0)) + 0.00000000001)
        ' c scales each element up by kc digits, and the top kc digits of the next element (its
        ' value divided by c1) move in. Example: m(0)=12 gives kc=8, and m(0) becomes 1200000000
        ' plus the top 8 digits of m(1).
        c = 10 ^ kc : c1 = c10e10 / c
        '相当する要素は繰上げする
        For k = 0 To ArrangeA_RF.n + 2
            i10 = Fix(ArrangeA_RF.m(k + 1) / c1 + 0.00000000001)
            ArrangeA_RF.m(k) = ArrangeA_RF.m(k) * c
            ArrangeA_RF.m(k) = ArrangeA_RF.m(k) + i10
            ArrangeA_RF.m(k + 1) = ArrangeA_RF.m(k + 1) - i10 * c1
        Next k
        ArrangeA_RF.m(k) = ArrangeA_RF.m(k) * c
        ArrangeA_RF.e = ArrangeA_RF.e - kc
    End Function

    ''' <summary>
    ''' Normal form here: each element lies in [0, 1e10), m(0) is non-zero, and e is a multiple of
    ''' 10; an all-zero value gets s=0 and e=−2100000000, which Cos_RF and Sin_RF test for. A
    ''' negative element or an exponent above 2e9 sets x to −1 and shows a message.
    ''' </summary>
    Public Sub Arrange_RF(ByRef a As XGFloat)
        '与えられた多倍長数を，最高桁a.m(0)が 0.1≦a.m(0)<1 となり，
        'a.n+3番目が整数となるように調整する
        '指数部は常に10の倍数
        Dim me1, me2, me3, me4 As Double, k, kc1 As Short, kc2 As Integer

        ' Fast path for a value that is already aligned: carry overflowing elements upward, and
        ' stop if m(0) stayed below 1e10.
        If a.e Mod 10 = 0 And a.m(0) > 0 Then
            For k = a.n + 3 To 1 Step -1
                If a.m(k) >= c10e10 Then
                    me1 = Int(a.m(k) / c10e10)
                    a.m(k) = a.m(k) - me1 * c10e10
                    a.m(k - 1) = a.m(k - 1) + me1
                End If
            Next
            If a.m(0) < c10e10 Then Exit Sub
        End If
        For kc1 = 0 To a.n + 3
            ' Elements of 0.9 or less count as zero and are cleared, which removes small Double
            ' leftovers from subtraction.
            If a.m(kc1) > 0.9 Then
                Exit For
            ElseIf a.m(kc1) < 0 Then
                MsgBox("多倍長数の要素に負の数 " & Str(a.m(kc1)) & " がある。")
                a.x = -1
                Exit Sub
            Else
                a.m(kc1) = 0
            End If
        Next kc1
        'a.mが全てゼロの時
        If kc1 > a.n + 3 Then
            ' This exponent marks zero; Cos_RF and Sin_RF compare against it to decide the sign.
            a.e = -2100000000
            a.s = 0
            Exit Sub
        End If
        ' kc2 is the number of leading zeros in the first non-zero element's 10-digit field: 12345
        ' gives 5, and an 11-digit 1.2e10 gives −1.
        kc2 = Int(9 - Int(Math.Log10(a.m(kc1)) + 0.00000000001))
        'kc2<0なら，最大の添え数(kc)の要素を1桁超でしまっている
        If kc2 < 0 Then
            If kc1 < -6 Then
                MsgBox("多倍長数先頭の要素桁数オーバー " & Str(a.m(kc1)))
                a.x = -1
            End If
            kc2 = kc2 + 10
            If kc1 > 0 Then
                kc1 = kc1 - 1
                a.m(kc1) = Int(a.m(kc1 + 1) / c10e10)
                a.m(kc1 + 1) = a.m(kc1 + 1) - a.m(kc1) * c10e10
            Else
                For k = a.n + 3 To 1 Step -1
                    a.m(k) = a.m(k - 1)
                Next
                ' With no free element above, everything moves down one element (m(n+3) is lost),
                ' the excess digit is split off, and e rises by 10. Example: m(0)=1.2e10 becomes
                ' m(0)=1 and m(1)=2e9.
                a.m(0) = Int(a.m(0) / c10e10)
                a.m(1) = a.m(1) - a.m(0) * c10e10
                a.e = a.e + 10
            End If
        End If
        ' Leading zero elements are removed by moving the rest up, and e falls by 10 for each one.
        If kc1 <> 0 Then
            'a.mの最初がゼロでない場合
            For k = 0 To a.n + 3 - kc1
                a.m(k) = a.m(k + kc1)
            Next
            For k = kc1 - 1 To 0 Step -1
                a.m(a.n + 3 - k) = 0
            Next
            a.e = a.e - 10 * kc1
        End If
        'この時点でma(0)≦a.m(0)<10e10だがa.meは10の倍数とは限らない
        kc1 = a.e Mod 10
        ' VB Mod keeps the dividend's sign, so kc1 is in −9…9. The branches choose a shift kc2
        ' that makes e+kc2 a multiple of 10 while keeping m(0) below 1e10: a negative kc2
        ' multiplies the digits up, and a positive one divides them down.
        If kc1 <> 0 Then
            '指数が10の倍数でない場合，指数が10の倍数になるようマイナス方向に
            '桁ずらしする
            If kc1 > 0 Then
                ' Example: e=3 and m(0)=1234 (kc2=6) give kc2=−3, so e becomes 0 and m(0) becomes
                ' 1234000.
                If kc2 - kc1 >= 0 Then
                    kc2 = -kc1
                Else
                    kc2 = 10 - kc1
                End If
            ElseIf kc2 >= kc1 + 10 Then
                kc2 = 0 - (10 + kc1)
            Else
                kc2 = -kc1
            End If
            ' Example from parsing "12.5": e=−8 and m(0)=1250000000 give kc2=8, so e becomes 0 and
            ' the division below produces m(0)=12 and m(1)=5e9.
            a.e = a.e + kc2
            If kc2 < 0 Then
                'kc2<10なので，9桁まで小さくなれば良い
                kc2 = 0 - kc2
                'べき乗（=c10e10/c1)は整数なので例外を避けるためにDoubleにする
                me1 = (10 ^ kc2)
                me3 = c10e10 / me1
                For kc1 = 0 To a.n + 2
                    me2 = Fix(a.m(kc1 + 1) / me3 + 0.00000000001)
                    a.m(kc1) = a.m(kc1) * me1
                    a.m(kc1) = a.m(kc1) + me2
                    a.m(kc1 + 1) = a.m(kc1 + 1) - me2 * me3
                Next
                a.m(kc1) = a.m(kc1) * me1
            Else
                ' Each element is divided by 10^kc2; the remainder, scaled by 1e10/10^kc2, is
                ' added to the next element.
                me1 = 10 ^ kc2
                me3 = c10e10 / me1
                me2 = 0
                For k = 0 To a.n + 3
                    me4 = a.m(k)
                    a.m(k) = Fix((me4) / me1 + 0.00000000001)
                    me4 = me4 - a.m(k) * me1
                    a.m(k) = a.m(k) + me2
                    me2 = me4 * me3
                Next
            End If
        End If
        'a.mの桁上げチェック
        For k = a.n + 3 To 1 Step -1
            ' Carrying may push m(0) to 1e10 or above, in which case the routine calls itself once
            ' more to move the excess down.
            If a.m(k) >= c10e10 Then
                me1 = Int(a.m(k) / c10e10)
                a.m(k) = a.m(k) - me1 * c10e10
                a.m(k - 1) = a.m(k - 1) + me1
            End If
        Next k
        If a.m(0) > c10e10 Then Arrange_RF(a)
        If a.e > 2000000000.0# Then
            MsgBox("数値の指数が2,000,000,000を越えています。続行できません。")
            a.x = -1
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Both operands are normalized in place. k2 is the element offset between their exponents,
    ''' exact because each e is a multiple of 10. The operand with the higher exponent is copied and
    ''' the other is added or subtracted at offset k2, so its lowest elements fall off the end.
    ''' </summary>
    Public Function Add_RF(ByRef a As XGFloat, ByRef b As XGFloat) As XGFloat
        '多倍長の加減算
        'ke1は総合の多倍長数の長さ，k2は桁のずれ
        Dim k, k1, k2 As Integer, sf As Short
        Dim ke1 As Integer = Maxn_RF(a, b)

        Add_RF = New XGFloat(ke1)

        Arrange_RF(a)
        Arrange_RF(b)
        k2 = a.e / 10 - b.e / 10
        sf = a.s * b.s

        Select Case sf
            ' With a zero operand, the other is returned as a clone; when both are zero the newly
            ' constructed result is returned, and in this case x is not summed.
            Case 0
                'どちらかが０
                If a.s = 0 And b.s <> 0 Then Add_RF = b.Clone
                If b.s = 0 And a.s <> 0 Then Add_RF = a.Clone

            Case Is > 0
                'sign(a.s*b.s)>0のときは同符号：加算を行う
                '桁調整は絶対値の要素配列の添字をシフトさせることによって行う
                If k2 >= 0 Then
                    '桁上げ
                    For k1 = 0 To a.n + 3
                        ' k2 ≥ 0 means a has the higher or equal exponent, so the result takes its
                        ' sign and e.
                        Add_RF.m(k1) = a.m(k1)
                    Next
                    Add_RF.s = a.s
                    Add_RF.e = a.e
                    For k1 = k2 To b.n + 3
                        Add_RF.m(k1) = Add_RF.m(k1) + b.m(k1 - k2)
                    Next
                Else
                    '桁落ち
                    k2 = -k2
                    For k1 = 0 To b.n + 3
                        Add_RF.m(k1) = b.m(k1)
                    Next
                    Add_RF.s = b.s
                    Add_RF.e = b.e
                    For k1 = k2 To a.n + 3
                        Add_RF.m(k1) = Add_RF.m(k1) + a.m(k1 - k2)
                    Next
                End If

            Case Else
                'sign(a.s*b.s)<0のときは異符号：減算を行う
                If k2 >= 0 Then
                    '大きい方から小さいのを減じた数字の符号を採る
                    For k1 = 0 To a.n + 3
                        Add_RF.m(k1) = a.m(k1)
                    Next
                    Add_RF.s = a.s
                    Add_RF.e = a.e
                    For k1 = k2 To b.n + 3
                        Add_RF.m(k1) = Add_RF.m(k1) - b.m(k1 - k2)
                    Next
                Else
                    '大きい方から小さいのを減じた数字の符号を採る
                    k2 = -k2
                    For k1 = 0 To b.n + 3
                        Add_RF.m(k1) = b.m(k1)
                    Next
                    Add_RF.s = b.s
                    Add_RF.e = b.e
                    For k1 = k2 To a.n + 3
                        Add_RF.m(k1) = Add_RF.m(k1) - a.m(k1 - k2)
                    Next
                End If

                ' If the first non-zero difference is negative, the operand assumed larger was the
                ' smaller one, so all elements from there on and the sign are flipped. Example: 3
                ' + (−5) gives m(0)=−2, which becomes 2 with the sign turned to −1.
                For k1 = 0 To ke1 + 3
                    If Add_RF.m(k1) > 0 Then
                        '最初から正の値の時は問題なし
                        Exit For
                    ElseIf Add_RF.m(k1) < 0 Then
                        '最初の要素が負になる時は，以降の要素の符号と
                        '全体の符号を反転する
                        For k = k1 To ke1 + 3
                            Add_RF.m(k) = -Add_RF.m(k)
                        Next
                        Add_RF.s = -Add_RF.s
                        Exit For
                    End If
                Next k1
                '下位が負になっている要素がある時は
                '一つ上の要素の数字を一つ下げて，負の数が正になるまで
                'その位置から繰り下げる
                For k1 = 1 To ke1 + 3
                    ' A negative element borrows 1e10 from the element above; going back two
                    ' places re-examines the element above, in case that borrow made it negative
                    ' too. Example: [2, −3e9] becomes [1, 7e9].
                    If Add_RF.m(k1) < 0 Then
                        Add_RF.m(k1) = Add_RF.m(k1) + c10e10
                        Add_RF.m(k1 - 1) = Add_RF.m(k1 - 1) - 1
                        k1 = k1 - 2
                    End If
                Next k1
        End Select
        ' Arrange_RF here also clears the small Double leftovers from subtraction.
        If sf <> 0 Then
            Arrange_RF(Add_RF)
            Add_RF.x = a.x + b.x
        End If
    End Function

    ''' <summary>
    ''' Adds a sign-flipped clone of b, so b itself keeps its sign; a is still normalized in place
    ''' by Add_RF.
    ''' </summary>
    Public Function Subtract_RF(ByRef a As XGFloat, ByRef b As XGFloat) As XGFloat
        Subtract_RF = b.Clone
        Subtract_RF.s = -Subtract_RF.s
        Subtract_RF = Add_RF(a, Subtract_RF)
    End Function

    ''' <summary>
    ''' Multiplies by a Double, in this module always a whole number such as a loop counter or root
    ''' degree. Each element product is split into c·1e10 + d; c is added in place and d at the next
    ''' index, so the value moves down one element and e rises by 10.
    ''' </summary>
    Private Function MultiplD_RF(ByRef a As XGFloat, ByVal b As Double) As XGFloat
        Dim c, d As Double

        MultiplD_RF = New XGFloat(a.n)

        MultiplD_RF.ReSet(a.n, a.s, 0, 0.0#)
        ' A negative multiplier flips the sign and is made positive, so Multipl_RFSub only ever
        ' sees non-negative values.
        If b < 0 Then
            'b<0の場合
            '符号操作をして，引数bを絶対値とする
            MultiplD_RF.s = -a.s : b = -b
        ElseIf b = 0 Then
            MultiplD_RF.ReSet(a.n, 0, 0, 0.0#)
        End If
        '結果の符号と0であるかの判定
        If MultiplD_RF.s = 0 And a.x >= 0 Then Exit Function
        MultiplD_RF.e = a.e + 10

        For k As Integer = 0 To a.n + 3
            If a.m(k) <> 0 Then
                Multipl_RFSub(a.m(k), b, c, d)
                MultiplD_RF.m(k) = MultiplD_RF.m(k) + c
                If MultiplD_RF.m(k) > c10e10 Then
                    MultiplD_RF.m(k - 1) = MultiplD_RF.m(k - 1) + 1
                    MultiplD_RF.m(k) = MultiplD_RF.m(k) - c10e10
                End If
                If k = a.n + 3 Then Exit For
                MultiplD_RF.m(k + 1) = MultiplD_RF.m(k + 1) + d
                If MultiplD_RF.m(k + 1) > c10e10 Then
                    MultiplD_RF.m(k) = MultiplD_RF.m(k) + 1
                    MultiplD_RF.m(k + 1) = MultiplD_RF.m(k + 1) - c10e10
                End If
            End If
        Next k
        Arrange_RF(MultiplD_RF)
        MultiplD_RF.x = MultiplD_RF.x + a.x
    End Function

    ''' <summary>
    ''' Gives a·b = c·1e10 + d exactly in Double for a and b below 1e10, by splitting each into
    ''' 5-digit halves so that no partial product passes 1e10. Example: 123456·200000 gives c=2,
    ''' d=4691200000, i.e. 24691200000.
    ''' </summary>
    Private Sub Multipl_RFSub(ByRef a As Double, ByRef b As Double, ByRef c As Double, ByRef d As Double)
        Dim a1, a2, b1, b2 As Double

        a1 = Fix(a / 100000.0#)
        a2 = a - a1 * 100000.0#
        b1 = Fix(b / 100000.0#)
        b2 = b - b1 * 100000.0#
        c = a1 * b1
        d = a2 * b2
        a2 = a1 * b2 + b1 * a2
        a1 = Fix(a2 / 100000.0#)
        a2 = (a2 - a1 * 100000.0#) * 100000.0#
        c = Math.Round(c + a1)
        d = Math.Round(d + a2)
        ' d is at most a2·b2 plus a scaled cross remainder, each below 1e10, so one carry is
        ' enough.
        If d > c10e10 Then
            c = c + 1
            d = d - c10e10
        End If
    End Sub

    ''' <summary>
    ''' Multiplies two multi-element numbers, schoolbook fashion, into a result as long as the
    ''' longer operand. Each pair of elements gives c·1e10 + d through Multipl_RFSub, c landing in
    ''' w(i+j) and d in w(i+j+1), so the product starts one element lower and e rises by 10. The
    ''' element after m(n+3) is rounded into it and the rest are dropped.
    ''' </summary>
    Private Function Multipl_RF(ByRef a As XGFloat, ByRef b As XGFloat) As XGFloat
        '多倍長の乗算
        Dim kn As Integer = Maxn_RF(a, b)
        ' w needs kn+6 slots because products up to i+j = kn+4 write d one place further on.
        Dim w(kn + 5) As Double, c, d As Double, i, j, ks As Integer

        Multipl_RF = New XGFloat(kn)

        ' Both operands are normalized in place, so the caller's values may be reshaped even
        ' though their values stay the same.
        Arrange_RF(a)
        Arrange_RF(b)
        ' When either operand is zero the loops are skipped and the newly constructed result is
        ' returned.
        If a.s * b.s <> 0 Then
            For i = 0 To a.n + 3
                If a.m(i) <> 0 Then
                    For j = 0 To b.n + 3
                        ' Elements below w(kn+5) cannot reach the kept ones except by rounding.
                        If i + j > kn + 4 Then Exit For
                        Multipl_RFSub(a.m(i), b.m(j), c, d)
                        w(i + j) = w(i + j) + c
                        w(i + j + 1) = w(i + j + 1) + d
                    Next j
                End If
            Next i
            '桁上げ
            For i = kn + 5 To 1 Step -1
                c = Int(w(i) / c10e10)
                w(i) = w(i) - c * c10e10
                w(i - 1) = w(i - 1) + c
            Next i
            ' A product of the leading elements below 1e10 leaves w(0) zero; the result then
            ' starts at w(1) and e is lowered by 10.
            ks = IIf(w(0) = 0, 1, 0)
            For i = 0 To kn + 3
                Multipl_RF.m(i) = w(i + ks)
            Next i
            Multipl_RF.m(kn + 3) = Multipl_RF.m(kn + 3) + Math.Round(w(kn + 4 + ks) / c10e10)
            Multipl_RF.s = a.s * b.s
            Multipl_RF.e = a.e + b.e + 10 - 10 * ks
            Arrange_RF(Multipl_RF)
        End If
        ' Summing the x flags carries either operand's error mark into the result, a zero one too.
        Multipl_RF.x = Multipl_RF.x + a.x + b.x
    End Function

    ''' <summary>
    ''' Long division of a by the Double b. The left-justified copy of a is moved one element lower
    ''' into b1 to leave room for the leading remainder, and each quotient element a1(k) is
    ''' estimated from the remainder around position k.
    ''' </summary>
    Private Function DivD_RF(ByRef a As XGFloat, ByVal b As Double) As XGFloat
        Dim a0 As XGFloat
        Dim a1(a.n + 4) As Double, k, kn As Integer
        Dim d, e1, e2 As Double
        Dim b1(a.n + 4) As Double

        DivD_RF = New XGFloat(a.n)

        DivD_RF.ReSet(a.n, a.s, 0, 0.0#)
        If b < 0 Then
            '符号操作をして，引数bを絶対値とする
            DivD_RF.s = -a.s
            b = -b
        End If
        ' The left-justified copy gives each estimate a full 10-digit leading element, and a
        ' itself is not changed.
        a0 = ArrangeA_RF(a)
        '結果の符号と0であるかの判定
        If a0.s = 0 And a0.x >= 0 Then Exit Function
        ' a1(0) carries weight 1e10 relative to a0.m(0), hence +10; if a1(0) ends up zero the
        ' result starts at a1(1) and 10 is taken off again below.
        d = a0.e + 10

        '演算中の各要素は指数部やその他の要素に関係なく値=小数なので
        '商は整数部に余りの小数部を添え字を上げて除する
        'まず，右シフトをした多倍長数を作る（桁合わせのため）
        For k = 0 To a.n + 4
            a1(k) = 0
        Next k
        b1(0) = 0
        For k = 1 To a.n + 4
            b1(k) = a0.m(k - 1)
        Next k
        If b = 0.0# Then
            DivD_RF.x = -1
            MsgBox("多倍長数のゼロでの除算エラー")
            Exit Function

        End If
        For k = 1 To a.n + 4
            e1 = 0.0#
            e1 = e1 + b1(k)
            ' The estimate combines the remainder from the element above (scaled by 1e10), the
            ' current element, and a fraction of the next one.
            If b1(k - 1) > 0 Then e1 = e1 + b1(k - 1) * c10e10
            If k <> a.n + 4 Then e1 = e1 + b1(k + 1) / c10e10
            '整数部は単純な整数除算
            a1(k) = Fix(e1 / b)
            ' Lowering the estimate by one keeps the remainder from going negative; a shortfall
            ' shows up in the next quotient element, and Arrange_RF carries any excess at the end.
            If a1(k) > 0 Then a1(k) = a1(k) - 1
            If a1(k) <> 0 Then
                '余り（整数）の計算
                Multipl_RFSub(a1(k), b, e1, e2)
                ' Subtracts a1(k)·b, split by Multipl_RFSub into a high part at k−1 and a low part
                ' at k.
                b1(k - 1) = b1(k - 1) - e1
                '負になったら繰り下げる
                If b1(k - 1) < 0 Then
                    e1 = 1 - Int(b1(k - 1) + 0.1) / c10e10
                    b1(k - 1) = b1(k - 1) + e1 * c10e10
                    b1(k) = b1(k) - e1
                End If
                If k = a.n + 4 Then Exit For

                b1(k) = b1(k) - e2
                If b1(k) < 0 Then
                    b1(k) = b1(k) + c10e10
                    b1(k - 1) = b1(k - 1) - 1
                End If
            End If
        Next k
        ' If the leading quotient element is zero the copy starts one element later, which is what
        ' the e correction below accounts for; otherwise the element beyond m(n+3) is rounded in.
        kn = IIf(a1(0) = 0, 1, 0)
        For k = 0 To a.n + 3
            DivD_RF.m(k) = a1(k + kn)
        Next k
        If kn = 0 Then
            DivD_RF.m(a.n + 3) = DivD_RF.m(a.n + 3) + Math.Round(a1(a.n + 4) / c10e10)
        Else
            d = d - 10
        End If
        DivD_RF.e = d
        Arrange_RF(DivD_RF)
        ' Only the error mark of the left-justified copy of a is carried over.
        DivD_RF.x = a0.x
    End Function

    ''' <summary>
    ''' Divides two multi-element numbers by long division in base 1e10, to a result as long as the
    ''' longer operand. Both are left-justified by ArrangeA_RF, so each quotient element is
    ''' estimated in Double from four remainder elements over three divisor elements. The estimate
    ''' is lowered by one, so the remainder never goes negative; an element left too small shows
    ''' up in the next one, which may then pass 1e10 and is carried at the end.
    ''' </summary>
    Private Function Div_RF(ByRef a As XGFloat, ByRef b As XGFloat) As XGFloat
        '多倍長の除算
        Dim kn As Integer = Maxn_RF(a, b)
        Dim a0, b0 As XGFloat
        Dim q(kn + 5) As Double, r(2 * kn + 11) As Double
        Dim bd, c, d As Double, i, j, k, ks As Integer

        Div_RF = New XGFloat(kn)

        ' Both operands are normalized in place; a zero divisor is reported here before any work
        ' is done.
        Arrange_RF(a)
        Arrange_RF(b)
        If b.s = 0 Then
            ' A divisor that is already an error value has had its own message.
            If b.x >= 0 Then MsgBox("多倍長数のゼロでの除算エラー")
            Div_RF.x = -1
        ElseIf a.s <> 0 Then
            a0 = ArrangeA_RF(a)
            b0 = ArrangeA_RF(b)
            ' r(k + 2) holds the remainder element of weight 1e10^-k; the two above it take
            ' what an estimate leaves over.
            For k = 0 To a.n + 3
                r(k + 2) = a0.m(k)
            Next k
            ' The divisor as a three-element Double, so every estimate of a quotient element uses
            ' about 30 digits of it.
            bd = b0.m(0) + b0.m(1) / c10e10 + b0.m(2) / c10e10 / c10e10
            For k = 0 To kn + 5
                q(k) = Fix((r(k) * c10e10 * c10e10 + r(k + 1) * c10e10 + r(k + 2) + r(k + 3) / c10e10) / bd)
                If q(k) > 0 Then q(k) = q(k) - 1
                If q(k) <> 0 Then
                    ' r -= q(k)·b, aligned so that b.m(j) meets r(k + j + 2).
                    For j = 0 To b.n + 3
                        Multipl_RFSub(q(k), b0.m(j), c, d)
                        r(k + j + 1) = r(k + j + 1) - c
                        r(k + j + 2) = r(k + j + 2) - d
                    Next j
                    '繰り下げ
                    For i = k + b.n + 5 To 1 Step -1
                        c = Int(r(i) / c10e10)
                        r(i) = r(i) - c * c10e10
                        r(i - 1) = r(i - 1) + c
                    Next i
                End If
            Next k
            '桁上げ
            For k = kn + 5 To 1 Step -1
                c = Int(q(k) / c10e10)
                q(k) = q(k) - c * c10e10
                q(k - 1) = q(k - 1) + c
            Next k
            ' A quotient below 1 leaves q(0) zero; the result then starts at q(1) and e is
            ' lowered by 10. The element after m(n+3) is rounded into it.
            ks = IIf(q(0) = 0, 1, 0)
            For k = 0 To kn + 3
                Div_RF.m(k) = q(k + ks)
            Next k
            Div_RF.m(kn + 3) = Div_RF.m(kn + 3) + Math.Round(q(kn + 4 + ks) / c10e10)
            Div_RF.s = a.s * b.s
            ' Both copies have exactly 10 digits in m(0), and q(k) has weight 1e10^−k relative to
            ' their ratio, so e is the plain difference of the copies' exponents.
            Div_RF.e = a0.e - b0.e - 10 * ks
            Arrange_RF(Div_RF)
        End If
        Div_RF.x = Div_RF.x + a.x + b.x
    End Function

    ''' <summary>
    ''' Square root: a Double estimate from the two leading elements, then Newton steps xq + (x −
    ''' xq²)/(2xq). A negative input is an error, and zero returns the newly constructed result.
    ''' </summary>
    Private Function Sqr_RF(ByRef x As XGFloat) As XGFloat
        '一応，実験的に
        Dim d0 As New XGFloat(x.n)
        Dim e As Integer, xq As New XGFloat(x.n)
        Dim r1 As Double

        Sqr_RF = New XGFloat(x.n)

        ' An input that already carries an error mark returns a value marked −1 without a message.
        If x.x < 0 Then
            xq.x = -1
            GoTo a
        End If

        If x.s = 0 Then Exit Function
        If x.s = -1 Then
            MsgBox("負の値の平方根は求めません", vbOKOnly, "多倍長計算平方根")
            xq.x = -1
            GoTo a
        End If
        Arrange_RF(x)
        ' After Arrange_RF, x.e is a multiple of 10 and so even; e is exactly half of it and
        ' 10^(x.e−2e) is 1. Example: 4e10 arranges to m(0)=4, e=10, which gives an estimate of 2
        ' with e=5, i.e. 2e5.
        e = Int(x.e / 2)

        'まず，倍精度で計算
        r1 = (x.m(0)) * (10 ^ (x.e - 2 * e))
        r1 = Math.Sqrt(r1)
        If r1 = 0 Then Exit Function

        '最初の平方根を求める
        xq.s = 1
        xq.e = Int(Math.Log10(r1) + 0.00000000001) - 9
        xq.m(1) = Math.Sqrt((x.m(0) + (x.m(1) / c10e10)) * 10 ^ (x.e - 2 * e))
        xq.m(0) = Fix(xq.m(1))
        xq.m(1) = Fix((xq.m(1) - xq.m(0)) * c10e10)
        'もし，xq.m(0) = 0なら，1要素スライドダウンする（気休め）
        If xq.m(0) = 0 Then
            xq.m(0) = xq.m(1)
            xq.m(1) = 0
            e = e - 10
        End If

        If xq.m(0) = 0 Then GoTo a

        'ニュートン法により，高精度計算
        xq.s = 1
        ' e need not be a multiple of 10 here; the first Multipl_RF and Add_RF normalize xq.
        xq.e = e
        Do
            ' d0 = (x - xq * xq) / 2 / xq
            d0 = Subtract_RF(x, Multipl_RF(xq, xq))
            d0 = Div_RF(d0, Add_RF(xq, xq))
            xq = Add_RF(xq, d0)
            ' Stops once the correction lies more than 10·(n+1.9) digits below the root; there is
            ' no iteration limit.
            If xq.e - d0.e > (xq.n + 1.9) * 10 Then Exit Do
        Loop
a:
        Return xq
    End Function

    ''' <summary>
    ''' Whole-number power by repeated squaring; a negative exponent takes the reciprocal at the
    ''' end. Exponents above 1e13 in size and non-integers are errors, and a zero base returns the
    ''' newly constructed result before the exponent is checked.
    ''' </summary>
    Private Function Power_RF(ByRef x As XGFloat, ByVal ne As Double) As XGFloat
        'べき乗
        Dim nep(43) As Short, i0 As Short, k As Short, k1 As Short, ds As Double, xx As New XGFloat(x.n)
        Dim z As New XGFloat(x.n)

        Power_RF = New XGFloat(x.n)

        If x.x < 0 Then
            z.x = -1
            GoTo a
        End If

        If x.s = 0 Then Exit Function

        Arrange_RF(x)

        i0 = 1
        If ne < 0.0# Then i0 = -1
        ne = Math.Abs(ne)

        If ne > 1.0E+13 Then
            MsgBox("指数が範囲外です（指数は-1.E+13～1.0E+13の範囲内のみを取り扱います）。",
                   0, "多倍長の累乗")
            z.x = -1
        ElseIf ne = 0 Then
            '指数は0なら，結果は常に1だが，単独の多倍長数として0に対しては定義を避ける
            '0^0は特に定義がない。
            z.ReSet(x.n, 1, 0, 1)
        ElseIf ne = 1 Then
            z = x.Clone
        Else
            '一般計算
            z.ReSet(x.n, 1, 0, 1.0#)
            '指数を2のべき乗に分解し，小数部が残ればそれはNGとする
            ds = ne : k = 0
            ' Takes away the largest power of two each pass, so nep lists bit positions from the
            ' highest down. Example 13: nep = 3, 2, 0 and ds ends at 0. The tiny offset keeps
            ' exact powers of two from rounding down.
            Do While ds >= 1
                nep(k) = Fix(Math.Log(ds) / Math.Log(2) + 0.00000000001)
                ds = ds - 2 ^ nep(k)
                k = k + 1
            Loop
            k = k - 1
            ' Any leftover below 1 means ne had a fraction part.
            If ds <> 0 Then
                MsgBox("指定の指数は整数ではありません。", vbOKOnly, "指数が整数の多倍長累乗計算")
                z.x = -1
                GoTo a
            End If
            xx = x.Clone
            k1 = 0
            Do While k >= 0
                ' xx is x^(2^k1) after k1 squarings; when k1 reaches the next bit position,
                ' counted from the lowest, xx is multiplied in. For 13, z becomes x, then x·x⁴,
                ' then x⁵·x⁸.
                If nep(k) = k1 Then
                    z = Multipl_RF(z, xx)
                    If k = 0 Then Exit Do
                    k = k - 1
                End If
                xx = Multipl_RF(xx, xx)
                k1 = k1 + 1
            Loop
        End If
        If i0 = -1 Then
            xx.ReSet(x.n, 1, 0, 1.0#)
            z = Div_RF(xx, z)
        End If
a:
        Return z
    End Function

    ''' <summary>
    ''' nr-th root for whole nr from 2 to 1e13: a Double estimate, then Newton steps z + (x −
    ''' zⁿ)/(n·zⁿ⁻¹) until the correction is about 10·(n+1.9) digits below z. Negative x,
    ''' non-integer or non-positive nr, and nr above 1e13 are errors.
    ''' </summary>
    Private Function Root_RF(ByRef x As XGFloat, ByVal nr As Double) As XGFloat
        '累乗根
        Dim ex1 As New XGFloat(x.n), ex0 As New XGFloat(x.n), x0 As Integer, z As New XGFloat(x.n)

        Root_RF = New XGFloat(x.n)

        If x.x < 0 Then
            z.x = -1
            GoTo a
        End If

        If x.s = 0 Then Exit Function
        If x.s = -1 Then
            MsgBox("負の値の累乗根は求めません", vbOKOnly, "多倍長計算平方根")
            z.x = -1
            GoTo a
        ElseIf nr <= 0 Then
            MsgBox("根数にゼロもしくは負の値は取り扱えません。", vbOKOnly, "多倍長の累乗根")
            z.x = -1
            GoTo a
        ElseIf nr - Fix(nr) <> 0 Then
            MsgBox("根数に整数値以外はは取り扱えません。", vbOKOnly, "多倍長の累乗根")
            z.x = -1
            GoTo a
        ElseIf nr = 1.0# Then
            z = x.Clone
        ElseIf nr <= 1.0E+13 Then
            '一般計算
            Arrange_RF(x)
            '倍精度による近似値計算
            x0 = Int(x.e / nr) : z.m(1) = (x.m(0) + x.m(1) / c10e10) ^ (1 / nr) * (10 ^ (x.e / nr - x0))
            ' z.m(1) holds the Double estimate (m(0) + m(1)/1e10)^(1/nr)·10^(e/nr − x0). Example:
            ' 1e10 with nr=3 gives x0=3 and 1·10^0.333 ≈ 2.154, so z ≈ 2154.4 = (1e10)^(1/3).
            z.m(0) = Fix(z.m(1))
            z.m(1) = Fix((z.m(1) - z.m(0)) * c10e10)
            If z.m(0) = 0 Then z.m(0) = z.m(1) : z.m(1) = 0 : x0 = x0 - 10
            If z.m(0) = 0 Then GoTo a
            z.e = x0 : z.s = 1

            ' Each pass calls Power_RF, Multipl_RF, MultiplD_RF and Div_RF; the loop ends only
            ' through the convergence test.
            Do While True
                ex1 = Power_RF(z, nr - 1.0#)
                ex0 = Multipl_RF(z, ex1)
                ex1 = MultiplD_RF(ex1, nr)
                ex0 = Subtract_RF(x, ex0)
                ex1 = Div_RF(ex0, ex1)
                z = Add_RF(z, ex1)
                If z.e - ex1.e > (z.n + 1.9) * 10 Then Exit Do

            Loop

        Else
            MsgBox("累乗根は(1/1)～(1/1.0E+13)の範囲内のみを取り扱います。", vbOKOnly, "多倍長の累乗根")
            z.x = -1
        End If
a:
        Return z
    End Function

    ''' <summary>
    ''' Computes π at n elements with Borwein's quartic iteration; each pass roughly quadruples the
    ''' correct digits, and π is returned as 1/an. n is raised to at least 5.
    ''' </summary>
    Private Function Pai_RF(ByVal n As Short) As XGFloat
        Const N_MAX As Integer = 1000000
        Dim an As New XGFloat(n), bn As New XGFloat(n), cn As New XGFloat(n)
        Dim dn As New XGFloat(n), en As New XGFloat(n), en0 As New XGFloat(n)
        Dim k As Short

        Pai_RF = New XGFloat(n)

        If n < 5 Then
            n = 5
        ElseIf n > N_MAX Then
            MsgBox("桁数が１０００万桁と大きすぎて、このルーチンでは収斂しません。",
                   0, "ボールウェインの４次の収束公式によるπの多倍長計算")
            en0.x = -1
            GoTo a
        End If

        '-----------------------------------------------------
        'このルーチンは，ボールウェインのアルゴリズムを使用し，
        'πの値を返します（NがN_MAX以下の場合）。
        'N_MAX以上の値にはまだ対応していません。
        'ボールウェインは4次の収束率をもっている。
        '一回の演算により，桁数が４倍になっていく
        'nは浮動小数点数の桁数
        '
        'Appl. Math. Comput., 44(1991), 191-198., 1991.の中で述べられています。
        '----------------------------------------------------------------------
        '
        an.ReSet(n, 1, 0, 2)
        bn = Sqr_RF(an)
        en.ReSet(n, 1, 0, 4)
        cn.ReSet(n, 1, 0, 6)
        'an = 6 - 4√2
        an = Subtract_RF(cn, Multipl_RF(en, bn))
        ' cn is reused as a constant by writing m(0) directly, which relies on it having e of 0
        ' and no other digits: here it becomes 1, and inside the loop 2^(2k+1) before being set
        ' back to 1.
        cn.m(0) = 1 'cn = 1
        'bn = √2 - 1
        bn = Subtract_RF(bn, cn)
        en0 = Power_RF(bn, 4)
        dn = Subtract_RF(cn, en0)
        en = Root_RF(dn, 4)
        dn = Subtract_RF(cn, en)

        ' At most 24 passes; reaching the last one counts as not converging.
        For k = 1 To 24
            en0 = Add_RF(cn, en)
            bn = Div_RF(dn, en0)
            dn = Multipl_RF(bn, bn)
            en0 = Add_RF(bn, dn)
            en0 = Add_RF(cn, en0)
            en = Multipl_RF(bn, en0)

            ' cn = 2^(2K+1)
            cn.m(0) = (2 ^ (2 * k + 1))
            ' en = 2^(2K+1)*en
            en = Multipl_RF(cn, en)
            cn.m(0) = 1
            en0 = Add_RF(cn, bn)
            en0 = Power_RF(en0, 4)
            en0 = Multipl_RF(an, en0)
            an = Subtract_RF(en0, en)
            ' Leaves once the correction term lies about 10·(n+3.5) digits below 1, before the
            ' next bn is formed.
            If en.e < -10 * (n + 3.5) Then Exit For
            ' dn = bn^4
            dn = Multipl_RF(dn, dn)
            en = Subtract_RF(cn, dn)
            en = Root_RF(en, 4)
            ' dn = 1 - (1 - bn^4)^(1/4)
            dn = Subtract_RF(cn, en)
            If k = 24 Then Exit For
        Next k
        If k >= 24 Then
            MsgBox("収斂しませんでした。", vbOKOnly, "ボールウェインの４次の収束公式によるπの計算")
            en0.x = -1
        Else
            ' an converges to 1/π, so one more division gives the result.
            en0 = Div_RF(cn, an)
        End If
a:
        Return en0
    End Function

    ''' <summary>
    ''' Cosine of a radian angle: |x| is reduced modulo π, with the sign flipped for an odd
    ''' multiple, then folded to within about π/4 of 0 or π/2 so that Cos_RFSub or Sin_RFSub can be
    ''' used. Exponents above 10 are rejected.
    ''' </summary>
    Private Function Cos_RF(ByRef xx As XGFloat) As XGFloat
        'コサイン

        'xc = 与えられた角度値のコピー
        'xp = πのコピー

        Dim kret As Double, i2 As Double, i1 As Short, xc As New XGFloat(xx.n), xp As New XGFloat(xx.n)
        Dim xa As New XGFloat(xx.n)

        Cos_RF = New XGFloat(xx.n)

        If xx.x < 0 Then
            Cos_RF.x = -1
            GoTo a
        End If
        'xc（角度値のコピー）の絶対値を求める
        xc = xx.Clone : xc.s = 1
        ' cos is even, so only the magnitude is used.
        Arrange_RF(xc)
        i1 = 1
        'xcが0なら
        If xc.s = 0 Then
            '結果は1
            Cos_RF.ReSet(xc.n, 1, 0, 1)
            GoTo a
            '与えた角度値の絶対値が大き過ぎればエラー
        ElseIf xc.e > 10 Then
            MsgBox("Cosの多倍長計算の指定の角度の絶対値が大き過ぎます。")
            Cos_RF.x = -1
            GoTo a
        End If
        'xaは使い捨て
        '與えられた角度値rが,0≦r<πとなるように正規化
        '
        kret = (xc.m(0) + xc.m(1) / c10e10) * 10 ^ xc.e
        If kret >= 3.141592653 Then
            xp = Pai_RF(xc.n)
            xa = Div_RF(xc, xp)
            'xa = integer{r/π}
            xa = Fix_RF(xa)
            ' i2 is the integer multiple of π read back into a Double; the 0.1 guards against it
            ' reading as just under a whole number.
            i2 = Fix((xa.m(0) + xa.m(1) / c10e10 + 0.1) * (10 ^ xa.e))
            'xa = integer{r/π}*π
            xa = Multipl_RF(xa, xp)

            xc = Subtract_RF(xc, xa)
            ' cos(r − kπ) = (−1)^k·cos r, so an odd k turns the sign around.
            If i2 Mod 2 = 1 Then i1 = -1
            kret = (xc.m(0) + xc.m(1) / c10e10) * 10 ^ xc.e
        End If

        ' Between the bounds 1.5707 and 1.5708 the side of π/2 is not settled, so the sign is
        ' taken from xc − π/2 instead.
        If kret >= 1.5707 Then
            If xp.s = 0 Then xp = Pai_RF(xc.n)
            If kret >= 1.5708 Then
                i1 = -i1
                If kret > 2.356 Then
                    '   xx := (pai() - xc)
                    xc = Subtract_RF(xp, xc)
                    Cos_RF = Cos_RFSub(xc)
                Else
                    '   xx := (xc - pai() / 2)
                    xa = DivD_RF(xp, 2.0#)
                    xc = Subtract_RF(xc, xa)
                    Cos_RF = Sin_RFSub(xc)
                End If

            Else
                '   xx := (xc - pai() / 2)
                xa = DivD_RF(xp, 2.0#)
                xc = Subtract_RF(xc, xa)
                Cos_RF = Sin_RFSub(xc)
                If xc.s > 0 Then i1 = -i1
            End If
        ElseIf kret > 0.79 Then
            If xp.s = 0 Then xp = Pai_RF(xc.n)
            ' xaはここでは，π/2
            ' xx:=pai() / 2 - xc
            xa = DivD_RF(xp, 2.0#)
            xc = Subtract_RF(xa, xc)
            Cos_RF = Sin_RFSub(xc)
        Else
            ' xx := xc
            Cos_RF = Cos_RFSub(xc)
        End If
        ' Arrange_RF marks a zero result with e = −2100000000, which must get sign 0 instead of
        ' ±1.
        Cos_RF.s = IIf(Cos_RF.e = -2100000000, 0, i1)
a:
        Return Cos_RF
    End Function

    ''' <summary>
    ''' Sine of a radian angle, reduced the same way as in Cos_RF: sin(r − kπ) = (−1)^k·sin r, and
    ''' the input's sign is applied last because sine is odd.
    ''' </summary>
    Private Function Sin_RF(ByRef xx As XGFloat) As XGFloat
        'サイン
        Dim i As Double, i1 As Short, i2 As Double, xc As New XGFloat(xx.n)
        Dim xp As New XGFloat(xx.n), xa As New XGFloat(xx.n)

        Sin_RF = New XGFloat(xx.n)

        If xx.x < 0 Then
            Sin_RF.x = -1
            GoTo a
        End If
        xc = xx.Clone : xc.s = 1
        'xc（角度値のコピー）の絶対値を求める
        Arrange_RF(xc)
        i1 = 1
        'xc = 0なら，結果はゼロ
        If xc.s = 0 Then
            GoTo a
            'xcの指数部が10より大きい場合はエラー
        ElseIf xc.e > 10 Then
            MsgBox("Sinの多倍長計算における指定角度の絶対値が大き過ぎます。")
            Sin_RF.x = -1
            GoTo a
        End If
        'xaは使い捨て
        '與えられた角度値rが,0≦r<πとなるように正規化
        '
        i = (xc.m(0) + xc.m(1) / c10e10) * (10 ^ xc.e)
        If i >= 3.141592653 Then
            xp = Pai_RF(xc.n)
            xa = Div_RF(xc, xp)
            'xa = integer{r/π}
            xa = Fix_RF(xa)

            i2 = Fix((xa.m(0) + xa.m(1) / c10e10 + 0.1) * (10 ^ xa.e))
            'xa = integer{r/π}*π
            xa = Multipl_RF(xa, xp)
            xc = Subtract_RF(xc, xa)

            If i2 Mod 2 = 1 Then i1 = -1
            i = (xc.m(0) + xc.m(1) / c10e10) * (10 ^ xc.e)
        End If
        ' Near π, sin r = sin(π − r), which brings the argument back near 0 for the series.
        If i >= 2.356 Then
            If xp.s = 0 Then xp = Pai_RF(xc.n)
            '   xx := (pai() - xc);
            xa = Subtract_RF(xp, xc)
            Sin_RF = Sin_RFSub(xa)
        ElseIf i < 0.79 Then
            ' Small arguments go straight to the sine series.
            Sin_RF = Sin_RFSub(xc)
        Else
            ' In the middle band, sin r = cos(r − π/2), which keeps the series argument small.
            If xp.s = 0 Then xp = Pai_RF(xc.n)
            '    xx:= (xc - pai() / 2)
            xa = DivD_RF(xp, 2.0#)
            xa = Subtract_RF(xc, xa)
            Sin_RF = Cos_RFSub(xa)
        End If
        Sin_RF.s = IIf(Sin_RF.e = -2100000000, 0, i1 * xx.s)
a:
        Return Sin_RF
    End Function

    ''' <summary>
    ''' Sine of an argument already folded to about π/4 or less, by x − x³/3! + x⁵/5! − …, each
    ''' term made from the last by x²/((2k)(2k+1)) with its sign turned. Stops once the term lies
    ''' more than 10·(n + 1.9) digits below the sum, as Exp_RF does. The callers set the sign.
    ''' </summary>
    Private Function Sin_RFSub(ByRef x As XGFloat) As XGFloat
        Dim x2 As New XGFloat(x.n), xt As New XGFloat(x.n), k As Integer

        Arrange_RF(x)
        Sin_RFSub = x.Clone
        If x.s = 0 Then Exit Function
        x2 = Multipl_RF(x, x)
        xt = x.Clone
        For k = 1 To 10000
            ' Each term comes from the last by multiplying by x² and dividing by −(2k)(2k+1);
            ' DivD_RF takes care of the sign.
            xt = DivD_RF(Multipl_RF(xt, x2), -(2 * k) * (2 * k + 1))
            Sin_RFSub = Add_RF(Sin_RFSub, xt)
            If Sin_RFSub.e - xt.e > 10 * (Sin_RFSub.n + 1.9) Then Exit For
        Next k
    End Function

    ''' <summary>
    ''' Cosine of an argument already folded to about π/4 or less, by 1 − x²/2! + x⁴/4! − …, in
    ''' the same way as Sin_RFSub. Zero gives 1.
    ''' </summary>
    Private Function Cos_RFSub(ByRef x As XGFloat) As XGFloat
        Dim x2 As New XGFloat(x.n), xt As New XGFloat(x.n), k As Integer

        Cos_RFSub = New XGFloat(x.n)
        Cos_RFSub.ReSet(x.n, 1, 0, 1)
        Arrange_RF(x)
        If x.s = 0 Then Exit Function
        x2 = Multipl_RF(x, x)
        xt = Cos_RFSub.Clone
        For k = 1 To 10000
            ' Same scheme with the divisor −(2k−1)(2k), starting from the term 1.
            xt = DivD_RF(Multipl_RF(xt, x2), -(2 * k - 1) * (2 * k))
            Cos_RFSub = Add_RF(Cos_RFSub, xt)
            If Cos_RFSub.e - xt.e > 10 * (Cos_RFSub.n + 1.9) Then Exit For
        Next k
    End Function

    ''' <summary>
    ''' Tangent: the angle is reduced modulo π (tan has period π) and the result worked out from the
    ''' cosine by Tan_RFSub. A zero angle returns the newly constructed result.
    ''' </summary>
    Private Function Tan_RF(ByRef xx As XGFloat) As XGFloat
        '   'タンジェント
        Dim i As Double, xc As New XGFloat(xx.n)
        Dim xa As New XGFloat(xx.n), xp As New XGFloat(xx.n), z As New XGFloat(xx.n)

        Tan_RF = New XGFloat(xx.n)

        If xx.x < 0 Then
            z.x = -1
            GoTo a
        End If

        xc = xx.Clone
        xc.s = 1
        Arrange_RF(xc)
        If xc.s = 0 Then Exit Function
        If xc.e > 10 Then
            MsgBox("Tanの多倍長計算における指定角度の絶対値が大き過ぎます。")
            z.x = -1
            GoTo a
        End If
        i = (xc.m(0) + xc.m(1) / c10e10) * (10 ^ xc.e)
        If i >= 3.141592653 Then
            xp = Pai_RF(xc.n)
            xa = Div_RF(xc, xp)
            xa = Fix_RF(xa)
            xa = Multipl_RF(xa, xp)
            xc = Subtract_RF(xc, xa)
            Arrange_RF(xc)
        End If
        ' After reduction into [0, π) sin is non-negative, so √(1 − cos²)/cos takes its sign from
        ' cos. tan is odd, so the input's sign is applied last.
        z = Cos_RF(xc)
        z = Tan_RFSub(z)
        z.s = z.s * xx.s
a:
        Return z
    End Function
    ''' <summary>
    ''' Gives √(1−c²)/c from a cosine c. A zero cosine yields a result marked −1 without a message.
    ''' </summary>
    Private Function Tan_RFSub(ByRef x As XGFloat) As XGFloat
        Dim xx As New XGFloat(x.n), xb As New XGFloat(x.n)

        Tan_RFSub = New XGFloat(x.n)

        xx.ReSet(x.n, 1, 0, 1)
        If x.s = 0 Then
            xb.x = -1
            Return xb
        End If
        xb = Multipl_RF(x, x)
        xb = Subtract_RF(xx, xb)
        xb = Sqr_RF(xb)
        Tan_RFSub = Div_RF(xb, x)
    End Function

    ''' <summary>
    ''' Arctangent by Newton iteration on tan: y + (x − tan y)/(1 + tan² y), run on |x| with the
    ''' sign put back at the end. The start is x itself when tiny, a shortened π/2 when huge, and
    ''' otherwise a Double Math.Atan estimate.
    ''' </summary>
    Private Function Atn_RF(ByRef xx As XGFloat) As XGFloat
        'アークタンジェント

        Dim i As Integer, dl As Double, k As Integer, xa As New XGFloat(xx.n)
        Dim dn As New XGFloat(xx.n), xg As New XGFloat(xx.n)
        Dim xb As New XGFloat(xx.n), xc As New XGFloat(xx.n)
        Dim xf As New XGFloat(xx.n), xh As New XGFloat(xx.n)

        Atn_RF = New XGFloat(xx.n)

        If xx.x < 0 Then
            Atn_RF.x = -1
            GoTo a
        End If

        xc = xx.Clone
        'xc=0なら，0が答え，一応ここでArrangeしておく
        Arrange_RF(xc)
        If xc.s = 0 Then GoTo a

        xc.s = 1 'xcの符号を記録しておいて，正の値で処理
        ' xg is the constant 1 in the denominator 1 + tan² y.
        xg.ReSet(xc.n, 1, 0, 1)

        'xcの指数部が十分小さい場合，xcは0とみなしてよい
        'この場合，atn(xc) = xc
        If xc.e < -10 * (xc.n + 3) Then
            ' Below the working precision atan x and x agree to every kept digit.
            Atn_RF = xc.Clone
            Atn_RF.s = xx.s
            Exit Function
        ElseIf xc.e > 5 * (xc.n + 3) Then
            'xcが十分大きい場合は，atn(xc)≒π/2 から出発する
            xb = Pai_RF(xc.n)
            Atn_RF = DivD_RF(xb, 2)
            ' π/2 − atan x is close to 1/x, so keeping only about as many digits of π/2 as x has
            ' before the point puts the start just below π/2, where tan is finite. A negative i
            ' means all digits are already good.
            i = 10 * (xc.n + 3) - xc.e
            'π/2≒atan(xc)はこの精度でいい
            If i < 0 Then
                Atn_RF.s = xx.s
                GoTo a
            Else
                Atn_RF = ArrangeC_RF(Atn_RF, i)
            End If
        Else
            '近似値を作る。
            dl = Math.Abs(xc.m(0) + xc.m(1) / c10e10)
            ' The Double estimate is written into two elements with e of 0, and moved down one
            ' element if its integer part is 0.
            Atn_RF.e = 0
            Atn_RF.m(1) = Math.Atan(dl * 10 ^ xc.e)
            Atn_RF.m(0) = Fix(Atn_RF.m(1))
            Atn_RF.m(1) = Fix((Atn_RF.m(1) - Atn_RF.m(0)) * c10e10)
            If Atn_RF.m(0) = 0 Then
                Atn_RF.m(0) = Atn_RF.m(1)
                Atn_RF.m(1) = 0
                Atn_RF.e = Atn_RF.e - 10
            End If
            Atn_RF.s = 1
            ' One Newton step is taken on the estimate before checking whether it passed π/2.
            xa = Tan_RF(Atn_RF)
            xb = Multipl_RF(xa, xa)
            xa = Subtract_RF(xc, xa)
            xb = Add_RF(xg, xb)

            xb = Div_RF(xa, xb)
            xb = Add_RF(Atn_RF, xb)
            ' A step that lands above π/2 in Double terms would put tan on the wrong branch, so
            ' the start is rebuilt below π/2.
            If (xb.m(0) + xb.m(1) / c10e10) * 10 ^ xb.e > 1.570796326 Then
                dn = Pai_RF(xc.n)
                xh = DivD_RF(dn, 2)
                i = Fix(Math.Log10(Math.Abs(xc.m(0))) + xc.e + 0.00000000001)
                ' i is the number of low decimal digits of π/2 to drop so that about log10(x)
                ' digits remain.
                i = (xb.n + 3) * 10 - i
                If i > 0 Then
                    xb = ArrangeC_RF(xh, i)
                    xa = Tan_RF(xb)
                    xf = Subtract_RF(xc, xa)
                    ' If tan at that start is still below x, one digit fewer is dropped, moving
                    ' the start closer to π/2.
                    If xf.s > 0 Then _
                        xb = ArrangeC_RF(xh, i - 1)
                Else
                    Atn_RF = xh
                    Atn_RF.s = xx.s
                    Exit Function
                End If
            End If
            Atn_RF = xb.Clone
        End If
        ' At most 101 Newton passes, each calling Tan_RF, which in turn goes through Cos_RF,
        ' Tan_RFSub and Sqr_RF.
        For k = 0 To 100
            xa = Tan_RF(Atn_RF)
            xb = Multipl_RF(xa, xa)
            dn = Subtract_RF(xc, xa)
            xa = Add_RF(xg, xb)
            xf = Div_RF(dn, xa)
            Atn_RF = Add_RF(Atn_RF, xf)
            If (Atn_RF.e - xf.e > 10 * (xc.n + 1.9)) Then Exit For
        Next k
        If k > 100 Then
            MsgBox("十分に収斂しませんでした。", vbOKOnly, "Tan-1の多倍長計算")
            Atn_RF.x = -1
        End If
        ' atan is odd, so the input's sign is put back on the result.
        Atn_RF.s = xx.s
a:
        Return Atn_RF
    End Function

    ''' <summary>
    ''' asin x = atan(x/√(1−x²)). |x| = 1 gives ±π/2 directly, |x| &gt; 1 is an error, and zero
    ''' returns the newly constructed result.
    ''' </summary>
    Private Function Asn_RF(ByRef x As XGFloat) As XGFloat
        '逆サイン
        Dim xx As New XGFloat(x.n), xy As New XGFloat(x.n)

        Asn_RF = New XGFloat(x.n)

        If x.x < 0 Then
            Asn_RF.x = -1
            GoTo a
        End If

        xx.ReSet(x.n, 1, 0, 1)
        If x.s = 0 Then
            GoTo a
        End If
        xy = Multipl_RF(x, x)
        xy = Subtract_RF(xx, xy)
        If xy.s = 0 Then
            xy = Pai_RF(x.n)
            Asn_RF = DivD_RF(xy, 2)
            Asn_RF.s = x.s
        ElseIf xy.s = -1 Then
            MsgBox("絶対値が１よりも大きな数字の逆正弦は求められません。", vbOKOnly, "Sin-1の多倍長計算")
            Asn_RF.x = -1
        Else
            xy = Sqr_RF(xy)
            xy = Div_RF(x, xy)
            Asn_RF = Atn_RF(xy)
        End If
a:
        Return Asn_RF
    End Function

    ''' <summary>
    ''' acos x = atan(√(1−x²)/x), with π added for negative x because atan then returns a negative
    ''' angle. x = 1 returns the newly constructed result, x = −1 gives π, and x = 0 gives π/2.
    ''' </summary>
    Private Function Acs_RF(ByRef x As XGFloat) As XGFloat
        Dim xx As New XGFloat(x.n), xy As New XGFloat(x.n)

        Acs_RF = New XGFloat(x.n)

        If x.x < 0 Then
            Acs_RF.x = -1
            GoTo a
        End If

        xx.ReSet(x.n, 1, 0, 1)
        xy = Multipl_RF(x, x)
        xy = Subtract_RF(xx, xy)
        If xy.s = 0 Then
            If x.s = -1 Then Acs_RF = Pai_RF(x.n)
        ElseIf xy.s = -1 Then
            MsgBox("絶対値が１よりも大きな数字の逆余弦は求められません。",
                   0, "Cos-1の多倍長計算")
            Acs_RF.x = -1
        Else
            ' x = 0 would make the atan argument a division by zero, so π/2 is returned directly.
            If x.s = 0 Then
                ' pai()/2
                xy = Pai_RF(x.n)
                Return DivD_RF(xy, 2)
            Else
                'Atn_RF(sqrt(1－x*x)/x)
                xy = Sqr_RF(xy)
                xy = Div_RF(xy, x)
                Acs_RF = Atn_RF(xy)
                If x.s = -1 Then
                    xy = Pai_RF(x.n)
                    Acs_RF = Add_RF(xy, Acs_RF)
                End If
            End If
        End If
a:
        Return Acs_RF
    End Function

    '   x⇒e^x をここで計算する
    Private Function Exp_RF(ByRef x As XGFloat) As XGFloat
        ' e^x: Euler's number is summed as 2 + 1/2! + 1/3! + … until a term lies 10·(n+1.9) digits
        ' below the sum, then raised to x by PowerX_RF. The constant is recomputed on each call.
        Dim one As New XGFloat(x.n)
        Dim K As Integer, xx As New XGFloat(x.n)
        Exp_RF = New XGFloat(x.n)
        If x.x < 0 Then
            xx.x = -1
            GoTo a
        End If
        Arrange_RF(x)
        ' Rejects magnitudes from about 101·10^10 up: an exponent above 10, or e=10 with m(0) over
        ' 100.
        If x.e > 10 Or (x.e = 10 And x.m(0) > 100) Then
            MsgBox("自然対数の底eのべき乗が大き過ぎて取り扱えません。",
                   0, "自然対数の底eのべき乗の多倍長計算")
            xx.x = -1
            GoTo a
        End If
        If x.s = 0 Then
            '   e^0 = 1
            xx.ReSet(x.n, 1, 0, 1)
            Return xx
        End If
        xx.ReSet(x.n, 1, 0, 2)
        one.ReSet(x.n, 1, 0, 1)
        ' Each term is the last one divided by K, so the term after K passes is 1/K!.
        For K = 2 To 10001
            one = DivD_RF(one, K)
            xx = Add_RF(xx, one)
            If (xx.e - one.e > 10 * (xx.n + 1.9)) Then Exit For
        Next
        If K > 10000 Then
            MsgBox("十分に収斂しませんでした。",
                   0, "自然対数の底eのの多倍長計算")
            xx.x = -1
        End If
        one.ReSet(x.n, 1, 0, 1)
        ' For x = 1 the series sum is itself the answer and PowerX_RF is skipped.
        If (Subtract_RF(x, one).s <> 0) Then
            xx = PowerX_RF(xx, x)
        End If
a:
        Return xx
    End Function

    '   x⇒ Log（x）をここで計算する
    Private Function Loge_RF(ByRef x As XGFloat) As XGFloat
        ' Natural log: for y ≥ 1 (x, or 1/x when x < 1, with the result negated), take a whole
        ' number xh near ln y and set z = e^xh/y − 1; then ln y = xh − ln(1+z), with ln(1+z) = z −
        ' z²/2 + z³/3 − … summed term by term.
        Dim a10 As New XGFloat(x.n), xx As New XGFloat(x.n)
        Dim yy As New XGFloat(x.n), zz As New XGFloat(x.n)

        Dim xh As Integer, sig As Integer
        Dim zn As New XGFloat(x.n)
        a10.ReSet(x.n, 1, 0, 1.0#)

        If x.x < 0 Then
            zn.x = -1
            GoTo a
        End If

        Arrange_RF(x)
        ' Zero, negative values and an x that already carries an error mark are all rejected here,
        ' the last one without a message.
        If x.s <= 0 Then
            MsgBox("対数計算は正の値を取り扱います。",
                   0, "多倍長の対数計算")
            zn.x = -1
            GoTo a
        Else
            ' x > 0 の場合
            sig = 1
            yy = x.Clone
            zz = Subtract_RF(yy, a10)
            ' x = 1 なら 0 を返す
            If zz.s = 0 Then
                GoTo a
            ElseIf (zz.s < 0) Then
                sig = -1
                ' log(y)= -log(1/y)
                yy = Div_RF(a10, yy)

            End If
            ' The inputs allowed here bound the exponent of y at 930000000.
            If yy.e > 930000000 Then
                MsgBox("計算結果がオーバーフローしました（求める対数が範囲を超えています）。",
                    0, "自然対数の多倍長計算")
                zn.x = -1
                GoTo a

            End If
            ' xh is a rounded Double estimate of ln y, so z stays small and the series converges
            ' fast.
            xh = CInt(Math.Round(Math.Log(yy.m(0) + yy.m(1) / c10e10) + yy.e * Math.Log(10) - 0.14384))
            If xh >= 0 Then
                zn.ReSet(x.n, 1, 0, xh)
            Else
                zn.ReSet(x.n, -1, 0, -xh)
            End If
            zz = Exp_RF(zn)
            'zz = e^zn/yy - 1 （誤差）
            xx = Div_RF(zz, yy)
            zz = Subtract_RF(xx, a10)
            yy = zz.Clone
            ' zn starts as xh − z, the first two terms of xh − ln(1+z).
            zn = Subtract_RF(zn, yy)
            Dim k0 As Integer
            k0 = 1
            Do
                k0 = k0 + 1
                a10.ReSet(x.n, (-1) ^ (k0 - 1), 0, k0)
                yy = Multipl_RF(yy, zz)
                xx = DivD_RF(yy, k0)
                ' Term k is z^k/k; even k turns the sign so that subtracting it adds z^k/k for
                ' even k and takes it away for odd k. Example: after k=2, zn = xh − z + z²/2.
                xx.s *= IIf(k0 Mod 2 = 0, -1, 1)
                zn = Subtract_RF(zn, xx)
                If zn.e - xx.e > 10 * (zn.n + 1.9) Then Exit Do
            Loop While k0 <= 100000000
            If k0 > 100000000 Then
                MsgBox("十分に収斂しませんでした。",
                       0, "自然対数の多倍長計算")
                zn.x = -1
            End If

            ' Restores the sign chosen from whether x was below 1.
            zn.s = sig
        End If
a:
        Return zn
    End Function

    '   x⇒ log10(x)（常用対数）（底が１０の対数関数）
    Private Function Log10_RF(ByRef x As XGFloat) As XGFloat
        ' log10 x = ln x / ln 10; ln 10 is recomputed on each call.
        Dim x0 As New XGFloat(x.n), y As New XGFloat(x.n)

        Log10_RF = New XGFloat(x.n)

        x0.ReSet(x.n, 1, 0, 10)
        y = Loge_RF(x)
        y = Div_RF(y, Loge_RF(x0))
        Log10_RF = y
    End Function

    '   x⇒ sinh(x)（双曲線正弦）
    Private Function Sinh_RF(ByRef x As XGFloat) As XGFloat
        ' sinh x = (e^x − e^−x)/2. The negated copy leaves the caller's x unchanged.
        Dim x1 As New XGFloat(x.n), x2 As New XGFloat(x.n)
        Dim y As New XGFloat(x.n)

        Sinh_RF = New XGFloat(x.n)

        x1 = Exp_RF(x)
        x2 = x.Clone : x2.s = -x2.s
        x2 = Exp_RF(x2)
        y = Subtract_RF(x1, x2)
        Sinh_RF = DivD_RF(y, 2)
    End Function

    '   x⇒cosh(x)（双曲線余弦）
    Private Function Cosh_RF(ByRef x As XGFloat) As XGFloat
        ' cosh x = (e^x + e^−x)/2, with the negated value made from a clone.
        Dim x1 As New XGFloat(x.n), x2 As New XGFloat(x.n)
        Dim y As New XGFloat(x.n)

        Cosh_RF = New XGFloat(x.n)
        x1 = Exp_RF(x) : x2 = x.Clone : x2.s = -x2.s : x2 = Exp_RF(x2)
        y = Add_RF(x1, x2)
        Cosh_RF = DivD_RF(y, 2)

    End Function

    '   x⇒tanh(x)（双曲線正接）
    Private Function Tanh_RF(ByRef x As XGFloat) As XGFloat
        ' tanh x = (e^x − e^−x)/(e^x + e^−x), from the same two exponentials.
        Dim x1 As New XGFloat(x.n), x2 As New XGFloat(x.n)
        Dim y As New XGFloat(x.n), z As New XGFloat(x.n)

        Tanh_RF = New XGFloat(x.n)

        x1 = Exp_RF(x) : x2 = x.Clone : x2.s = -x2.s : x2 = Exp_RF(x2)
        y = Subtract_RF(x1, x2) : z = Add_RF(x1, x2) : Tanh_RF = Div_RF(y, z)

    End Function

    '   x⇒sinh-1（x)（逆双曲線正弦）
    Private Function Asinh_RF(ByRef x As XGFloat) As XGFloat
        ' asinh x = ln(x + √(x²+1)); zero returns the newly constructed result.
        Dim xx As New XGFloat(x.n)

        Asinh_RF = New XGFloat(x.n)

        If x.x < 0 Then
            Asinh_RF.x = -1
            GoTo a
        End If

        xx.ReSet(x.n, 1, 0, 1.0#)
        If x.s = 0 Then GoTo a
        Asinh_RF = Loge_RF(Add_RF(x, Sqr_RF(Add_RF(Multipl_RF(x, x), xx))))

a:
        Return Asinh_RF
    End Function

    '   x⇒cosh-1（x)（逆双曲線余弦）
    Private Function Acosh_RF(ByRef x As XGFloat) As XGFloat
        ' acosh x = ln(x + √(x²−1)), allowed only for x ≥ 1; x = 1 gives √0 and so ln 1.
        Dim xx As New XGFloat(x.n)

        Acosh_RF = New XGFloat(x.n)

        If x.x < 0 Then
            Acosh_RF.x = -1
            GoTo a
        End If

        xx.ReSet(x.n, 1, 0, 1)
        xx = Subtract_RF(Multipl_RF(x, x), xx)
        If xx.s = -1 Or x.s = -1 Then
            MsgBox("この範囲には Acosh の解はありません。", vbOKOnly, "Cosh-1の多倍長計算")
            Acosh_RF.x = -1
        Else
            Acosh_RF = Loge_RF(Add_RF(x, Sqr_RF(xx)))
        End If

a:
        Return Acosh_RF
    End Function

    '   x⇒tanh-1（x）（逆双曲線正接）
    Private Function Atanh_RF(ByRef x As XGFloat) As XGFloat
        ' Needs |x| < 1: for x ≤ −1 the sum 1+x, and for x ≥ 1 the difference 1−x, is not
        ' positive, so the log argument would not be positive.
        Dim xx As New XGFloat(x.n), xy As New XGFloat(x.n)

        Atanh_RF = New XGFloat(x.n)
        If x.x < 0 Then
            Atanh_RF.x = -1
            GoTo a
        End If

        'atanh_RF = 1/2 ln((1 + y) / (1 - y) ） (|y| < 1)
        xy.ReSet(x.n, 1, 0, 1)
        xx = Add_RF(xy, x) : xy = Subtract_RF(xy, x)

        If xx.s <= 0 Or xy.s <= 0 Then
            MsgBox("この範囲には Atanh の解はありません。", vbOKOnly, "Tanh-1の多倍長計算")
            Atanh_RF.x = -1
            GoTo a
        End If

        Atanh_RF = DivD_RF(Loge_RF(Div_RF(xx, xy)), 2)

a:
        Return Atanh_RF
    End Function

    '   0から 1,000,000までの階乗をここで計算する
    Private Function Factorial_RF(ByVal xd2 As Double, ByVal n As Short) As XGFloat
        ' Factorial by multiplying 1 by k = 1, 2, … n through MultiplD_RF. Inputs outside
        ' 0…1,000,000 are errors, and 0 returns 1 because the loop does not run.
        Factorial_RF = New XGFloat(n)
        Dim k As Integer, xd1 As Double

        Factorial_RF.ReSet(n, 1, 0, 1.0#)
        If xd2 < 0.0# Or xd2 > 1000000.0# Then
            MsgBox("多倍長の階乗は1,000,000以下の正の値を取り扱います。",
                   0, "多倍長の階乗計算")
            Factorial_RF.x = -1
        Else

            ' A fractional input is rounded and the user is told which factorial is computed.
            xd1 = Math.Round(xd2)
            If xd1 <> xd2 Then
                MsgBox("階乗計算は小数部を丸めた( " & xd1 & "! ）を計算します。")
            End If
            For k = 1 To xd1
                Factorial_RF = MultiplD_RF(Factorial_RF, k)
            Next

        End If
    End Function

    'yy = 小数点以下を排除した値（例:−1.5⇒−1)
    Private Function Fix_RF(ByRef a As XGFloat) As XGFloat
        ' Truncates toward zero: ie is the index of the element holding the units digits (e/10
        ' after alignment), and every element after it is cleared. Example: −1.5 is m(0)=1,
        ' m(1)=5e9, e=0, so ie=0 and the result is −1. a itself is normalized in place.
        Dim k0 As Short, ie As Integer

        Fix_RF = New XGFloat(a.n)
        If a.s = 0 Then Exit Function
        'まず，アライン
        '
        Arrange_RF(a) : Fix_RF = a.Clone : ie = Int((Fix_RF.e + 0.1) / 10)
        If ie < Fix_RF.n + 3 Then
            ' A magnitude below 1 has no units element, so the result is zero, using the same
            ' exponent marker as Arrange_RF.
            If ie < 0 Then ie = -1 : Fix_RF.e = -2100000000 : Fix_RF.s = 0
            For k0 = ie + 1 To Fix_RF.n + 3
                Fix_RF.m(k0) = 0
            Next
        End If

    End Function

    'yy = 小数点以下を四捨五入した値（-1.5⇒-2）
    Private Function Round_RF(ByRef a As XGFloat) As XGFloat
        ' Rounds half away from zero by adding 5e9 (half a unit) to the first fraction element and
        ' then truncating. Example: −1.5 makes m(1) reach 1e10, the carry gives 2, and the result
        ' is −2.
        Dim ie As Integer

        Round_RF = New XGFloat(a.n)

        If a.s = 0 Then Exit Function
        'まず，アライン
        Arrange_RF(a) : Round_RF = a.Clone : ie = Int((Round_RF.e + 0.1) / 10)
        If ie < Round_RF.n + 3 Then
            ' ie = −1 covers magnitudes in [1e−10, 1), whose first fraction element is m(0);
            ' anything smaller truncates straight to zero.
            If ie >= -1 Then
                Round_RF.m(ie + 1) = Round_RF.m(ie + 1) + 5 * (10 ^ 9)
            End If
            Round_RF = Fix_RF(Round_RF)
        End If
    End Function
    ''' <summary>
    ''' a − b·trunc(a/b), returned with a's sign. A zero a returns the newly constructed result, and
    ''' a zero b is an error.
    ''' </summary>
    Private Function Mod_RF(ByRef a As XGFloat, ByRef b As XGFloat) As XGFloat
        Dim c As New XGFloat(a.n)
        Mod_RF = New XGFloat(a.n)
        If a.s = 0 Then Exit Function
        If b.s = 0 Then
            MsgBox("除算値がゼロです。", vbOKOnly, "多倍長商の余り計算")
            Mod_RF.x = -1
            Exit Function
        End If
        ' Fix_RF truncates the quotient toward zero, so the remainder keeps the dividend's sign,
        ' as VB's Mod does.
        c = Fix_RF(Div_RF(a, b))
        c = Multipl_RF(b, c)
        Mod_RF = Subtract_RF(a, c)
        ' Giving the remainder b's sign makes the subtraction show whether it equals b exactly,
        ' from a quotient truncated one too low; that case becomes zero.
        If Mod_RF.s <> 0 Then
            Mod_RF.s = b.s
            c = Subtract_RF(Mod_RF, b)
            If c.s = 0 Then
                Mod_RF.ReSet(a.n, 0, 0, 0.0#)
            Else
                Mod_RF.s = a.s
            End If
        End If

    End Function

    ''' <summary>
    ''' General power a^b. Whole b, or b = 1/k for whole k, goes to Power_RF or Root_RF. Otherwise a
    ''' must be positive, and the result is assembled from b's elements: a raised to 10^(b.e) and
    ''' then repeatedly to 10^10-th roots, each raised to one element of b and multiplied together.
    ''' </summary>
    Private Function PowerX_RF(ByRef a As XGFloat, ByRef b As XGFloat) As XGFloat
        'べき乗
        Dim d1 As Double, e1 As Long, x0 As New XGFloat(a.n), x1 As XGFloat
        Dim xx As New XGFloat(a.n)
        Dim z As New XGFloat(a.n)
        Dim k1, k2, k3 As Short

        PowerX_RF = New XGFloat(a.n)

        If a.x < 0 Or b.x < 0 Then
            z.x = -1
            GoTo a
        End If

        Arrange_RF(a)
        Arrange_RF(b)
        ' A zero base returns the newly constructed result, even for b = 0.
        If a.s = 0 Then Exit Function

        If b.s = 0 Then
            '指数部=0なら，常に結果1.0：例外は0^0の定義について以外はない筈
            z.ReSet(a.n, 1, 0, 1.0#)
            GoTo a

        ElseIf b.e > 10 Then
            '指数の絶対値が大きすぎればエラー
            MsgBox("べき乗指数の絶対値が大きすぎて取り扱えません。", vbOKOnly, "多倍長の累乗計算")
            z.x = -1

        Else

            'まず，できたら整数乗や整数の累乗根で済ます

            If (b.e = 0 Or b.e = -10) Then
                ' d1 is b as a Double; if b minus its whole part is more than 10·n digits below b,
                ' b counts as an integer. Example: 3.0000… gives d1=3 and goes to Power_RF(a, ±3).
                d1 = (b.m(0) + b.m(1) / c10e10) * (10 ^ b.e)
                If d1 >= 1 Then
                    d1 = Fix(d1 + 0.001)
                    xx.ReSet(b.n, b.s, 0, d1)
                    xx = Subtract_RF(b, xx)
                    If b.e - xx.e > 10 * b.n Then
                        d1 = d1 * b.s
                        z = Power_RF(a, d1)
                        GoTo a
                    End If
                Else
                    ' The same test for b = 1/k: k = Fix(1/b), and b is compared with 1/k built at
                    ' full precision.
                    d1 = Fix(1 / d1 + 0.001)
                    x0.ReSet(b.n, b.s, 0, 1)
                    xx.ReSet(b.n, b.s, 0, d1)
                    xx = Div_RF(x0, xx)
                    xx = Subtract_RF(b, xx)
                    If b.e - xx.e > 10 * b.n Then
                        d1 = d1 * b.s
                        z = Root_RF(a, d1)
                        GoTo a
                    End If
                End If
            End If
            '負数の累乗は負→逆数→一般化，という処理をすべきだが
            '多倍長では負数の問題は要検討問題なので，xが負なら
            'エラーとする
            'a.m(0)<0なら，a.s=-1のこと
            If a.s < 0 Then
                MsgBox("負の値の累乗計算は整数値のべき数のみを取り扱います。", vbOKOnly)
                z.x = -1
                GoTo a
            End If
            d1 = (b.m(0) + b.m(1) / c10e10) * (10 ^ b.e)
            ' e1 estimates the decimal exponent of the result as b·log10(a) from the leading
            ' element only, so an oversized result is caught before any big-number work.
            e1 = d1 * (Math.Log10(a.m(0)) + a.e)

            'オーバーフローの抑止を仕掛ける
            If Math.Abs(e1) > 2000000000 Then
                MsgBox("計算結果がオーバーフローしました。", vbOKOnly, "多倍長の累乗計算")
                z.x = -1
            Else
                '指数の各要素ごとに，10^10乗根を取りながら累乗を掛け合わせる
                x1 = a.Clone

                ' For b.e of −10 or less this takes one 10^10-th root per step of 10, and for b.e
                ' of 0 or 10 the loop does not run; x1 then holds a^(10^(b.e)), with b.e=10
                ' handled by Power_RF below.
                For e1 = b.e To -10 Step 10
                    x1 = Root1E10_RF(x1)
                Next
                If e1 < 0 Then
                    x1 = Root_RF(x1, 10 ^ -e1)
                ElseIf e1 > 0 Then
                    x1 = Power_RF(x1, 10 ^ e1)
                End If

                ' m(0) is the leading element of b, so this factor is a^(m(0)·10^(b.e)).
                z = Power_RF(x1, b.m(0))
                k2 = 0
                ' Element k of b carries weight 10^(b.e−10k); zero elements only count up how many
                ' extra roots the next non-zero element needs.
                For k1 = 1 To b.n + 3
                    If b.m(k1) = 0 Then
                        k2 = k2 + 1
                    Else
                        ' k2+1 roots move x1 down one element for each skipped position, giving
                        ' a^(10^(b.e−10k)) before it is raised to m(k).
                        For k3 = 0 To k2
                            x1 = Root1E10_RF(x1)
                        Next
                        k2 = 0
                        x0 = Power_RF(x1, b.m(k1))
                        z = Multipl_RF(z, x0)
                    End If
                Next k1
                If b.s < 0 Then
                    xx.ReSet(a.n, 1, 0, 1.0#)
                    z = Div_RF(xx, z)
                End If
            End If
        End If
a:
        Return z
    End Function
    ''' <summary>
    ''' 10^10-th root by Newton: z + (x − z^N)/(N·z^(N−1)) with N = 1e10. z^(N−1) comes from
    ''' Power1E10M1_RF, and one multiplication by z gives z^N.
    ''' </summary>
    Private Function Root1E10_RF(ByRef x As XGFloat) As XGFloat
        Dim ex1 As New XGFloat(x.n), ex0 As New XGFloat(x.n)
        Dim k1 As Short, e As Integer
        Dim z As New XGFloat(x.n)
        z.ReSet(x.n, 1, 0, 1.0#)

        ex1.ReSet(x.n, 1, 10, 1.0#)
        ex0.ReSet(x.n, 1, 0, 1.0#)

        ' When m(0) is 1 and m(1) is 0, each element from m(2) on is moved one element lower; with
        ' e of 0 this is 1 + (x−1)/1e10, the first-order root.
        If x.m(0) = 1 And x.m(1) = 0 Then
            'ほとんど誤差なし！！
            For k1 = 2 To x.n + 3
                z.m(k1 + 1) = x.m(k1)
            Next
        Else
            'べき乗根をとる
            e = Fix(x.e / c10e10)
            ' Otherwise a Double estimate: the leading digits raised to 1e−10, times 10 to the
            ' part of e/1e10 left over after its whole part, which becomes z.e.
            z.m(1) = (x.m(0) + x.m(1) / c10e10) ^ (0.0000000001)
            z.m(1) = z.m(1) * (10 ^ (x.e / c10e10 - e))
            z.m(0) = Fix(z.m(1))
            z.m(1) = Fix((z.m(1) - z.m(0)) * c10e10)
            z.e = e
        End If

        Do
            ex0 = Power1E10M1_RF(z)
            ex1 = Multipl_RF(ex0, z)
            ' Adding 10 to the exponent multiplies z^(N−1) by 1e10, turning it into N·z^(N−1).
            ex0.e = ex0.e + 10
            ex1 = Subtract_RF(x, ex1)
            ex0 = Div_RF(ex1, ex0)
            z = Add_RF(z, ex0)
            If z.e - ex0.e > (z.n + 1.9) * 10 Then Exit Do
        Loop
        Return z
    End Function

    '   y = x^（10^10 - 1）を求める
    Private Function Power1E10M1_RF(ByRef x As XGFloat) As XGFloat
        ' Repeated squaring with a fixed table: nep holds, in rising order, the squaring counts k
        ' at which x^(2^k) is multiplied into the result. The result is therefore x to the sum of
        ' those powers of two, and at most 34 squarings are done.
        Dim ex As New XGFloat(x.n), ex0 As New XGFloat(x.n), k0, k1 As Short
        Dim nep(19) As Short
        nep(0) = 0 : nep(1) = 1 : nep(2) = 2 : nep(3) = 3 : nep(4) = 4
        nep(5) = 5 : nep(6) = 6 : nep(7) = 7 : nep(8) = 8 : nep(9) = 9
        nep(10) = 13 : nep(11) = 14 : nep(12) = 15 : nep(13) = 16 : nep(14) = 17
        nep(15) = 19 : nep(16) = 26 : nep(17) = 28 : nep(18) = 30 : nep(19) = 33
        ex0.ReSet(x.n, 1, 0, 1.0#)
        ex = x.Clone
        k1 = 0
        k0 = 0
        Do While True
            ' After the last table entry is used the loop leaves without a further squaring.
            If nep(k1) = k0 Then
                ex0 = Multipl_RF(ex0, ex)
                If k1 = 19 Then
                    Exit Do
                End If
                k1 = k1 + 1
            End If

            ex = Multipl_RF(ex, ex)
            k0 = k0 + 1
            If k0 > 33 Then Exit Do
        Loop
        Return ex0
    End Function

End Module
