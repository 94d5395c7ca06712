<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dBigCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared bounds in Visual Basic are upper indexes, not lengths, so every array below holds
    ''' one more element than the number in its declaration.
    ''' </summary>
    Public BCColor As String      '色の番号("0"～"9")
    Public Nsize As Short         'サイズ選択
    Public Ksize As Short         '計算式作成表示桁数
    Public Ksize1 As Short        '計算式作成表示桁数
    ''' <summary>
    ''' Holds 39 entries, indexes 0 to 38; NMj has the same bound, so both can be read with the same
    ''' button index.
    ''' </summary>
    Public Mj() As String = New String(38) {} 'ボタンの名前縮小用
    Public NMj() As Short = New Short(38) {}  'ボタンの名前、フォントの大きさ調整用
    Public tbFormulaTag As String          'TextBoxの計算式の背景色と文字色
    ''' <summary>
    ''' These six arrays each hold 66 entries, indexes 0 to 65. Keep their bounds the same if one
    ''' changes, so that one index reaches the same entry in all six.
    ''' </summary>
    Public ControlsFontSize() As Single = New Single(65) {}
    Public ControlsHeght() As Single = New Single(65) {}
    Public ControlsWidth() As Single = New Single(65) {}
    Public ControlsLeft() As Single = New Single(65) {}
    Public ControlsTop() As Single = New Single(65) {}
    Public ControlsAnchor() As Single = New Single(65) {}

    ''' <summary>
    ''' Holds 41 entries, indexes 0 to 40.
    ''' </summary>
    Private CBtnCls(40) As CBtnClass
    ''' <summary>
    ''' Indexed directly by the character code, so entries 0 to 31 are never reached by the 32 to 96
    ''' range named here. A code above 96 would throw IndexOutOfRangeException.
    ''' </summary>
    Private CharCToCBtn(96) As Short       'ASCIIコード(32～96まで)に対応するコントロールの配列
    ''' <summary>
    ''' A 2 by 13 table: the first index runs 0 to 1, the second 0 to 12.
    ''' </summary>
    Private KeyCTOCbtn(1, 12) As Short     '主なキーに対応するコントロールの配列
    Private MemoAE(4) As XGFloat
    Private nx As Short       'BaBクラスへの処理
    ''' <summary>
    ''' With 201 slots the vector can hold xn(0..n) for n up to 200.
    ''' </summary>
    Public Xn(200) As XGFloat 'n+1次元ベクトル(xn(0..n)) BaBクラスへの処理
    Private nxmax As Short    'BaBクラスへの処理
    Private nxs(100) As Short 'BaBクラスへの処理
    Private nx2 As Short      'BaBクラスへの処理
    Public XnSt(100) As String     'BaBクラスへの処理
    Public NlbP As Short   'lbP()の行数
    ''' <summary>
    ''' Holds 100 rows, indexes 0 to 99, with columns 0 to 3. NlbP is the row written next, and
    ''' ProcessAdd sets it back to 0 after row 99.
    ''' </summary>
    Public lbP(99, 3) As String    'lbP(*,0)=名前,lbP(*,1)=値,lbP(*,2)=指数,lbP(*,3)=変数の内容 BaBクラスへの処理
    Private nz As Short
    Private Zn(100) As XGFloat  'BaBクラスへの処理
    ''' <summary>
    ''' Field initializers run before the constructor body, so this object and eProcess already
    ''' exist when InitializeComponent runs.
    ''' </summary>
    Private tlTip As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip()
    Public eProcess As System.Diagnostics.Process = New System.Diagnostics.Process()

    Public FuncF As Functions
    Public Scl As Short
    Private BgBgCType As String         'settings code in ReadMe.txt: type and mode, colour, digits, angle, size
    Private readmePath As String
    Private MeHeight As String

    ''' <summary>
    ''' The WithEvents controls declared below start as Nothing until InitializeComponent has run.
    ''' Code placed before that call cannot use them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the tables that every button, key and formula reads, then applies the settings code
    ''' that the exit handler keeps in ReadMe.txt, and starts in the mode it names.
    ''' </summary>
    Private Sub dBigCalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Short

        ' The designed 100% layout that ChangeBCSize scales from, taken before anything moves.
        For i = 0 To Me.Controls.Count - 1
            With Me.Controls.Item(i)
                ControlsFontSize(i) = .Font.Size
                ControlsHeght(i) = .Height
                ControlsWidth(i) = .Width
                ControlsLeft(i) = .Left
                ControlsTop(i) = .Top
                ControlsAnchor(i) = .Anchor
            End With
        Next i

        ' A value holds Nsize + 4 elements of 10 digits.
        Nsize = 2
        For i = 0 To 4
            MemoAE(i) = New XGFloat(Nsize)
        Next i
        For i = 0 To 200
            Xn(i) = New XGFloat(Nsize)
        Next i
        For i = 0 To 100
            Zn(i) = New XGFloat(Nsize)
        Next i

        ' Each function name is a Case label of Functs. FmPickUp classes the names by index.
        Mj = Split("A B C D E X Pai + - * / Mod ^ ^2 ^3 ! Sin Cos Tan Sin-1 Cos-1 Tan-1 Sinh Cosh Tanh Sinh-1 Cosh-1 Tanh-1 e^ Ln Log Round Fix √ 3√ Abs ( ) =")
        For i = 0 To 38
            NMj(i) = Len(Mj(i))
        Next i

        ' The keypad buttons with the key each sends and the way CmdBtn_Control handles it. Sinh,
        ' Cosh and Tanh stand three places after Sin, Cos and Tan, where Shift takes their keys.
        Dim Btns() As Button = {cmbNum0, cmbNum1, cmbNum2, cmbNum3, cmbNum4, cmbNum5, cmbNum6, cmbNum7, cmbNum8, cmbNum9, _
            cmbPoint, cmbExp, cmbPlus, cmbMinus, cmbMultipl, cmbDiv, cmbMod, cmbxy, cmbEqual, cmbPlusMinus, cmb1ByNum, _
            cmbx2, cmbx3, cmbFactorial, cmbRoot, cmb3Root, cmbEx, cmbLn, cmbLog, cmbAbs, cmbRound, cmbFix, _
            cmbSin, cmbCos, cmbTan, cmbSinh, cmbCosh, cmbTanh, cmbPai, cmbLParenthesis, cmbRParenthesis}
        Dim Chas() As String = Split("0 1 2 3 4 5 6 7 8 9 . e+ + - * / Mod ^ = +/- 1/x ^2 ^3 ! √ 3√ e^ Ln Log Abs Round Fix Sin Cos Tan Sinh Cosh Tanh Pai ( )")
        Dim Acts() As String = Split("n1 n1 n1 n1 n1 n1 n1 n1 n1 n1 n1 n1 c2a c2a c2b c2b c2b c2c cee nPM n1Byx c1a c1a c1a " _
            & "c1p c1p c1p c1p c1p c1p c1p c1p c1pa c1pa c1pa c1pa c1pa c1pa nPai cep cea")
        For i = 0 To 40
            CBtnCls(i) = New CBtnClass
            With CBtnCls(i)
                .Cmd = Btns(i)
                .Cha = "BS" & Chas(i)
                .Act = Acts(i)
            End With
        Next i

        ' Keys read by their key code in KeyUp. The characters they type have no entry below, so
        ' each key acts once.
        Dim KeyCs() As Keys = {Keys.Return, Keys.Q, Keys.U, Keys.W, Keys.Y, Keys.X, Keys.L, Keys.G, Keys.N, Keys.R, Keys.S, Keys.C, Keys.T}
        Dim KeyBs() As String = Split("= √ 3√ ^2 ^3 e^ Ln Log +/- 1/x Sin Cos Tan")
        For i = 0 To 12
            KeyCTOCbtn(1, i) = KeyCs(i)
            KeyCTOCbtn(0, i) = Array.IndexOf(Chas, KeyBs(i))
        Next i
        ' Characters act as the buttons they read, E as the exponent; a few letters reach the
        ' function buttons.
        For i = 33 To 96
            CharCToCBtn(i) = Array.IndexOf(Chas, CStr(ChrW(i)))
        Next i
        For Each Ch As String In Split("E:e+ M:Mod P:Pai A:Abs O:Round F:Fix")
            CharCToCBtn(AscW(Ch)) = Array.IndexOf(Chas, Mid(Ch, 3))
        Next

        ' The 7 characters after "Consented" on the marker line: type and mode, colour, digits,
        ' angle and size, as the exit handler writes them.
        readmePath = Application.StartupPath + "\ReadMe.txt"
        Try
            For Each Rbuf As String In IO.File.ReadAllLines(readmePath, System.Text.Encoding.GetEncoding("Shift-JIS"))
                If InStr(Rbuf, "[dBigCalculator_ControlString]") <> 0 Then
                    If InStr(Rbuf, "Consented") <> 0 Then BgBgCType = Mid(Rbuf, InStr(Rbuf, "Consented") + 9, 7)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

        ' The colour menu lists the colours in the order of their digits; with no code, 0 is white.
        直接色を指定ToolStripMenuItem.DropDownItems(CInt(Val(Mid(BgBgCType, 2, 1)))).PerformClick()
        Scl = 100
        If BgBgCType <> "" Then
            Scl = Val(Mid(BgBgCType, 5, 3))
            lbSize.Text = CStr(Scl) + "%"
            ChangeBCSize()
            Select Case Mid(BgBgCType, 3, 1)
                Case "8" : 有効８桁ToolStripMenuItem_Click(Nothing, Nothing)
                Case "2" : 有効１２桁ToolStripMenuItem_Click1(Nothing, Nothing)
                Case Else : 有効１０桁ToolStripMenuItem_Click(Nothing, Nothing)
            End Select
            For Each Angle As String In New String() {"Degree", "Radian", "Gradian"}
                If Strings.Left(Angle, 1) = Mid(BgBgCType, 4, 1) Then lbAngle.Text = Angle
            Next
            If Strings.Left(BgBgCType, 1) = "K" Or Strings.Left(BgBgCType, 1) = "J" Then KeyBoardType()
        End If
        Ksize1 = Val(lbDigits.Text)
        Ksize = Ksize1

        If Strings.Left(BgBgCType, 1) = "B" Or Strings.Left(BgBgCType, 1) = "J" Then
            数式計算セット()
        Else
            逐次計算セット()
        End If
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from the finalizer, so other managed objects
            ' are left alone. The container is also skipped when no component was ever added to
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 電卓の形と色ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 色指定フォームToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 直接色を指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 白ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 赤ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 黒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 青ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents シアンToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 浅黄ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ピンクToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 緑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 黄ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 藤ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 電卓の形式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サイズ変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 角度の単位ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 普通の電卓ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーボード専用ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 逐次計算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 数式計算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 有効８桁ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 有効１０桁ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 有効１２桁ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DegreeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GradianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
