' Turns a typed calculator formula into space-separated tokens and evaluates it with XGFloat
' values. FmArrange normalises the text: names from dBigCalculator.Mj stay as names, variables
' become X nn and numeric constants become Y nn, with each constant's parsed value stored in Xn
' from index 101. FmCheck classifies every token with FmPickUp, checks bracket balance and which
' token classes may stand next to each other, then peels the formula into bracket groups,
' innermost first, each replaced by a Z nn reference. Each group is reduced by FmDFunc (function
' classes), FmDmdm (class 4) and FmDas (class 3, which also expects one token to remain). Every
' partial result goes into Zn under a new Z nn token numbered from the shared counter nz, and
' FunctsXZ and XYZ turn tokens back into values from MemoAE, Xn or Zn before calling Functs.
Option Strict Off
Option Explicit On
Module FormulaExe

    ''' <summary>
    ''' Precision used for the scratch XGFloat in each evaluator; SignificantNsize refreshes it from
    ''' dBigCalculator.Nsize at the start of FmDFunc, FmDmdm and FmDas.
    ''' </summary>
    Private Nsize As Short          '■有効桁数

    '関数名 : FmArrange
    '機能  : 数式を関数名の後又は計算式の間には１つのスペースがある状態に整理する。
    '      ( 演算子と関数名の後は半角スペース１つを入れる。 )
    '      ( 変数 X nn は、大文字「X」と２桁添字とする。 )
    '      ( 定数 Y nn は、大文字「Y」と２桁添字としてテーブルに追加する。 ※99個まで )
    '      ( 関数 Z nn は、大文字「Z」と２桁添字としバラして保管する。  ※99演算
    'パラメータ
    '      変 数 : FormulaA  : 元の数式として受け取り、スペースを１つに整理したもの
    '                          を返す。( X nn 変数 ⇒ X nn とする。Y nn 定数 ⇒ Y nn)
    '      配 列 : Xn(nn)    : 変数 X00 ～ X99 と 定数 Y00 ～ Y99 の内容を戻す。
    'パラメータの受け渡し
    '      FormulaA (=>)  : 関数配列テーブル   => FormulaA (<==) : 配列公式保管変数
    '      Xn(nn)   (<==) : 変数・定数テーブル => Xn(nn)   (==>) : in dBigCalculate:
    '
    Public Function FmArrange(ByRef FormulaA As String, ByRef Xn() As XGFloat) As String

        ' Returns the normalised formula with each constant written back as its text, and leaves
        ' the same formula with Y nn tokens in dBigCalculator.tbFormulaTag. Every token ends up
        ' preceded by one space, so the result starts with a space and Split gives an empty
        ' element 0; FmCheck and the evaluators rely on this and index tokens from 1.
        Dim L1 As Integer, J1 As Integer, j As Integer, k As Integer, m As Integer
        Dim Ya As String, Tmp As String
        ' Text of each constant by its Y number (1 to 99), used at the end to put the constants
        ' back into the returned string; this is a local string table, not the XGFloat Zn of the
        ' evaluators.
        Dim Zn(100) As String

        ' .Mj holds the names indexed 0 to 38 and .NMj the length of each, as the j-character skip
        ' below shows; FmPickUp uses the same table.
        With dBigCalculator
            FmArrange = FormulaA
            '元の長さを保存
            m = Len(FmArrange)
            'すべてのスペースを削除
            FmArrange = Replace(FmArrange, " ", "")
            '単位指数の大文字を一旦退避。
            FmArrange = Replace(FmArrange, "e+", "YP")
            ' Together with the line above, this keeps an exponent's letter and sign out of the
            ' name search. After LCase they read yp and ym, and they are turned back into e+ and
            ' e- once the X pass is done, before constants are read.
            FmArrange = Replace(FmArrange, "e-", "YM")
            '大文字を小文字へ
            FmArrange = LCase$(FmArrange)
            '定数の検索・退避
            For j = 6 To 1 Step -1
                ' Names are matched longest first, so a longer name becomes its token before a
                ' shorter name that may be part of it. Indices 13 and 14 are never tokenised here.
                For k = 0 To 38
                    If k <> 13 And k <> 14 Then
                        If j = .NMj(k) Then
                            m = 1
                            Do While m > 0
                                J1 = m
                                ' The search is case-sensitive, so the upper-case Z tokens already
                                ' inserted are not matched again by a lower-case name made of
                                ' letters.
                                m = InStr(J1, FmArrange, LCase(.Mj(k)))
                                If m Then
                                    L1 = k
                                    ' Replaces the j-character name with Z and the two-digit
                                    ' index, for example index 9 gives Z09; m then moves past the
                                    ' three-character token to find the next occurrence.
                                    FmArrange = Left$(FmArrange, m - 1) & "Z" _
                                              & Right$("0" & CStr(L1), 2) & Mid$(FmArrange, m + j)
                                    m = m + 3
                                End If
                            Loop
                        End If
                    End If
                Next k
            Next j
            '変数名 X nn ( nn の範囲は00～99 )に整理
            m = 1
            Do While m
                ' Z05 is the token for Mj(5). The characters after it up to the next Z token, or
                ' to the end, are read as its subscript, and the whole is rewritten as X nn:
                ' "Z0512Z09" gives "X12Z09" and "Z053" gives "X03".
                m = InStr(m, FmArrange, "Z05")
                If m Then
                    j = InStr(m + 3, FmArrange, "Z")
                    If j = 0 Then
                        j = Len(FmArrange) + 1
                    End If
                    Ya = Mid$(FmArrange, m + 3, j - m - 3)
                    ' Val returns 0 both for an empty subscript and for text that does not start
                    ' with a digit. The branches below tell these apart: empty gives X00 with a
                    ' warning, other text gives X99 with a warning, and "0" or "00" is taken
                    ' silently as X00.
                    k = Val(Ya)
                    If k = 0 Then
                        If Ya = "" Then
                            MsgBox("変数Xnnの添字数が付いていません。X00とします。", , "数式チェック")
                        ElseIf Ya <> "0" And Ya <> "00" Then
                            MsgBox("変数Xの添字に数字以外(" & Ya & ")が指定されています。" & vbCr _
                                   & "X99としますので、数式を確認して下さい。", , "数式チェック")
                            k = 99
                        End If
                    End If
                    ' A subscript of 100 or more is clamped, for example 150 becomes X99.
                    If k > 99 Then
                        MsgBox("変数Xの添字が100以上(" & k & ")となっています。" & vbCr _
                               & "X99としますので、数式を確認して下さい。", , "数式チェック")
                        k = 99
                    End If
                    FmArrange = Left$(FmArrange, m - 1) & "X" & Right$("0" & CStr(k), 2) _
                              & Mid$(FmArrange, j)
                    ' The rewritten X no longer contains Z05, so continuing one character on finds
                    ' the next variable.
                    m = m + 1
                End If
            Loop

            '単位指数部を元に戻す。
            FmArrange = Replace(FmArrange, "yp", "e+")
            ' Restored before the constant pass so that IsNumeric sees a number such as 2.5e-3 as
            ' one constant.
            FmArrange = Replace(FmArrange, "ym", "e-")

            '定数名 Y nn ( nn の範囲は01～99 )に整理
            L1 = 0
            j = 0
            ' Scans one character at a time. A run that does not begin an X or Z token lasts until
            ' the next X or Z, and it must be numeric to become a constant Y nn; other runs are
            ' deleted with a warning.
            Do
                j = j + 1
                Ya = Mid$(FmArrange, j, 1)
                ' Past the end of the text Mid$ returns "", which ends the scan.
                If Ya = "" Then Exit Do
                If Ya <> "Z" And Ya <> "X" Then
                    k = InStr(j, FmArrange, "Z")
                    m = InStr(j, FmArrange, "X")
                    If k = 0 Then k = Len(FmArrange) + 1
                    If m = 0 Then m = Len(FmArrange) + 1
                    If k < m Then m = k
                    Ya = Mid$(FmArrange, j, m - j)
                    If IsNumeric(Ya) Then
                        Tmp = ""
                        ' A Z07 or Z08 token directly before the constant is folded into it when
                        ' the constant sits right after one leading token (position 4) or right
                        ' after a Z36 token. Z07 is dropped, and Z08 becomes a leading minus in
                        ' the stored text. For example, "Z082.5" at the start becomes Y01 with the
                        ' text "-2.5".
                        If j > 6 Then Tmp = Mid$(FmArrange, j - 6, 3)
                        If Tmp = "Z36" Or j = 4 Then
                            Tmp = Mid$(FmArrange, j - 3, 3)
                            If Tmp = "Z07" Then
                                j = j - 3
                                ' Drops that Z07 token: the text before j is kept and the first
                                ' Z07 from j on is removed, so the bare number now starts at the
                                ' new j.
                                FmArrange = Mid$(FmArrange, 1, j - 1) & Replace(FmArrange, Tmp, "", j, 1)

                            ElseIf Tmp = "Z08" Then
                                j = j - 3
                                ' Including Z08 in Ya makes the Replace below swap sign and number
                                ' together for one Y token.
                                Ya = "Z08" & Ya
                            End If
                        End If
                        ' From the 100th constant on, every constant reuses Y99 and overwrites its
                        ' stored text and value, so all Y99 tokens end up with the last constant's
                        ' value, as the message says.
                        L1 = L1 + 1
                        If L1 > 99 Then
                            MsgBox("定数の数が99個を越えています。" & vbCr _
                                   & "これ以降は、最後の数値と同じものとなります。", , "数式チェック")
                            L1 = 99
                        End If
                        Tmp = "Y" & Right$("0" & CStr(L1), 2)
                        ' When given a start argument, Replace returns only the text from that
                        ' start onward, so the part before j is put back in front, as for Z07
                        ' above. The evaluation functions below use the same pattern.
                        FmArrange = Mid$(FmArrange, 1, j - 1) _
                                    & Replace(FmArrange, Ya, Tmp, j, 1)
                        If Left$(Ya, 3) = "Z08" Then Ya = "-" & Mid$(Ya, 4)
                        Zn(L1) = Ya
                        ' The parsed value is stored at 100 plus the constant number, for example
                        ' Y03 goes to Xn(103); XYZ reads Y tokens back from the same offset.
                        Xn(L1 + 100) = MjToSj_C2X(Ya)
                        ' Adding 2 here, plus the loop's increment of 1, steps over the
                        ' three-character Y token just written.
                        j = j + 2
                    Else
                        MsgBox("この数式に使えない文字列(" & Ya & ")が有ります。" & vbCr _
                              & "この文字列を削除しますので数式を確認して下さい。", , "数式チェック")
                        ' Cuts the unusable run up to the next X or Z token; j - 1 makes the next
                        ' pass read the same position again.
                        FmArrange = Left$(FmArrange, j - 1) & Mid$(FmArrange, m)
                        j = j - 1
                    End If
                Else
                    ' Skips the rest of a three-character X or Z token.
                    j = j + 2
                End If
            Loop Until Ya = ""

            'Z nn を  Z nn  とする。
            FmArrange = Replace(FmArrange, "Z", " Z")
            'X nn を  X nn  とする。
            FmArrange = Replace(FmArrange, "X", " X")
            'Y nn を  Y nn  とする。
            FmArrange = Replace(FmArrange, "Y", " Y")

            'Z nn を関数名に戻す
            k = 1
            ' After the spacing above, "X01Z09Y01" reads " X01 Z09 Y01". Each pass replaces every
            ' copy of the first Z nn found with Mj(nn) in its stored case, which FmPickUp later
            ' compares exactly. The loop ends when no Z is left.
            Do
                k = InStr(1, FmArrange, "Z")
                If k Then
                    j = Val(Mid$(FmArrange, k + 1, 2))
                    FmArrange = Replace(FmArrange, "Z" & Right$("0" & CStr(j), 2), .Mj(j))
                End If
            Loop Until k = 0

            'Y nn を定数Yo(nn)とする。
            .tbFormulaTag = FmArrange
            For k = 1 To L1
                FmArrange = Replace(FmArrange, "Y" & Right$("0" & CStr(k), 2), Zn(k))
            Next
        End With
    End Function

    '関数名 : FmPickUp
    '機能  : 文字列を、　関数文字列 / 定数 / 数値変数 / 機能文字列 / エラー　として
    '      : 整理し値を返す。
    '戻り値
    '      FmPickUp
    ' 1 ]  定数文字列から
    ' 2 ]  関数の変数文字列から
    ' 3 ]  数値に直接使われる文字列
    ' 4 ]  機能文字列(＊÷, -+, if&, && 判定・条件文字列を除く)
    ' 5 ]  関数文字列での機能文字列(if&, 判定・条件文字列)
    ' 6 ]  判定・条件文字列での機能文字列
    ' 7 ]  単項演算関数文字列での機能文字列(数値などの後に使用)
    ' 8 ]  関数文字列切り取り上での機能文字列(履歴類のための特殊機能、計算には使えない)
    ' 9 ]  関数実行機能文字列(Minus, Abs, Sin, lg etc..)
    '10 ]  機能文字列での括弧開始
    '11 ]  機能文字列での括弧終了
    '12 ]  機能文字列Radixでの括弧開始
    '13 ]  機能文字列BaseLogA,IpandBの計算順での括弧終了
    '●   エラーを返す。
    '14 ]  数間での不明文字列 (●)
    '
    'パラメータ
    '      変 数 :
    '                                （計算させる順に番号） （関数Z nn の識別番号）
    '                      FmStrNo   : Strであり、数字を返す部分の番号を指定する。
    '                                  小さいものの順に計算される。
    '      配 列 : Vn(nn)  { nn の範囲は 00～99 }
    '
    Public Function FmPickUp(ByVal FormulaB As String) As Short

        ' Classifies one token. X and Z tokens are values (2), Y tokens are constants (1), and
        ' names from dBigCalculator.Mj get a class by index range. FmCheck, FmDFunc, FmDmdm and
        ' FmDas decide grammar and evaluation order only from these codes.
        Dim L1 As Short

        With dBigCalculator

            ' 10 is returned for the empty element 0, for an unknown token after its message, and
            ' for Mj(5) and Mj(38).
            FmPickUp = 10
            ' These prefixes are tested before the Mj lookup, so any token starting with X or Z
            ' counts as a value.
            If Left$(FormulaB, 1) = "X" Or Left$(FormulaB, 1) = "Z" Then
                FmPickUp = 2
            ElseIf Left$(FormulaB, 1) = "Y" Then
                FmPickUp = 1
            ElseIf FormulaB <> "" Then
                For L1 = 0 To 38
                    ' Exact comparison with the names as FmArrange restored them, case included.
                    If FormulaB = .Mj(L1) Then GoTo FindYes
                Next L1
                MsgBox("この電卓計算の数式に " & FormulaB & " は使えません。", , "数式チェック")
                Exit Function
FindYes:
                ' Index to class: 0-4 → 1, 6 → 11, 7-8 → 3, 9-11 → 4, 12 → 5, 13-14 → 6, 15 → 13,
                ' 16-32 → 7, 33-35 → 12, 36 → 8, 37 → 9, 38 → 10. Classes 1, 2 and 11 count as
                ' values in FmCheck; 3 and 4 are worked by FmDas and FmDmdm; 5, 6, 7, 12 and 13
                ' are worked by FmDFunc.
                If L1 <= 4 Then
                    FmPickUp = 1

                ElseIf L1 = 6 Then
                    FmPickUp = 11

                ElseIf L1 = 7 Or L1 = 8 Then
                    FmPickUp = 3

                ElseIf L1 >= 9 And L1 <= 11 Then
                    FmPickUp = 4

                ElseIf L1 = 12 Then
                    FmPickUp = 5

                ElseIf L1 >= 13 And L1 <= 14 Then
                    FmPickUp = 6

                ElseIf L1 = 15 Then
                    FmPickUp = 13

                ElseIf L1 >= 16 And L1 <= 32 Then
                    FmPickUp = 7

                ElseIf L1 >= 33 And L1 <= 35 Then
                    FmPickUp = 12

                ElseIf L1 = 36 Then
                    FmPickUp = 8

                ElseIf L1 = 37 Then
                    FmPickUp = 9

                ElseIf L1 = 38 Then
                    FmPickUp = 10

                End If

            End If

        End With
    End Function

    '機能  : 数式文字列置換中のエラーチェック及び数式を分割する
    '      = この関数は、FmArrange の後に行う。したがって、左右にブランク(SP)が
    '      = 入っている(特に関数名( )a+b とか )。
    '      1]数式文字列内の総数チェック
    '      2]数式文字列内の先頭末尾チェック
    '      3]括弧のチェック
    '        1)対応がとれているか
    '        2)総数は制限内か
    '      4]数値並び、実行順のチェック
    '        1)演算子が連続していないか
    '        2)演算子等(関数を含める)の直前が数値になっているか
    '      5]数式の分割
    'パラメータ
    '      数  式 : FormulaC : チェックのため数式を渡す。( ※数式内はブランクを入れておく。)
    '      配  列 : Formulas(nn) : 数式を分割した内容を返す（スペースをZnnに置き換え数式を再構築）
    '                { nn の範囲は 00～99 } 0 から始まる。
    '      変  数 : Kend    : { nn の範囲は   0～99 } 0 を先頭に持つので 分割した個数は Kend + 1 となる。
    'パラメータの受け渡し
    '      FormulaC (==>) : 数式の検査先  => FormulaC (==>) : in dBigCalculate:
    '      Formulas (<==) : 数式の分割値 <=  Formulas(nn) (==>) : in dBigCalculate:
    '      Kend     (<==) : 数式の分割数 <=  Kend : ...
    '
    '戻り値 : = o : 正常
    '       : = 2: 数式がなし
    '       : = 3: 数式が長すぎる
    '       :=-1 : 検査の結果エラーとなった
    '
    Public Function FmCheck(ByVal FormulaC As String, ByRef Formulas() As String, ByRef Kend As Short) As Short

        ' Ln(k) : 元の数式(<300要素)の k番目

        Dim L(300) As Short, Ln(300) As String
        ' L holds each token's class and Ln its text, both indexed from 1 because of the empty
        ' element 0. The arrays take indices up to 300, and Vcount is kept below 300.
        Dim Nleft, i, j, Lz, Lx, Npred, Vcount As Short
        Dim Nmark As String

        FmCheck = 0
        '１]-------------------------------------- 数式文字列内の総数チェック (Max<301)
        Vcount = UBound(Split(FormulaC))
        ' Vcount is the index of the last token: " Y01 f Y02" splits into "", "Y01", "f", "Y02",
        ' giving 3. A value of 0 means the formula has no tokens.
        If Vcount <= 0 Then
            MsgBox("数式に何も入っていません。", , "数式チェック")
            FmCheck = 2
            Exit Function
        End If
        If Vcount >= 300 Then
            MsgBox("数式の要素数が制限を超えています(<300)。", , "数式チェック")
            FmCheck = 3
            Exit Function
        End If
        For i = 0 To Vcount
            Ln(i) = Split(FormulaC)(i)
            L(i) = FmPickUp(Ln(i))
        Next i
        '２]-------------------------------------------------------- 先頭末尾チェック
        ' 最後尾の値種類チェック
        Nmark = Ln(Vcount)
        Npred = L(Vcount)
        ' The last token may not be class 8, and classes 3, 4, 5, 7 and 12 need a value after
        ' them.
        If Npred = 8 Then
            MsgBox("数式の最後尾に """ & Nmark & """ は使えません。", , "数式チェック")
            FmCheck = -1
            Exit Function
        ElseIf Npred = 3 Or Npred = 4 Or Npred = 5 Or Npred = 7 Or Npred = 12 Then
            MsgBox("数式の最後尾の """ & Nmark & """ の後ろには数値が必要です。", , "数式チェック")
            FmCheck = -1
            Exit Function
        End If
        ' 先頭の値種類チェック
        Nmark = Ln(1)
        ' The first real token is Ln(1). Class 9 is refused there, and classes 3, 4, 5, 6 and 13
        ' need a value before them. A Mj(7) or Mj(8) token straight before a leading constant was
        ' already folded into it by FmArrange, so it does not meet this test.
        Npred = L(1)
        If Npred = 9 Then
            MsgBox("数式の先頭に """ & Nmark & """ は使えません。", , "数式チェック")
            FmCheck = -1
            Exit Function
        ElseIf Npred = 3 Or Npred = 4 Or Npred = 5 Or Npred = 6 Or Npred = 13 Then
            MsgBox("数式の先頭の """ & Nmark & """ 前に数値が必要です。", , "数式チェック")
            FmCheck = -1
            Exit Function
        End If
        '３]-------------------------------------------------------------- 括弧のチェック
        Nleft = 0
        Lx = 0
        ' The loop starts at the second token, so the first counts as an opening only when its
        ' class is 8. Closings may never outnumber openings at any point, and both counts must
        ' match at the end.
        If L(1) = 8 Then Nleft = 1
        For j = 2 To Vcount
            Nmark = Ln(j)
            If Nmark = "(" Then Nleft = Nleft + 1
            If Nmark = ")" Then Lx = Lx + 1
            If Nleft < Lx Then
                MsgBox("括弧の対応が正しくありません。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
        Next j
        If Nleft <> Lx Then
            MsgBox("括弧の対応が正しくとれていません。", , "数式チェック")
            FmCheck = -1
            Exit Function
        End If
        '２)----------------------------------------------制限の数は超えていないか
        If Nleft > 100 Then
            MsgBox("括弧の数が制限（100以下）を越えています。", , "数式チェック")
            FmCheck = -1
            Exit Function
        End If
        '４]---------------------------------------------------- 数値並び、実行順チェック
        Nmark = Ln(1)
        ' Checks each token against the one before it, by class, where values are 1, 2 and 11.
        ' Refused pairs: "(" then 3, 4, 5, 6, 9 or 13; ")" then "(", a value, 7 or 12; a value
        ' then "("; two values; two of 3, 4 and 5; 3, 4 or 5 then 6 or 13; 6 or 13 then a value; 7
        ' or 12 then 3, 4, 5 or 9; a value then 7 or 12; and 7 or 12 next to 6 or 13 in either
        ' order. Y tokens appear as the word 定数 in the messages.
        If Left(Nmark, 1) = "Y" Then Nmark = "定数"
        Npred = L(1)
        For j = 2 To Vcount
            Dim Ppred As Short
            Dim Pmark As String
            Ppred = Npred
            Pmark = Nmark
            Nmark = Ln(j)
            If Left(Nmark, 1) = "Y" Then Nmark = "定数"
            Npred = L(j)
            If Pmark = "(" And (Npred = 3 Or Npred = 4 Or Npred = 5 Or Npred = 6 Or Npred = 9 Or Npred = 13) Then
                MsgBox("左括弧の直後が" & Nmark & "なので計算できません。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If Pmark = ")" And Nmark = "(" Then
                MsgBox("右括弧の後に左括弧が続いているのでは計算できません。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If Pmark = ")" And (Npred = 1 Or Npred = 2 Or Npred = 11) Then
                MsgBox("右括弧の後に演算子を介さずに数値が続いては( " & Pmark & " " & Nmark & " )計算できません。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If Pmark = ")" And (Npred = 7 Or Npred = 12) Then
                MsgBox("右括弧の直後に演算子を介さずにこの関数( " & Nmark & " )は連続できません( " & Pmark & " " & Nmark & " )。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If Nmark = "(" And (Ppred = 1 Or Ppred = 2 Or Ppred = 11) Then
                MsgBox("数値の直後に左括弧がある( " & Pmark & " " & Nmark & " )ので計算できません。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Ppred = 1 Or Ppred = 2 Or Ppred = 11) And (Npred = 1 Or Npred = 2 Or Npred = 11) Then
                MsgBox("数値が演算子を介さずに連続している( " & Pmark & " " & Nmark & " )ので計算できません。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Ppred = 3 Or Ppred = 4 Or Ppred = 5) And (Npred = 3 Or Npred = 4 Or Npred = 5) Then
                MsgBox("演算子が連続している( " & Pmark & " " & Nmark & " )ので計算できません。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Ppred = 3 Or Ppred = 4 Or Ppred = 5) And (Npred = 6 Or Npred = 13) Then
                MsgBox("演算子の後に数値がなければこの関数( " & Nmark & " )は連続できません( " & Pmark & " " & Nmark & " )。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Ppred = 6 Or Ppred = 13) And (Npred = 1 Or Npred = 2 Or Npred = 11) Then
                MsgBox("この関数( " & Pmark & " )の後ろに演算子がないと数値は連続できません( " & Pmark & " " & Nmark & " )。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Ppred = 7 Or Ppred = 12) And (Npred = 3 Or Npred = 4 Or Npred = 5 Or Npred = 9) Then
                MsgBox("この関数( " & Pmark & " )の後ろに数値が必要です( " & Pmark & " " & Nmark & " )。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Ppred = 1 Or Ppred = 2 Or Ppred = 11) And (Npred = 7 Or Npred = 12) Then
                MsgBox("数値の後に演算子を介さずにこの関数( " & Nmark & " )は連続できません( " & Pmark & " " & Nmark & " )。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Ppred = 7 Or Ppred = 12) And (Npred = 6 Or Npred = 13) Then
                MsgBox("これらのの関数は連続できません( " & Pmark & " " & Nmark & " )。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
            If (Npred = 7 Or Npred = 12) And (Ppred = 6 Or Ppred = 13) Then
                MsgBox("これらのの関数は演算子がなくては連続できません( " & Pmark & " " & Nmark & " )。", , "数式チェック")
                FmCheck = -1
                Exit Function
            End If
        Next j
        '５]------------------------------ 数式の分割（括弧を先頭から次の右括弧まで１つに）
        Kend = Nleft
        For i = 0 To Kend
            Formulas(i) = ""
        Next i
        For j = 0 To Kend - 1
            ' 一番最後の左括弧(逆順の最初の左括弧)と位置を探し、その間を１つの関数文字列とする
            Nleft = InStrRev(FormulaC, "(") - 1
            If Nleft < 0 Then Exit For
            '次の右括弧を検索。
            Lz = InStr(Nleft, FormulaC, ")")
            ' 最初の左の括弧と最後の右括弧の間のものを１つの関数とする
            Formulas(j) = Mid$(FormulaC, Nleft, Lz - Nleft + 1)
            ' 関数内の要素を Zj( j は関数文字列Numberで0から始まる )に置き換え。
            FormulaC = Replace(FormulaC, Formulas(j), " Z" & Right$("0" & CStr(j), 2))
            ' 先頭と末尾の左右括弧をはずす
            Formulas(j) = Mid$(Formulas(j), 3, Lz - Nleft - 3)
        Next j
        '関数の数
        Kend = j
        '残りの数式を保管
        Formulas(Kend) = FormulaC
    End Function

    '機能  : 括弧[( )]内文字列の関数部分の計算をする
    '        機能文字列の計算のすべてを行う。
    '      = 単項演算子and括弧開始           関数(     : 1]
    '      = ＆以外の機能文字列              関数文字列: 2]
    '      = 単項演算子and括弧終了           )         : 3]
    '      = 機能文字列(＊÷, -+, if&, && 判定・条件文字列を除く) : 4]
    '        機能文字列での括弧終了(ZZIp)
    '        機能文字列での計算文字列(Pai)
    '      = 単項演算子の後ろに値が必要       関数  数値: 5]
    '      = 単項演算子の前に値が必要         数値  関数: 6]
    '      = 単項２項(２項then１項)           数値 関数 数値 : 7] 単項関数計算文字列か単に対象文字列が入っている
    '                                                            数値 関数(=''):    'Function の時使われる
    '      = 単項２項関数の後ろに値が必要     関数  数値 : 8]
    '      = 単項２項関数の前に値が必要       数値  関数 : 9]
    '      = 単項２項関数の後のみに値が必要   関数(=''). : 10] Function の時使われる
    '       ※ 関数(=''). は Function = Xna の後に値が無いか、計算値があるという意味
    'パラメータ
    '      変数:
    '      関数: Functions(Fmark, Vp, Va, Ret)
    '             strFmark: 計算式
    '             str VP : 複数の場合先頭(Power 演算の時 底, )
    '             str Va :   最後(Power 演算の時 指数  )
    '             str  Z : 戻り値
    '      配列: Xn(nn)  { nn の範囲は 00～99 }
    '          : MemoAE(n)    {Lastresult時位置指定箇所読込(注意！初期化されないので0うめが必要)}
    '          : Zn(nn)  {関数から入力を求める時に使う}
    '
    Public Function FmDFunc(ByRef FormulaD As String, ByRef MemoAE() As XGFloat, ByRef Xn() As XGFloat, ByRef nz As Short, ByRef Zn() As XGFloat) As Short

        ' Ln(k) : 空白で区切られた文字列の k番目
        ' Lp(k) : k番目の文字列の位置

        Dim L(300), Lp(300) As Short, Ln(300) As String
        ' Reduces the function tokens of one group in fixed passes: class 12 right to left, then
        ' classes 13 and 6 left to right, then class 5 where the right neighbour is already a
        ' value, then class 7 right to left, and last every remaining class 5. Each step calls
        ' FunctsXZ, stores the result in Zn(nz) under a new Z nn token, rewrites FormulaD and
        ' moves the later Ln and L entries down. Classes 3 and 4 are left as they are.
        Dim i, m, Nmax, Nmark As Short
        Call SignificantNsize()
        Dim DZz As String
        ' Scratch result passed ByRef to Functs and FunctsXZ, sized to the current Nsize.
        Dim X As New XGFloat(Nsize)

        FmDFunc = 0
        If Trim(FormulaD) = "" Then
            MsgBox("対象の括弧内に計算要素が何も入っていません。", , "関数の計算")
            FmDFunc = -1
            Exit Function
        End If
        i = 1
        Do While i > 0
            ' Pai is computed once through Functs, and every copy is replaced by one Z token, so
            ' the next search finds nothing and the loop ends.
            i = InStr(1, FormulaD, " Pai")
            If i = 0 Then Exit Do
            Nmark = Functs("Pai", X, X, X)
            If Nmark = -1 Then
                MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "関数の計算")
                FmDFunc = -1
                Exit Function
            End If
            ' For example, with nz = 4 every Pai becomes Z04, Zn(4) takes X, and nz moves to 5.
            FormulaD = Replace(FormulaD, "Pai", "Z" & Right$("0" & nz, 2))
            Zn(nz) = X
            nz = nz + 1
        Loop
        Nmax = UBound(Split(FormulaD))
        For i = 0 To Nmax
            Ln(i) = Split(FormulaD)(i)
            L(i) = FmPickUp(Ln(i))
        Next i
        ' Lp(i) is one plus the summed lengths of the tokens before i, without the separating
        ' spaces, so it lies at or before the token's real position. In " Y01 ab Y02", Lp is 1, 4
        ' and 6 while the tokens start at 2, 6 and 9. Replace searches from there, and Left$ keeps
        ' the text before it.
        Lp(1) = 1
        For i = 2 To Nmax
            Lp(i) = Lp(i - 1) + Len(Ln(i - 1))
        Next i
        i = Nmax
        Do
            i = i - 1
            ' 単項２項関数の後ろに値が必要
            ' Format = 関数名 対象{値}
            If L(i) = 12 Then
                If L(i + 1) <> 1 And L(i + 1) <> 2 Then
                    MsgBox("関数 " & Ln(i) & " の後ろに数値がありません。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                Nmark = FunctsXZ(Ln(i), Ln(i + 1), "", MemoAE, Xn, Zn, X)
                If Nmark = -1 Then
                    MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                DZz = "Z" & Right$("0" & nz, 2)
                ' Left$ keeps the text before Lp(i); Replace from Lp(i) with count 1 returns the
                ' rest with the first "name operand" pair swapped for the new token.
                FormulaD = Left$(FormulaD, Lp(i) - 1) _
                         & Replace(FormulaD, Ln(i) & " " & Ln(i + 1), DZz, Lp(i), 1)
                Zn(nz) = X
                nz = nz + 1
                ' The pair becomes one value token (class 2) at i, and the later tokens move down
                ' one place so that Ln and L still follow the text.
                Nmax = Nmax - 1
                Ln(i) = DZz
                L(i) = 2
                For m = i + 1 To Nmax
                    Ln(m) = Ln(m + 1)
                    L(m) = L(m + 1)
                Next m
            End If
        Loop While i > 1
        i = 0
        Do
            i = i + 1
            ' 単項２項関数の前に値が必要
            ' Format = {値}関数
            If L(i) = 13 Then
                If L(i - 1) <> 1 And L(i - 1) <> 2 Then
                    MsgBox("関数 " & Ln(i) & " の手前が数値ではありません。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                Nmark = FunctsXZ(Ln(i), Ln(i - 1), "", MemoAE, Xn, Zn, X)
                If Nmark = -1 Then
                    MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                DZz = "Z" & Right$("0" & nz, 2)
                FormulaD = Left$(FormulaD, Lp(i - 1) - 1) _
                         & Replace(FormulaD, Ln(i - 1) & " " & Ln(i), DZz, Lp(i - 1), 1)
                Zn(nz) = X
                nz = nz + 1
                Nmax = Nmax - 1
                Ln(i - 1) = DZz
                L(i - 1) = 2
                For m = i To Nmax
                    Ln(m) = Ln(m + 1)
                    L(m) = L(m + 1)
                Next m
                ' Stepping back one makes the next round test the same slot, which now holds the
                ' token that followed.
                i = i - 1
            End If
        Loop While i < Nmax
        i = 0
        Do      '先頭から検索 : 6]
            i = i + 1
            ' 単項関数の前に値が必要
            ' Format: = {値}関数名
            If L(i) = 6 Then
                If L(i - 1) <> 1 And L(i - 1) <> 2 Then
                    MsgBox("関数 " & Ln(i) & " の手前が数値ではありません。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                Nmark = FunctsXZ(Ln(i), Ln(i - 1), "", MemoAE, Xn, Zn, X)
                If Nmark = -1 Then
                    MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                DZz = "Z" & Right$("0" & nz, 2)
                FormulaD = Left$(FormulaD, Lp(i - 1) - 1) _
                         & Replace(FormulaD, Ln(i - 1) & " " & Ln(i), DZz, Lp(i - 1), 1)
                Zn(nz) = X
                nz = nz + 1
                Nmax = Nmax - 1
                Ln(i - 1) = DZz
                L(i - 1) = 2
                For m = i To Nmax
                    Ln(m) = Ln(m + 1)
                    L(m) = L(m + 1)
                Next m
                i = i - 1
            End If
        Loop While i < Nmax
        i = 0
        Do      '先頭から検索 : 5]
            i = i + 1
            ' ２つの値のある関数の計算
            ' Format: = {値}関数名{値}
            If L(i) = 5 Then
                If L(i + 1) = 1 Or L(i + 1) = 2 Then
                    Nmark = FunctsXZ(Ln(i), Ln(i - 1), Ln(i + 1), MemoAE, Xn, Zn, X)
                    If Nmark = -1 Then
                        MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "関数の計算")
                        FmDFunc = -1
                        Exit Function
                    End If
                    DZz = "Z" & Right$("0" & nz, 2)
                    FormulaD = Left$(FormulaD, Lp(i - 1) - 1) _
                             & Replace(FormulaD, Ln(i - 1) & " " & Ln(i) & " " & Ln(i + 1), DZz, Lp(i - 1), 1)
                    Zn(nz) = X
                    nz = nz + 1
                    ' Three tokens become one, so Nmax drops by 2 and the later tokens move down
                    ' two places.
                    Nmax = Nmax - 2
                    Ln(i - 1) = DZz
                    L(i - 1) = 2
                    For m = i To Nmax
                        Ln(m) = Ln(m + 2)
                        L(m) = L(m + 2)
                    Next m
                    i = i - 1
                End If
            End If
        Loop While i < Nmax
        i = Nmax
        Do      '後ろから検索 : 7]
            i = i - 1
            ' 単項関数（例： Log10 など）の後ろに値が必要
            ' Format: = 関数名 + 対象{値}
            If L(i) = 7 Then
                If L(i + 1) <> 1 And L(i + 1) <> 2 Then
                    MsgBox("関数 " & Ln(i) & " の後ろに数値がありません。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                Nmark = FunctsXZ(Ln(i), Ln(i + 1), "", MemoAE, Xn, Zn, X)
                If Nmark = -1 Then
                    MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                DZz = "Z" & Right$("0" & nz, 2)
                FormulaD = Left$(FormulaD, Lp(i) - 1) _
                         & Replace(FormulaD, Ln(i) & " " & Ln(i + 1), DZz, Lp(i), 1)
                Zn(nz) = X
                nz = nz + 1
                Nmax = Nmax - 1
                Ln(i) = DZz
                L(i) = 2
                For m = i + 1 To Nmax
                    Ln(m) = Ln(m + 1)
                    L(m) = L(m + 1)
                Next m
            End If
        Loop While i > 1
        i = 0
        Do      '先頭から検索 : 5]
            i = i + 1
            ' ２つの値のある関数の計算
            ' Format: = {値}関数名{値}
            If L(i) = 5 Then
                If (L(i - 1) <> 1 And L(i - 1) <> 2) _
               Or (L(i + 1) <> 1 And L(i + 1) <> 2) Then
                    MsgBox("累乗計算の底又は指数が数値ではありません。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                Nmark = FunctsXZ(Ln(i), Ln(i - 1), Ln(i + 1), MemoAE, Xn, Zn, X)
                If Nmark = -1 Then
                    MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "関数の計算")
                    FmDFunc = -1
                    Exit Function
                End If
                DZz = "Z" & Right$("0" & nz, 2)
                FormulaD = Left$(FormulaD, Lp(i - 1) - 1) _
                         & Replace(FormulaD, Ln(i - 1) & " " & Ln(i) & " " & Ln(i + 1), DZz, Lp(i - 1), 1)
                Zn(nz) = X
                nz = nz + 1
                Nmax = Nmax - 2
                Ln(i - 1) = DZz
                L(i - 1) = 2
                For m = i To Nmax
                    Ln(m) = Ln(m + 2)
                    L(m) = L(m + 2)
                Next m
                i = i - 1
            End If
        Loop While i < Nmax
    End Function

    '機能  : 括弧[( )]内文字列の四則演算を行う。他の関数はない括弧として渡される
    '      = ＊÷, -+, if&, && 判定・条件文字列での機能文字列 : 14],15],17],18] :
    'パラメータ
    '      関数 : FmDmdm(FormulaE, Xn)
    '             戻り値は計算を実行中エラーのときに-1を返す。
    '      配列 : Xn(nn) { nn の範囲は 00～99 }
    '
    Public Function FmDmdm(ByRef FormulaE As String, ByRef MemoAE() As XGFloat, ByRef Xn() As XGFloat, ByRef nz As Short, ByRef Zn() As XGFloat) As Short

        ' Works the class-4 operators left to right, so a chain groups from the left: " Y01 p Y02
        ' q Y03" gives (Y01 p Y02) q Y03. It stops with -1 at the first failure and leaves class 3
        ' for FmDas.
        Dim L(300), Lp(300) As Short, Ln(300) As String
        Dim Nmax, i, m, Nmark As Short
        Call SignificantNsize()
        Dim DZz As String
        Dim X As New XGFloat(Nsize)

        FmDmdm = 0
        Nmax = UBound(Split(FormulaE))
        ' Nmax of 0 means only the empty element 0 from the leading space, that is, no tokens.
        If Nmax <= 0 Then
            MsgBox("対象の括弧内に計算要素が何も入っていません。", , "*,/,Mod の計算")
            FmDmdm = -1
            Exit Function
        End If
        For i = 0 To Nmax
            Ln(i) = Split(FormulaE)(i)
            L(i) = FmPickUp(Ln(i))
        Next i
        Lp(1) = 1
        For i = 2 To Nmax
            Lp(i) = Lp(i - 1) + Len(Ln(i - 1))
        Next i
        i = 0
        Do
            '２項（＊÷）関数
            '＊÷
            ' = {値}関数名{値}
            i = i + 1
            If L(i) = 4 Then
                ' An operator at either end lacks one of its two operands.
                If i = 1 Or i = Nmax Then
                    MsgBox("( " & Ln(i) & " )計算のための２つの数値がありません。", , "*,/,Mod の計算")
                    FmDmdm = -1
                    Exit Do
                End If
                If (L(i - 1) <> 1 And L(i - 1) <> 2) _
               Or (L(i + 1) <> 1 And L(i + 1) <> 2) Then
                    MsgBox("( " & Ln(i) & " )計算のための２つの数値がありません。", , "*,/,Mod の計算")
                    FmDmdm = -1
                    Exit Do
                End If
                ' The left neighbour is passed as the first operand and the right as the second.
                Nmark = FunctsXZ(Ln(i), Ln(i - 1), Ln(i + 1), MemoAE, Xn, Zn, X)
                If Nmark = -1 Then
                    MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "*,/,Mod の計算")
                    FmDmdm = -1
                    Exit Do
                End If
                DZz = "Z" & Right$("0" & nz, 2)
                FormulaE = Left$(FormulaE, Lp(i - 1) - 1) _
                         & Replace(FormulaE, Ln(i - 1) & " " & Ln(i) & " " & Ln(i + 1), DZz, Lp(i - 1), 1)
                Zn(nz) = X
                nz = nz + 1
                Nmax = Nmax - 2
                Ln(i - 1) = DZz
                L(i - 1) = 2
                For m = i To Nmax
                    Ln(m) = Ln(m + 2)
                    L(m) = L(m + 2)
                Next m
                ' Stepping back one makes the next round test the slot that now holds the token
                ' after the right operand.
                i = i - 1
            End If
        Loop Until i >= Nmax
    End Function

    '機能  : 括弧[( )]内文字列の２項(+,-)演算を行う。他の関数はない括弧として渡される
    '      = +, -  : 13] : / < > 関数が無い時 //
    'パラメータ
    '      関数 : FmDas
    '      配列 : Xn(nn) { nn の範囲は 00～99 }
    '
    Public Function FmDas(ByRef FormulaF As String, ByRef MemoAE() As XGFloat, ByRef Xn() As XGFloat, ByRef nz As Short, ByRef Zn() As XGFloat) As Short

        ' Same left-to-right reduction as FmDmdm for class 3. It then turns the one remaining
        ' token into the group's final Zn entry.
        Dim L(300), Lp(300) As Short
        Dim Nmax, i, j, Nmark As Short, Ln(300) As String, DZz, DZX As String
        Call SignificantNsize()
        Dim X As New XGFloat(Nsize)

        FmDas = 0
        Nmax = UBound(Split(FormulaF))
        If Nmax <= 0 Then
            MsgBox("対象の括弧内に計算要素が何も入っていません。", , "+,- の計算")
            FmDas = -1
            Exit Function
        End If
        ' Element 0 is not read and L(0) stays 0; an operator at position 1 is refused below
        ' anyway.
        For i = 1 To Nmax
            Ln(i) = Split(FormulaF)(i)
            L(i) = FmPickUp(Ln(i))
        Next i
        Lp(1) = 1
        For i = 2 To Nmax
            Lp(i) = Lp(i - 1) + Len(Ln(i - 1))
        Next i
        i = 0
        Do
            '２項（＋－）
            '+-
            ' = {値}関数名{値}
            i = i + 1
            If L(i) = 3 Then
                If i = 1 Or i = Nmax Then
                    MsgBox("( " & Ln(i) & " )計算のための２つの数値がありません。", , "+,- の計算")
                    FmDas = -1
                    Exit Function
                End If
                If (L(i - 1) <> 1 And L(i - 1) <> 2) _
               Or (L(i + 1) <> 1 And L(i + 1) <> 2) Then
                    MsgBox("( " & Ln(i) & " )計算のための２つのが数値がありません。", , "+,- の計算")
                    FmDas = -1
                    Exit Function
                End If
                Nmark = FunctsXZ(Ln(i), Ln(i - 1), Ln(i + 1), MemoAE, Xn, Zn, X)
                If Nmark = -1 Then
                    MsgBox("( " & Ln(i) & " )計算が正常に行われませんでした。", , "+,- の計算")
                    FmDas = -1
                    Exit Function
                End If
                DZz = "Z" & Right$("0" & nz, 2)
                FormulaF = Left$(FormulaF, Lp(i - 1) - 1) _
                         & Replace(FormulaF, Ln(i - 1) & " " & Ln(i) & " " & Ln(i + 1), DZz, Lp(i - 1), 1)
                Zn(nz) = X
                nz = nz + 1
                Nmax = Nmax - 2
                Ln(i - 1) = DZz
                L(i - 1) = 2
                For j = i To Nmax
                    Ln(j) = Ln(j + 2)
                    L(j) = L(j + 2)
                Next j
                i = i - 1
            End If
        Loop While i < Nmax
        ' After all reductions one token should be left. A lone letter A to E reads MemoAE(0) to
        ' MemoAE(4), so "C" gives MemoAE(2); an X or Y token copies Xn(nn) or Xn(nn + 100) into a
        ' new Zn(nz).
        DZz = Trim(FormulaF)
        If Len(DZz) = 1 And Asc(DZz) > 64 And Asc(DZz) < 70 Then
            Zn(nz) = MemoAE(Asc(DZz) - 65)
            nz = nz + 1
        Else
            ' Anything other than a three-character token means the group was not fully reduced;
            ' the message is shown, but the code still goes on.
            If Len(DZz) <> 3 Then
                MsgBox("最終計算結果が完遂されていない。", , "プログラムエラー")
            End If
            DZX = Left(DZz, 1)
            ' A Z token is left as it is, since its value is already in Zn, and nz is not
            ' advanced.
            If DZX = "X" Or DZX = "Y" Then
                j = Val(Right$(DZz, 2))
                If DZX = "X" Then
                    Zn(nz) = Xn(j)
                Else
                    Zn(nz) = Xn(j + 100)
                End If
                nz = nz + 1
            End If
        End If
    End Function

    '機能  : 単項２項計算と該当Ｘnn, Ｚnn を取り出し計算結果を返す。
    '      : 例 1) 最初に使用
    '      :       {Fmark}/{Vp}/{Va} → Functs/Ay / Xn(Va) + Xn(Vp+100) → Result
    '      : 例 2) すべての処理に使用
    '      :       {Fmark}/{Vp}/{Va} → Functs/Ay / Xn(Va) + Zn(Vp)     → Result
    '
    'パラメータ
    '      変 数 :
    '          z  : 戻り値(結果 - XGFloat)
    '      関 数 : FunctsXZ(Vn_Vp, Vn_Va, z)
    '          Fmark : (結果 - XGFloat)
    '          Vn_Vp : (結果 - XGFloat)
    '          Vn_Va : (結果 - XGFloat)
    '      配 列 : Xn(nn)  { nn の範囲は 00～99 }
    '
    Private Function FunctsXZ(ByVal Fmark As String, ByVal Vp As String, ByVal Va As String, _
                              ByRef MemoAE() As XGFloat, ByRef Xn() As XGFloat, ByRef Zn() As XGFloat, ByRef z As XGFloat) As Short
        ' Resolves the operand tokens through XYZ and calls Functs, returning its status (callers
        ' treat -1 as failure), with the result in z. When Va is empty, the one operand is passed
        ' as both arguments, which is how prefix and postfix functions are called.
        Dim Hp, Ha As XGFloat
        '主要部実行
        Hp = XYZ(Vp, MemoAE, Xn, Zn)
        '数が１つの機能
        If Va = "" Then
            Ha = Hp
            '数が２つの機能
        Else
            Ha = XYZ(Va, MemoAE, Xn, Zn)
        End If
        FunctsXZ = Functs(Fmark, Hp, Ha, z)
    End Function

    '機能  : XYZ を判定しXn, Znを返す。
    'パラメータ
    '      戻り値 :
    '          z  : 戻り値(StF - XGFloat)
    '      関 数 : XYZ(StF) :
    '          strStF : 出力対象(文字型)
    '          strZ   : 戻り値(XGFloat)
    '      配 列 : Xn(nn)  { nn の範囲は 00～99 }
    '            : Zn(nn)  { nn の範囲は 00～99 } (Z)
    '
    Private Function XYZ(ByVal StF As String, ByRef MemoAE() As XGFloat, ByRef Xn() As XGFloat, ByRef Zn() As XGFloat) As XGFloat
        ' Maps one token to its value. A first letter A to E (codes 65 to 69) selects MemoAE(0) to
        ' MemoAE(4). Otherwise the last two characters give the index: X reads Xn(nn), Z reads
        ' Zn(nn), and anything else, such as Y, reads Xn(nn + 100), so "Y05" reads Xn(105), where
        ' FmArrange stored constant 5.
        Dim ia As Integer, Z2 As String
        ia = Asc(StF)
        'A~E
        If ia >= 65 And ia <= 69 Then
            XYZ = MemoAE(ia - 65)
        Else
            '(s)Z00, (s)X00 ----------------------
            '   1   2345 にする
            ia = Val(Right$(StF, 2))
            Z2 = Left$(StF, 1)
            If Z2 = "X" Then
                XYZ = Xn(ia)
            ElseIf Z2 = "Z" Then
                XYZ = Zn(ia)
            Else
                XYZ = Xn(ia + 100)
            End If
        End If
    End Function

    '機能  : Nsize を参照する。繰り返される呼び出し時頻度を減らすため
    '      : 値を残すことで呼び出しのための時間を短縮する。
    Private Sub SignificantNsize()
        ' Copied so that the scratch XGFloat each evaluator creates uses the calculator's current
        ' precision.
        Nsize = dBigCalculator.Nsize
    End Sub
End Module
