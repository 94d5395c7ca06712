<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dBigCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared bounds in Visual Basic are upper indexes, not lengths, so every array below holds
    ''' one more element than the number in its declaration.
    ''' </summary>
    Public BCColor As String      '背景の図形選択文字列=要素は','で区切り、後に'*'でBtnClassのPropertyを書く!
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
    ''' Holds 100 rows, indexes 0 to 99, with columns 0 to 3. NlbP counts the rows in use, so it
    ''' must stay at 100 or below.
    ''' </summary>
    Public lbP(99, 3) As String    'lbP(*,0)=式,lbP(*,1)=答え,lbP(*,2)=4桁目以降の計算式 BaBクラスへの処理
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
    Private BgBgCType As String         'background Color type
    Private readmePath As String
    Private MeHeight As String

    ''' <summary>
    ''' The WithEvents controls declared below start as Nothing until InitializeComponent has run.
    ''' Code placed before that call cannot use them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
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
