''' <summary>
''' Holds a number as a sign, an exponent and a Double array sized from a precision count; New and
''' ReSet initialise it, while Clone and ReSize build a new instance and copy the data into it.
''' </summary>
Public Structure XGFloat
    Dim s As Short          ' 符号  0:0  1:＋  -1:マイナス
    Dim e As Int32          ' 指数
    Dim n As Short          ' 精度(double mの数) d→n:[d0.d1d2d3....dn] n+1個のdouble
    Dim x As Short          ' 不定  マイナスゼロ ?
    Dim m() As Double       ' 仮数  +4 個の整数　0:整数 1～+4:小数  #### x m = +-0.######## #### ######## ########
    Public Sub New(ByVal n1 As Short)
        ReDim m(n1 + 4)          ' mの大きさ
        s = 0
        n = n1
        x = 0
        ' A sign of 0 goes with exponent -2100000000.
        e = -2100000000
        For i As Short = 0 To n1 + 3
            m(i) = 0.0#
        Next
    End Sub
    Public Sub ReSet(ByVal n1 As Short, ByVal s1 As Short, ByVal e1 As Int32, ByVal m1 As Double)
        ReDim m(n1 + 4)          ' mの大きさ
        s = s1
        e = e1
        n = n1
        x = 0
        ' When s1 is 0, e1 and m1 are ignored and the value is set to zero.
        If s = 0 Then
            e = -2100000000
            m(0) = 0.0#
        Else
            m(0) = m1
        End If
        For i As Short = 1 To n1 + 3
            m(i) = 0.0#
        Next
    End Sub
    ' XGFloatを複製して戻す
    Public Function Clone() As XGFloat
        ' A new instance gives the copy its own array; plain structure assignment would share m.
        Dim x1 As New XGFloat(n)
        x1.s = s
        x1.e = e
        x1.x = x
        For i As Short = 0 To n + 3
            x1.m(i) = m(i)
        Next
        Clone = x1
    End Function
    ' XGFloatをリサイズする
    Public Function ReSize(ByVal n1 As Short) As XGFloat
        Dim cy As Short
        Dim x1 As New XGFloat(n1)                ' 新規作成
        x1.s = s
        x1.e = e
        x1.x = x
        cy = n
        ' Copies min(n, n1)+4 words: n=10, n1=6 copies indices 0 to 9, and growing leaves the
        ' extra words 0.
        If n1 < cy Then cy = n1
        For i As Short = 0 To cy + 3
            x1.m(i) = m(i)
        Next
        ReSize = x1
    End Function
End Structure
