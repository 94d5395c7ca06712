Partial Class dBigCalculator
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dBigCalculator))
        Me.lbIR = New System.Windows.Forms.Label()
        Me.lbX = New System.Windows.Forms.Label()
        Me.tbFormula = New System.Windows.Forms.TextBox()
        Me.tbNum = New System.Windows.Forms.TextBox()
        Me.cmbEqual = New System.Windows.Forms.Button()
        Me.cmbMinus = New System.Windows.Forms.Button()
        Me.cmbPlus = New System.Windows.Forms.Button()
        Me.cmbDiv = New System.Windows.Forms.Button()
        Me.cmbDMS = New System.Windows.Forms.Button()
        Me.cmbExp = New System.Windows.Forms.Button()
        Me.cmbPoint = New System.Windows.Forms.Button()
        Me.cmbNum3 = New System.Windows.Forms.Button()
        Me.cmbNum2 = New System.Windows.Forms.Button()
        Me.cmbMemoReCall = New System.Windows.Forms.Button()
        Me.cmbClearEntry = New System.Windows.Forms.Button()
        Me.cmbBack = New System.Windows.Forms.Button()
        Me.cmbMultipl = New System.Windows.Forms.Button()
        Me.cmbNum9 = New System.Windows.Forms.Button()
        Me.cmbNum8 = New System.Windows.Forms.Button()
        Me.cmbNum7 = New System.Windows.Forms.Button()
        Me.cmbNum6 = New System.Windows.Forms.Button()
        Me.cmbNum5 = New System.Windows.Forms.Button()
        Me.cmbNum4 = New System.Windows.Forms.Button()
        Me.cmbNum1 = New System.Windows.Forms.Button()
        Me.cmbMemoClear = New System.Windows.Forms.Button()
        Me.cmbMemoPlus = New System.Windows.Forms.Button()
        Me.cmbNum0 = New System.Windows.Forms.Button()
        Me.cmb1ByNum = New System.Windows.Forms.Button()
        Me.cmbClear = New System.Windows.Forms.Button()
        Me.cmbPlusMinus = New System.Windows.Forms.Button()
        Me.cmbRoot = New System.Windows.Forms.Button()
        Me.cmbx2 = New System.Windows.Forms.Button()
        Me.cmbRParenthesis = New System.Windows.Forms.Button()
        Me.cmbLParenthesis = New System.Windows.Forms.Button()
        Me.cmbLog = New System.Windows.Forms.Button()
        Me.cmbLn = New System.Windows.Forms.Button()
        Me.cmbEx = New System.Windows.Forms.Button()
        Me.cmbMod = New System.Windows.Forms.Button()
        Me.cmbPai = New System.Windows.Forms.Button()
        Me.cmbFix = New System.Windows.Forms.Button()
        Me.cmbTanh = New System.Windows.Forms.Button()
        Me.cmbCosh = New System.Windows.Forms.Button()
        Me.cmbRound = New System.Windows.Forms.Button()
        Me.cmbTan = New System.Windows.Forms.Button()
        Me.cmbCos = New System.Windows.Forms.Button()
        Me.cmbAbs = New System.Windows.Forms.Button()
        Me.cmbxy = New System.Windows.Forms.Button()
        Me.cmb3Root = New System.Windows.Forms.Button()
        Me.cmbx3 = New System.Windows.Forms.Button()
        Me.cmbFactorial = New System.Windows.Forms.Button()
        Me.cmbSinh = New System.Windows.Forms.Button()
        Me.cmbSin = New System.Windows.Forms.Button()
        Me.cmbFunctions = New System.Windows.Forms.Button()
        Me.lbMode = New System.Windows.Forms.Label()
        Me.lbDigits0 = New System.Windows.Forms.Label()
        Me.lbAngle0 = New System.Windows.Forms.Label()
        Me.lbMaker = New System.Windows.Forms.Label()
        Me.cbInverse = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.電卓の形と色ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.電卓の形式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.普通の電卓ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーボード専用ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サイズ変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.色指定フォームToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.直接色を指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.白ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.赤ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.青ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シアンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.浅黄ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ピンクToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.緑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黄ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.藤ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.計算の基本ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.計算モードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.逐次計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.数式計算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.表示桁数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.有効８桁ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.有効１０桁ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.有効１２桁ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.角度の単位ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DegreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.計算履歴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプの表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbFE = New System.Windows.Forms.Button()
        Me.lbMode0 = New System.Windows.Forms.Label()
        Me.lbDigits = New System.Windows.Forms.Label()
        Me.lbInverse = New System.Windows.Forms.Label()
        Me.lbAngle = New System.Windows.Forms.Label()
        Me.lbSize0 = New System.Windows.Forms.Label()
        Me.lbSize = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbIR
        '
        Me.lbIR.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbIR.ForeColor = System.Drawing.Color.Green
        Me.lbIR.Location = New System.Drawing.Point(129, 33)
        Me.lbIR.Name = "lbIR"
        Me.lbIR.Size = New System.Drawing.Size(712, 32)
        Me.lbIR.TabIndex = 3
        Me.lbIR.Text = "（入力値　または　計算結果）"
        '
        'lbX
        '
        Me.lbX.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbX.ForeColor = System.Drawing.Color.Green
        Me.lbX.Location = New System.Drawing.Point(33, 33)
        Me.lbX.Name = "lbX"
        Me.lbX.Size = New System.Drawing.Size(96, 32)
        Me.lbX.TabIndex = 2
        Me.lbX.Text = "数値"
        '
        'tbFormula
        '
        Me.tbFormula.AcceptsReturn = True
        Me.tbFormula.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tbFormula.AllowDrop = True
        Me.tbFormula.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbFormula.BackColor = System.Drawing.SystemColors.Window
        Me.tbFormula.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbFormula.HideSelection = False
        Me.tbFormula.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tbFormula.Location = New System.Drawing.Point(25, 181)
        Me.tbFormula.Multiline = True
        Me.tbFormula.Name = "tbFormula"
        Me.tbFormula.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbFormula.Size = New System.Drawing.Size(824, 55)
        Me.tbFormula.TabIndex = 5
        Me.tbFormula.TabStop = False
        '
        'tbNum
        '
        Me.tbNum.BackColor = System.Drawing.SystemColors.Window
        Me.tbNum.Font = New System.Drawing.Font("Arial Narrow", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNum.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tbNum.Location = New System.Drawing.Point(25, 56)
        Me.tbNum.MaxLength = 3500
        Me.tbNum.Name = "tbNum"
        Me.tbNum.Size = New System.Drawing.Size(824, 118)
        Me.tbNum.TabIndex = 4
        Me.tbNum.Tag = "True"
        Me.tbNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbNum.WordWrap = False
        '
        'cmbEqual
        '
        Me.cmbEqual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbEqual.BackColor = System.Drawing.SystemColors.Control
        Me.cmbEqual.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbEqual.Location = New System.Drawing.Point(625, 478)
        Me.cmbEqual.Name = "cmbEqual"
        Me.cmbEqual.Size = New System.Drawing.Size(224, 48)
        Me.cmbEqual.TabIndex = 22
        Me.cmbEqual.TabStop = False
        Me.cmbEqual.Text = "="
        Me.cmbEqual.UseVisualStyleBackColor = True
        '
        'cmbMinus
        '
        Me.cmbMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMinus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMinus.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMinus.Location = New System.Drawing.Point(745, 420)
        Me.cmbMinus.Name = "cmbMinus"
        Me.cmbMinus.Size = New System.Drawing.Size(104, 48)
        Me.cmbMinus.TabIndex = 23
        Me.cmbMinus.TabStop = False
        Me.cmbMinus.Text = "-"
        Me.cmbMinus.UseVisualStyleBackColor = True
        '
        'cmbPlus
        '
        Me.cmbPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPlus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbPlus.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbPlus.Location = New System.Drawing.Point(625, 420)
        Me.cmbPlus.Name = "cmbPlus"
        Me.cmbPlus.Size = New System.Drawing.Size(104, 48)
        Me.cmbPlus.TabIndex = 24
        Me.cmbPlus.TabStop = False
        Me.cmbPlus.Text = "+"
        Me.cmbPlus.UseVisualStyleBackColor = True
        '
        'cmbDiv
        '
        Me.cmbDiv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDiv.BackColor = System.Drawing.SystemColors.Control
        Me.cmbDiv.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDiv.Location = New System.Drawing.Point(745, 362)
        Me.cmbDiv.Name = "cmbDiv"
        Me.cmbDiv.Size = New System.Drawing.Size(104, 48)
        Me.cmbDiv.TabIndex = 19
        Me.cmbDiv.TabStop = False
        Me.cmbDiv.Text = "／"
        Me.cmbDiv.UseVisualStyleBackColor = True
        '
        'cmbDMS
        '
        Me.cmbDMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDMS.BackColor = System.Drawing.SystemColors.Control
        Me.cmbDMS.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDMS.ForeColor = System.Drawing.Color.Blue
        Me.cmbDMS.Location = New System.Drawing.Point(625, 304)
        Me.cmbDMS.Name = "cmbDMS"
        Me.cmbDMS.Size = New System.Drawing.Size(104, 48)
        Me.cmbDMS.TabIndex = 20
        Me.cmbDMS.TabStop = False
        Me.cmbDMS.Text = "DMS"
        Me.cmbDMS.UseVisualStyleBackColor = True
        '
        'cmbExp
        '
        Me.cmbExp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbExp.BackColor = System.Drawing.SystemColors.Control
        Me.cmbExp.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExp.ForeColor = System.Drawing.Color.Blue
        Me.cmbExp.Location = New System.Drawing.Point(505, 478)
        Me.cmbExp.Name = "cmbExp"
        Me.cmbExp.Size = New System.Drawing.Size(104, 48)
        Me.cmbExp.TabIndex = 21
        Me.cmbExp.TabStop = False
        Me.cmbExp.Text = "Exp"
        Me.cmbExp.UseVisualStyleBackColor = True
        '
        'cmbPoint
        '
        Me.cmbPoint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPoint.BackColor = System.Drawing.SystemColors.Control
        Me.cmbPoint.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPoint.ForeColor = System.Drawing.Color.Blue
        Me.cmbPoint.Location = New System.Drawing.Point(385, 478)
        Me.cmbPoint.Name = "cmbPoint"
        Me.cmbPoint.Size = New System.Drawing.Size(104, 48)
        Me.cmbPoint.TabIndex = 25
        Me.cmbPoint.TabStop = False
        Me.cmbPoint.Text = "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmbPoint.UseVisualStyleBackColor = True
        '
        'cmbNum3
        '
        Me.cmbNum3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum3.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum3.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum3.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum3.Location = New System.Drawing.Point(505, 420)
        Me.cmbNum3.Name = "cmbNum3"
        Me.cmbNum3.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum3.TabIndex = 29
        Me.cmbNum3.TabStop = False
        Me.cmbNum3.Text = "3"
        Me.cmbNum3.UseVisualStyleBackColor = True
        '
        'cmbNum2
        '
        Me.cmbNum2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum2.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum2.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum2.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum2.Location = New System.Drawing.Point(385, 420)
        Me.cmbNum2.Name = "cmbNum2"
        Me.cmbNum2.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum2.TabIndex = 30
        Me.cmbNum2.TabStop = False
        Me.cmbNum2.Text = "2"
        Me.cmbNum2.UseVisualStyleBackColor = True
        '
        'cmbMemoReCall
        '
        Me.cmbMemoReCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoReCall.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoReCall.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoReCall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMemoReCall.Location = New System.Drawing.Point(25, 420)
        Me.cmbMemoReCall.Name = "cmbMemoReCall"
        Me.cmbMemoReCall.Size = New System.Drawing.Size(104, 48)
        Me.cmbMemoReCall.TabIndex = 31
        Me.cmbMemoReCall.TabStop = False
        Me.cmbMemoReCall.Text = "MR"
        Me.cmbMemoReCall.UseVisualStyleBackColor = True
        '
        'cmbClearEntry
        '
        Me.cmbClearEntry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbClearEntry.BackColor = System.Drawing.SystemColors.Control
        Me.cmbClearEntry.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClearEntry.ForeColor = System.Drawing.Color.Red
        Me.cmbClearEntry.Location = New System.Drawing.Point(625, 244)
        Me.cmbClearEntry.Name = "cmbClearEntry"
        Me.cmbClearEntry.Size = New System.Drawing.Size(104, 48)
        Me.cmbClearEntry.TabIndex = 26
        Me.cmbClearEntry.TabStop = False
        Me.cmbClearEntry.Text = "CE"
        Me.cmbClearEntry.UseVisualStyleBackColor = True
        '
        'cmbBack
        '
        Me.cmbBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbBack.BackColor = System.Drawing.SystemColors.Control
        Me.cmbBack.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBack.ForeColor = System.Drawing.Color.Red
        Me.cmbBack.Location = New System.Drawing.Point(505, 244)
        Me.cmbBack.Name = "cmbBack"
        Me.cmbBack.Size = New System.Drawing.Size(104, 48)
        Me.cmbBack.TabIndex = 27
        Me.cmbBack.TabStop = False
        Me.cmbBack.Text = "Back"
        Me.cmbBack.UseVisualStyleBackColor = True
        '
        'cmbMultipl
        '
        Me.cmbMultipl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMultipl.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMultipl.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMultipl.Location = New System.Drawing.Point(625, 362)
        Me.cmbMultipl.Name = "cmbMultipl"
        Me.cmbMultipl.Size = New System.Drawing.Size(104, 48)
        Me.cmbMultipl.TabIndex = 28
        Me.cmbMultipl.TabStop = False
        Me.cmbMultipl.Text = "＊"
        Me.cmbMultipl.UseVisualStyleBackColor = True
        '
        'cmbNum9
        '
        Me.cmbNum9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum9.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum9.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum9.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum9.Location = New System.Drawing.Point(505, 304)
        Me.cmbNum9.Name = "cmbNum9"
        Me.cmbNum9.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum9.TabIndex = 9
        Me.cmbNum9.TabStop = False
        Me.cmbNum9.Text = "9"
        Me.cmbNum9.UseVisualStyleBackColor = True
        '
        'cmbNum8
        '
        Me.cmbNum8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum8.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum8.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum8.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum8.Location = New System.Drawing.Point(385, 304)
        Me.cmbNum8.Name = "cmbNum8"
        Me.cmbNum8.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum8.TabIndex = 10
        Me.cmbNum8.TabStop = False
        Me.cmbNum8.Text = "8"
        Me.cmbNum8.UseVisualStyleBackColor = True
        '
        'cmbNum7
        '
        Me.cmbNum7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum7.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum7.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum7.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum7.Location = New System.Drawing.Point(265, 304)
        Me.cmbNum7.Name = "cmbNum7"
        Me.cmbNum7.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum7.TabIndex = 11
        Me.cmbNum7.TabStop = False
        Me.cmbNum7.Text = "7"
        Me.cmbNum7.UseVisualStyleBackColor = True
        '
        'cmbNum6
        '
        Me.cmbNum6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum6.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum6.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum6.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum6.Location = New System.Drawing.Point(505, 362)
        Me.cmbNum6.Name = "cmbNum6"
        Me.cmbNum6.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum6.TabIndex = 6
        Me.cmbNum6.TabStop = False
        Me.cmbNum6.Text = "6"
        Me.cmbNum6.UseVisualStyleBackColor = True
        '
        'cmbNum5
        '
        Me.cmbNum5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum5.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum5.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum5.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum5.Location = New System.Drawing.Point(385, 362)
        Me.cmbNum5.Name = "cmbNum5"
        Me.cmbNum5.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum5.TabIndex = 7
        Me.cmbNum5.TabStop = False
        Me.cmbNum5.Text = "5"
        Me.cmbNum5.UseVisualStyleBackColor = True
        '
        'cmbNum4
        '
        Me.cmbNum4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum4.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum4.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum4.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum4.Location = New System.Drawing.Point(265, 362)
        Me.cmbNum4.Name = "cmbNum4"
        Me.cmbNum4.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum4.TabIndex = 8
        Me.cmbNum4.TabStop = False
        Me.cmbNum4.Text = "4"
        Me.cmbNum4.UseVisualStyleBackColor = True
        '
        'cmbNum1
        '
        Me.cmbNum1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum1.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum1.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum1.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum1.Location = New System.Drawing.Point(265, 420)
        Me.cmbNum1.Name = "cmbNum1"
        Me.cmbNum1.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum1.TabIndex = 12
        Me.cmbNum1.TabStop = False
        Me.cmbNum1.Text = "1"
        Me.cmbNum1.UseVisualStyleBackColor = True
        '
        'cmbMemoClear
        '
        Me.cmbMemoClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoClear.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoClear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMemoClear.Location = New System.Drawing.Point(25, 362)
        Me.cmbMemoClear.Name = "cmbMemoClear"
        Me.cmbMemoClear.Size = New System.Drawing.Size(104, 48)
        Me.cmbMemoClear.TabIndex = 16
        Me.cmbMemoClear.TabStop = False
        Me.cmbMemoClear.Text = "MC"
        Me.cmbMemoClear.UseVisualStyleBackColor = True
        '
        'cmbMemoPlus
        '
        Me.cmbMemoPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMemoPlus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMemoPlus.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMemoPlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMemoPlus.Location = New System.Drawing.Point(25, 478)
        Me.cmbMemoPlus.Name = "cmbMemoPlus"
        Me.cmbMemoPlus.Size = New System.Drawing.Size(104, 48)
        Me.cmbMemoPlus.TabIndex = 17
        Me.cmbMemoPlus.TabStop = False
        Me.cmbMemoPlus.Text = "M+"
        Me.cmbMemoPlus.UseVisualStyleBackColor = True
        '
        'cmbNum0
        '
        Me.cmbNum0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNum0.BackColor = System.Drawing.SystemColors.Control
        Me.cmbNum0.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNum0.ForeColor = System.Drawing.Color.Blue
        Me.cmbNum0.Location = New System.Drawing.Point(265, 478)
        Me.cmbNum0.Name = "cmbNum0"
        Me.cmbNum0.Size = New System.Drawing.Size(104, 48)
        Me.cmbNum0.TabIndex = 18
        Me.cmbNum0.TabStop = False
        Me.cmbNum0.Text = "0"
        Me.cmbNum0.UseVisualStyleBackColor = True
        '
        'cmb1ByNum
        '
        Me.cmb1ByNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmb1ByNum.BackColor = System.Drawing.SystemColors.Control
        Me.cmb1ByNum.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1ByNum.ForeColor = System.Drawing.Color.Blue
        Me.cmb1ByNum.Location = New System.Drawing.Point(145, 304)
        Me.cmb1ByNum.Name = "cmb1ByNum"
        Me.cmb1ByNum.Size = New System.Drawing.Size(104, 48)
        Me.cmb1ByNum.TabIndex = 13
        Me.cmb1ByNum.TabStop = False
        Me.cmb1ByNum.Text = "1/x"
        Me.cmb1ByNum.UseVisualStyleBackColor = True
        '
        'cmbClear
        '
        Me.cmbClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmbClear.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClear.ForeColor = System.Drawing.Color.Red
        Me.cmbClear.Location = New System.Drawing.Point(745, 244)
        Me.cmbClear.Name = "cmbClear"
        Me.cmbClear.Size = New System.Drawing.Size(104, 48)
        Me.cmbClear.TabIndex = 14
        Me.cmbClear.TabStop = False
        Me.cmbClear.Text = "C"
        Me.cmbClear.UseVisualStyleBackColor = True
        '
        'cmbPlusMinus
        '
        Me.cmbPlusMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPlusMinus.BackColor = System.Drawing.SystemColors.Control
        Me.cmbPlusMinus.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlusMinus.ForeColor = System.Drawing.Color.Blue
        Me.cmbPlusMinus.Location = New System.Drawing.Point(145, 362)
        Me.cmbPlusMinus.Name = "cmbPlusMinus"
        Me.cmbPlusMinus.Size = New System.Drawing.Size(104, 48)
        Me.cmbPlusMinus.TabIndex = 15
        Me.cmbPlusMinus.TabStop = False
        Me.cmbPlusMinus.Text = "+/-"
        Me.cmbPlusMinus.UseVisualStyleBackColor = True
        '
        'cmbRoot
        '
        Me.cmbRoot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRoot.BackColor = System.Drawing.SystemColors.Control
        Me.cmbRoot.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRoot.Location = New System.Drawing.Point(745, 304)
        Me.cmbRoot.Name = "cmbRoot"
        Me.cmbRoot.Size = New System.Drawing.Size(104, 48)
        Me.cmbRoot.TabIndex = 32
        Me.cmbRoot.TabStop = False
        Me.cmbRoot.Text = "√"
        Me.cmbRoot.UseVisualStyleBackColor = True
        '
        'cmbx2
        '
        Me.cmbx2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbx2.BackColor = System.Drawing.SystemColors.Control
        Me.cmbx2.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx2.Location = New System.Drawing.Point(145, 420)
        Me.cmbx2.Name = "cmbx2"
        Me.cmbx2.Size = New System.Drawing.Size(104, 48)
        Me.cmbx2.TabIndex = 33
        Me.cmbx2.TabStop = False
        Me.cmbx2.Text = "x^2"
        Me.cmbx2.UseVisualStyleBackColor = True
        '
        'cmbRParenthesis
        '
        Me.cmbRParenthesis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRParenthesis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRParenthesis.Location = New System.Drawing.Point(655, 530)
        Me.cmbRParenthesis.Name = "cmbRParenthesis"
        Me.cmbRParenthesis.Size = New System.Drawing.Size(30, 20)
        Me.cmbRParenthesis.TabIndex = 48
        Me.cmbRParenthesis.TabStop = False
        Me.cmbRParenthesis.Text = ")"
        Me.cmbRParenthesis.UseVisualStyleBackColor = True
        Me.cmbRParenthesis.Visible = False
        '
        'cmbLParenthesis
        '
        Me.cmbLParenthesis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbLParenthesis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLParenthesis.Location = New System.Drawing.Point(628, 531)
        Me.cmbLParenthesis.Name = "cmbLParenthesis"
        Me.cmbLParenthesis.Size = New System.Drawing.Size(30, 20)
        Me.cmbLParenthesis.TabIndex = 49
        Me.cmbLParenthesis.TabStop = False
        Me.cmbLParenthesis.Text = "("
        Me.cmbLParenthesis.UseVisualStyleBackColor = True
        Me.cmbLParenthesis.Visible = False
        '
        'cmbLog
        '
        Me.cmbLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbLog.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLog.Location = New System.Drawing.Point(595, 531)
        Me.cmbLog.Name = "cmbLog"
        Me.cmbLog.Size = New System.Drawing.Size(39, 20)
        Me.cmbLog.TabIndex = 47
        Me.cmbLog.TabStop = False
        Me.cmbLog.Text = "Log"
        Me.cmbLog.UseVisualStyleBackColor = True
        Me.cmbLog.Visible = False
        '
        'cmbLn
        '
        Me.cmbLn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbLn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLn.Location = New System.Drawing.Point(570, 531)
        Me.cmbLn.Name = "cmbLn"
        Me.cmbLn.Size = New System.Drawing.Size(30, 20)
        Me.cmbLn.TabIndex = 45
        Me.cmbLn.TabStop = False
        Me.cmbLn.Text = "Ln"
        Me.cmbLn.UseVisualStyleBackColor = True
        Me.cmbLn.Visible = False
        '
        'cmbEx
        '
        Me.cmbEx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbEx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEx.Location = New System.Drawing.Point(538, 531)
        Me.cmbEx.Name = "cmbEx"
        Me.cmbEx.Size = New System.Drawing.Size(37, 20)
        Me.cmbEx.TabIndex = 46
        Me.cmbEx.TabStop = False
        Me.cmbEx.Text = "e^x"
        Me.cmbEx.UseVisualStyleBackColor = True
        Me.cmbEx.Visible = False
        '
        'cmbMod
        '
        Me.cmbMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbMod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMod.Location = New System.Drawing.Point(505, 531)
        Me.cmbMod.Name = "cmbMod"
        Me.cmbMod.Size = New System.Drawing.Size(37, 20)
        Me.cmbMod.TabIndex = 53
        Me.cmbMod.TabStop = False
        Me.cmbMod.Text = "Mod"
        Me.cmbMod.UseVisualStyleBackColor = True
        Me.cmbMod.Visible = False
        '
        'cmbPai
        '
        Me.cmbPai.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPai.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPai.Location = New System.Drawing.Point(459, 531)
        Me.cmbPai.Name = "cmbPai"
        Me.cmbPai.Size = New System.Drawing.Size(30, 20)
        Me.cmbPai.TabIndex = 54
        Me.cmbPai.TabStop = False
        Me.cmbPai.Text = "Pai"
        Me.cmbPai.UseVisualStyleBackColor = True
        Me.cmbPai.Visible = False
        '
        'cmbFix
        '
        Me.cmbFix.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbFix.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFix.Location = New System.Drawing.Point(429, 531)
        Me.cmbFix.Name = "cmbFix"
        Me.cmbFix.Size = New System.Drawing.Size(30, 20)
        Me.cmbFix.TabIndex = 52
        Me.cmbFix.TabStop = False
        Me.cmbFix.Text = "Fix"
        Me.cmbFix.UseVisualStyleBackColor = True
        Me.cmbFix.Visible = False
        '
        'cmbTanh
        '
        Me.cmbTanh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbTanh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTanh.Location = New System.Drawing.Point(394, 531)
        Me.cmbTanh.Name = "cmbTanh"
        Me.cmbTanh.Size = New System.Drawing.Size(39, 20)
        Me.cmbTanh.TabIndex = 50
        Me.cmbTanh.TabStop = False
        Me.cmbTanh.Text = "Tanh"
        Me.cmbTanh.UseVisualStyleBackColor = True
        Me.cmbTanh.Visible = False
        '
        'cmbCosh
        '
        Me.cmbCosh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCosh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCosh.Location = New System.Drawing.Point(359, 531)
        Me.cmbCosh.Name = "cmbCosh"
        Me.cmbCosh.Size = New System.Drawing.Size(41, 20)
        Me.cmbCosh.TabIndex = 51
        Me.cmbCosh.TabStop = False
        Me.cmbCosh.Text = "Cosh"
        Me.cmbCosh.UseVisualStyleBackColor = True
        Me.cmbCosh.Visible = False
        '
        'cmbRound
        '
        Me.cmbRound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbRound.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRound.Location = New System.Drawing.Point(275, 531)
        Me.cmbRound.Name = "cmbRound"
        Me.cmbRound.Size = New System.Drawing.Size(49, 20)
        Me.cmbRound.TabIndex = 44
        Me.cmbRound.TabStop = False
        Me.cmbRound.Text = "Round"
        Me.cmbRound.UseVisualStyleBackColor = True
        Me.cmbRound.Visible = False
        '
        'cmbTan
        '
        Me.cmbTan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbTan.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTan.Location = New System.Drawing.Point(243, 531)
        Me.cmbTan.Name = "cmbTan"
        Me.cmbTan.Size = New System.Drawing.Size(36, 20)
        Me.cmbTan.TabIndex = 37
        Me.cmbTan.TabStop = False
        Me.cmbTan.Text = "Tan"
        Me.cmbTan.UseVisualStyleBackColor = True
        Me.cmbTan.Visible = False
        '
        'cmbCos
        '
        Me.cmbCos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbCos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCos.Location = New System.Drawing.Point(207, 531)
        Me.cmbCos.Name = "cmbCos"
        Me.cmbCos.Size = New System.Drawing.Size(42, 20)
        Me.cmbCos.TabIndex = 38
        Me.cmbCos.TabStop = False
        Me.cmbCos.Text = "Cos"
        Me.cmbCos.UseVisualStyleBackColor = True
        Me.cmbCos.Visible = False
        '
        'cmbAbs
        '
        Me.cmbAbs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbAbs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAbs.Location = New System.Drawing.Point(133, 531)
        Me.cmbAbs.Name = "cmbAbs"
        Me.cmbAbs.Size = New System.Drawing.Size(45, 20)
        Me.cmbAbs.TabIndex = 36
        Me.cmbAbs.TabStop = False
        Me.cmbAbs.Text = "Abs"
        Me.cmbAbs.UseVisualStyleBackColor = True
        Me.cmbAbs.Visible = False
        '
        'cmbxy
        '
        Me.cmbxy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbxy.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbxy.Location = New System.Drawing.Point(88, 531)
        Me.cmbxy.Name = "cmbxy"
        Me.cmbxy.Size = New System.Drawing.Size(41, 20)
        Me.cmbxy.TabIndex = 34
        Me.cmbxy.TabStop = False
        Me.cmbxy.Text = "x^y"
        Me.cmbxy.UseVisualStyleBackColor = True
        Me.cmbxy.Visible = False
        '
        'cmb3Root
        '
        Me.cmb3Root.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmb3Root.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb3Root.Location = New System.Drawing.Point(62, 531)
        Me.cmb3Root.Name = "cmb3Root"
        Me.cmb3Root.Size = New System.Drawing.Size(30, 20)
        Me.cmb3Root.TabIndex = 35
        Me.cmb3Root.TabStop = False
        Me.cmb3Root.Text = "3√"
        Me.cmb3Root.UseVisualStyleBackColor = True
        Me.cmb3Root.Visible = False
        '
        'cmbx3
        '
        Me.cmbx3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbx3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx3.Location = New System.Drawing.Point(26, 531)
        Me.cmbx3.Name = "cmbx3"
        Me.cmbx3.Size = New System.Drawing.Size(40, 20)
        Me.cmbx3.TabIndex = 43
        Me.cmbx3.TabStop = False
        Me.cmbx3.Text = "x^3"
        Me.cmbx3.UseVisualStyleBackColor = True
        Me.cmbx3.Visible = False
        '
        'cmbFactorial
        '
        Me.cmbFactorial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbFactorial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFactorial.Location = New System.Drawing.Point(486, 531)
        Me.cmbFactorial.Name = "cmbFactorial"
        Me.cmbFactorial.Size = New System.Drawing.Size(30, 20)
        Me.cmbFactorial.TabIndex = 41
        Me.cmbFactorial.TabStop = False
        Me.cmbFactorial.Text = "x!"
        Me.cmbFactorial.UseVisualStyleBackColor = True
        Me.cmbFactorial.Visible = False
        '
        'cmbSinh
        '
        Me.cmbSinh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSinh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSinh.Location = New System.Drawing.Point(320, 531)
        Me.cmbSinh.Name = "cmbSinh"
        Me.cmbSinh.Size = New System.Drawing.Size(49, 20)
        Me.cmbSinh.TabIndex = 39
        Me.cmbSinh.TabStop = False
        Me.cmbSinh.Text = "Sinh"
        Me.cmbSinh.UseVisualStyleBackColor = True
        Me.cmbSinh.Visible = False
        '
        'cmbSin
        '
        Me.cmbSin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSin.Location = New System.Drawing.Point(174, 531)
        Me.cmbSin.Name = "cmbSin"
        Me.cmbSin.Size = New System.Drawing.Size(39, 20)
        Me.cmbSin.TabIndex = 40
        Me.cmbSin.TabStop = False
        Me.cmbSin.Text = "Sin"
        Me.cmbSin.UseVisualStyleBackColor = True
        Me.cmbSin.Visible = False
        '
        'cmbFunctions
        '
        Me.cmbFunctions.AccessibleDescription = "aaaaaaaaaaaa"
        Me.cmbFunctions.AccessibleName = ""
        Me.cmbFunctions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbFunctions.BackColor = System.Drawing.SystemColors.Control
        Me.cmbFunctions.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFunctions.Location = New System.Drawing.Point(145, 478)
        Me.cmbFunctions.Name = "cmbFunctions"
        Me.cmbFunctions.Size = New System.Drawing.Size(104, 48)
        Me.cmbFunctions.TabIndex = 55
        Me.cmbFunctions.TabStop = False
        Me.cmbFunctions.Text = "Functions"
        Me.cmbFunctions.UseMnemonic = False
        Me.cmbFunctions.UseVisualStyleBackColor = True
        '
        'lbMode
        '
        Me.lbMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbMode.BackColor = System.Drawing.Color.White
        Me.lbMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbMode.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbMode.ForeColor = System.Drawing.Color.Teal
        Me.lbMode.Location = New System.Drawing.Point(145, 264)
        Me.lbMode.Name = "lbMode"
        Me.lbMode.Size = New System.Drawing.Size(102, 29)
        Me.lbMode.TabIndex = 58
        Me.lbMode.Text = "逐次計算"
        Me.lbMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbDigits0
        '
        Me.lbDigits0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbDigits0.AutoSize = True
        Me.lbDigits0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbDigits0.Location = New System.Drawing.Point(270, 246)
        Me.lbDigits0.Name = "lbDigits0"
        Me.lbDigits0.Size = New System.Drawing.Size(63, 13)
        Me.lbDigits0.TabIndex = 59
        Me.lbDigits0.Text = "表示桁数"
        '
        'lbAngle0
        '
        Me.lbAngle0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbAngle0.AutoSize = True
        Me.lbAngle0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbAngle0.Location = New System.Drawing.Point(389, 246)
        Me.lbAngle0.Name = "lbAngle0"
        Me.lbAngle0.Size = New System.Drawing.Size(77, 13)
        Me.lbAngle0.TabIndex = 60
        Me.lbAngle0.Text = "角度の単位"
        '
        'lbMaker
        '
        Me.lbMaker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbMaker.AutoSize = True
        Me.lbMaker.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaker.ForeColor = System.Drawing.Color.DimGray
        Me.lbMaker.Location = New System.Drawing.Point(770, 536)
        Me.lbMaker.Name = "lbMaker"
        Me.lbMaker.Size = New System.Drawing.Size(74, 19)
        Me.lbMaker.TabIndex = 63
        Me.lbMaker.Text = "DrateRia "
        '
        'cbInverse
        '
        Me.cbInverse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbInverse.AutoSize = True
        Me.cbInverse.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbInverse.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbInverse.Location = New System.Drawing.Point(27, 301)
        Me.cbInverse.Name = "cbInverse"
        Me.cbInverse.Size = New System.Drawing.Size(68, 17)
        Me.cbInverse.TabIndex = 64
        Me.cbInverse.TabStop = False
        Me.cbInverse.Text = "逆関数"
        Me.cbInverse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cbInverse.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.電卓の形と色ToolStripMenuItem, Me.計算の基本ToolStripMenuItem, Me.計算履歴ToolStripMenuItem, Me.ヘルプToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(862, 26)
        Me.MenuStrip1.TabIndex = 66
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '電卓の形と色ToolStripMenuItem
        '
        Me.電卓の形と色ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.電卓の形式ToolStripMenuItem, Me.普通の電卓ToolStripMenuItem, Me.キーボード専用ToolStripMenuItem, Me.サイズ変更ToolStripMenuItem, Me.色指定フォームToolStripMenuItem, Me.直接色を指定ToolStripMenuItem})
        Me.電卓の形と色ToolStripMenuItem.Name = "電卓の形と色ToolStripMenuItem"
        Me.電卓の形と色ToolStripMenuItem.ShowShortcutKeys = False
        Me.電卓の形と色ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.電卓の形と色ToolStripMenuItem.Text = "電卓の形と色(Ctrl+G)"
        '
        '電卓の形式ToolStripMenuItem
        '
        Me.電卓の形式ToolStripMenuItem.Name = "電卓の形式ToolStripMenuItem"
        Me.電卓の形式ToolStripMenuItem.ShowShortcutKeys = False
        Me.電卓の形式ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.電卓の形式ToolStripMenuItem.Text = "電卓の形式 "
        '
        '普通の電卓ToolStripMenuItem
        '
        Me.普通の電卓ToolStripMenuItem.Name = "普通の電卓ToolStripMenuItem"
        Me.普通の電卓ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.普通の電卓ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.普通の電卓ToolStripMenuItem.Text = "   普通の電卓"
        '
        'キーボード専用ToolStripMenuItem
        '
        Me.キーボード専用ToolStripMenuItem.Name = "キーボード専用ToolStripMenuItem"
        Me.キーボード専用ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.キーボード専用ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.キーボード専用ToolStripMenuItem.Text = "   キーボード専用"
        '
        'サイズ変更ToolStripMenuItem
        '
        Me.サイズ変更ToolStripMenuItem.Name = "サイズ変更ToolStripMenuItem"
        Me.サイズ変更ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.サイズ変更ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.サイズ変更ToolStripMenuItem.Text = "サイズ変更"
        '
        '色指定フォームToolStripMenuItem
        '
        Me.色指定フォームToolStripMenuItem.Name = "色指定フォームToolStripMenuItem"
        Me.色指定フォームToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.色指定フォームToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.色指定フォームToolStripMenuItem.Text = "色指定フォーム"
        '
        '直接色を指定ToolStripMenuItem
        '
        Me.直接色を指定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.白ToolStripMenuItem, Me.赤ToolStripMenuItem, Me.黒ToolStripMenuItem, Me.青ToolStripMenuItem, Me.シアンToolStripMenuItem, Me.浅黄ToolStripMenuItem, Me.ピンクToolStripMenuItem, Me.緑ToolStripMenuItem, Me.黄ToolStripMenuItem, Me.藤ToolStripMenuItem})
        Me.直接色を指定ToolStripMenuItem.Name = "直接色を指定ToolStripMenuItem"
        Me.直接色を指定ToolStripMenuItem.ShowShortcutKeys = False
        Me.直接色を指定ToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.直接色を指定ToolStripMenuItem.Text = "直接色を指定する"
        '
        '白ToolStripMenuItem
        '
        Me.白ToolStripMenuItem.Name = "白ToolStripMenuItem"
        Me.白ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.白ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.白ToolStripMenuItem.Text = "白"
        '
        '赤ToolStripMenuItem
        '
        Me.赤ToolStripMenuItem.Name = "赤ToolStripMenuItem"
        Me.赤ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.赤ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.赤ToolStripMenuItem.Text = "赤"
        '
        '黒ToolStripMenuItem
        '
        Me.黒ToolStripMenuItem.Name = "黒ToolStripMenuItem"
        Me.黒ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.黒ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.黒ToolStripMenuItem.Text = "黒"
        '
        '青ToolStripMenuItem
        '
        Me.青ToolStripMenuItem.Name = "青ToolStripMenuItem"
        Me.青ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.青ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.青ToolStripMenuItem.Text = "青"
        '
        'シアンToolStripMenuItem
        '
        Me.シアンToolStripMenuItem.Name = "シアンToolStripMenuItem"
        Me.シアンToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.シアンToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.シアンToolStripMenuItem.Text = "シアン"
        '
        '浅黄ToolStripMenuItem
        '
        Me.浅黄ToolStripMenuItem.Name = "浅黄ToolStripMenuItem"
        Me.浅黄ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.浅黄ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.浅黄ToolStripMenuItem.Text = "浅黄"
        '
        'ピンクToolStripMenuItem
        '
        Me.ピンクToolStripMenuItem.Name = "ピンクToolStripMenuItem"
        Me.ピンクToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.ピンクToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ピンクToolStripMenuItem.Text = "ピンク"
        '
        '緑ToolStripMenuItem
        '
        Me.緑ToolStripMenuItem.Name = "緑ToolStripMenuItem"
        Me.緑ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.緑ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.緑ToolStripMenuItem.Text = "緑"
        '
        '黄ToolStripMenuItem
        '
        Me.黄ToolStripMenuItem.Name = "黄ToolStripMenuItem"
        Me.黄ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.黄ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.黄ToolStripMenuItem.Text = "黄"
        '
        '藤ToolStripMenuItem
        '
        Me.藤ToolStripMenuItem.Name = "藤ToolStripMenuItem"
        Me.藤ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.藤ToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.藤ToolStripMenuItem.Text = "藤"
        '
        '計算の基本ToolStripMenuItem
        '
        Me.計算の基本ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.計算モードToolStripMenuItem, Me.逐次計算ToolStripMenuItem, Me.数式計算ToolStripMenuItem, Me.表示桁数ToolStripMenuItem, Me.有効８桁ToolStripMenuItem, Me.有効１０桁ToolStripMenuItem, Me.有効１２桁ToolStripMenuItem, Me.角度の単位ToolStripMenuItem, Me.DegreeToolStripMenuItem, Me.RadianToolStripMenuItem, Me.GradianToolStripMenuItem})
        Me.計算の基本ToolStripMenuItem.Name = "計算の基本ToolStripMenuItem"
        Me.計算の基本ToolStripMenuItem.ShowShortcutKeys = False
        Me.計算の基本ToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.計算の基本ToolStripMenuItem.Text = "計算の基本(Ctrl+D)"
        '
        '計算モードToolStripMenuItem
        '
        Me.計算モードToolStripMenuItem.Name = "計算モードToolStripMenuItem"
        Me.計算モードToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.計算モードToolStripMenuItem.Text = "計算モード "
        '
        '逐次計算ToolStripMenuItem
        '
        Me.逐次計算ToolStripMenuItem.Name = "逐次計算ToolStripMenuItem"
        Me.逐次計算ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.逐次計算ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.逐次計算ToolStripMenuItem.Text = "   逐次計算"
        '
        '数式計算ToolStripMenuItem
        '
        Me.数式計算ToolStripMenuItem.Name = "数式計算ToolStripMenuItem"
        Me.数式計算ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.数式計算ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.数式計算ToolStripMenuItem.Text = "   数式計算"
        '
        '表示桁数ToolStripMenuItem
        '
        Me.表示桁数ToolStripMenuItem.Name = "表示桁数ToolStripMenuItem"
        Me.表示桁数ToolStripMenuItem.ShowShortcutKeys = False
        Me.表示桁数ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.表示桁数ToolStripMenuItem.Text = "表示桁数 "
        '
        '有効８桁ToolStripMenuItem
        '
        Me.有効８桁ToolStripMenuItem.Name = "有効８桁ToolStripMenuItem"
        Me.有効８桁ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.有効８桁ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.有効８桁ToolStripMenuItem.Text = "    ８桁表示"
        '
        '有効１０桁ToolStripMenuItem
        '
        Me.有効１０桁ToolStripMenuItem.Name = "有効１０桁ToolStripMenuItem"
        Me.有効１０桁ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.有効１０桁ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.有効１０桁ToolStripMenuItem.Text = "   １０桁表示"
        '
        '有効１２桁ToolStripMenuItem
        '
        Me.有効１２桁ToolStripMenuItem.Name = "有効１２桁ToolStripMenuItem"
        Me.有効１２桁ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.有効１２桁ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.有効１２桁ToolStripMenuItem.Text = "   １２桁表示"
        '
        '角度の単位ToolStripMenuItem
        '
        Me.角度の単位ToolStripMenuItem.Name = "角度の単位ToolStripMenuItem"
        Me.角度の単位ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.角度の単位ToolStripMenuItem.ShowShortcutKeys = False
        Me.角度の単位ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.角度の単位ToolStripMenuItem.Text = "角度の単位"
        '
        'DegreeToolStripMenuItem
        '
        Me.DegreeToolStripMenuItem.Name = "DegreeToolStripMenuItem"
        Me.DegreeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DegreeToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.DegreeToolStripMenuItem.Text = "   Degree"
        '
        'RadianToolStripMenuItem
        '
        Me.RadianToolStripMenuItem.Name = "RadianToolStripMenuItem"
        Me.RadianToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RadianToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.RadianToolStripMenuItem.Text = "   Radian"
        '
        'GradianToolStripMenuItem
        '
        Me.GradianToolStripMenuItem.Name = "GradianToolStripMenuItem"
        Me.GradianToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GradianToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.GradianToolStripMenuItem.Text = "   Gradian"
        '
        '計算履歴ToolStripMenuItem
        '
        Me.計算履歴ToolStripMenuItem.Name = "計算履歴ToolStripMenuItem"
        Me.計算履歴ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.計算履歴ToolStripMenuItem.ShowShortcutKeys = False
        Me.計算履歴ToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.計算履歴ToolStripMenuItem.Text = "計算履歴(Ctrl+S)"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ヘルプの表示ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.ShowShortcutKeys = False
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(Ctrl+H)"
        '
        'ヘルプの表示ToolStripMenuItem
        '
        Me.ヘルプの表示ToolStripMenuItem.Name = "ヘルプの表示ToolStripMenuItem"
        Me.ヘルプの表示ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ヘルプの表示ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ヘルプの表示ToolStripMenuItem.Text = "ヘルプの表示"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.終了ToolStripMenuItem.ShowShortcutKeys = False
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.終了ToolStripMenuItem.Text = "終了(Ctrl+T)"
        '
        'cmbFE
        '
        Me.cmbFE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbFE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbFE.ForeColor = System.Drawing.Color.Blue
        Me.cmbFE.Location = New System.Drawing.Point(676, 529)
        Me.cmbFE.Name = "cmbFE"
        Me.cmbFE.Size = New System.Drawing.Size(36, 20)
        Me.cmbFE.TabIndex = 67
        Me.cmbFE.TabStop = False
        Me.cmbFE.Text = "F-E"
        Me.cmbFE.UseVisualStyleBackColor = True
        Me.cmbFE.Visible = False
        '
        'lbMode0
        '
        Me.lbMode0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbMode0.AutoSize = True
        Me.lbMode0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbMode0.Location = New System.Drawing.Point(151, 246)
        Me.lbMode0.Name = "lbMode0"
        Me.lbMode0.Size = New System.Drawing.Size(71, 13)
        Me.lbMode0.TabIndex = 68
        Me.lbMode0.Text = "計算モード"
        '
        'lbDigits
        '
        Me.lbDigits.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbDigits.BackColor = System.Drawing.Color.White
        Me.lbDigits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbDigits.Font = New System.Drawing.Font("HGPｺﾞｼｯｸE", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbDigits.ForeColor = System.Drawing.Color.Teal
        Me.lbDigits.Location = New System.Drawing.Point(265, 263)
        Me.lbDigits.Name = "lbDigits"
        Me.lbDigits.Size = New System.Drawing.Size(102, 29)
        Me.lbDigits.TabIndex = 69
        Me.lbDigits.Text = "10"
        Me.lbDigits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbInverse
        '
        Me.lbInverse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbInverse.BackColor = System.Drawing.Color.White
        Me.lbInverse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbInverse.Font = New System.Drawing.Font("HGPｺﾞｼｯｸE", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbInverse.ForeColor = System.Drawing.Color.Teal
        Me.lbInverse.Location = New System.Drawing.Point(27, 323)
        Me.lbInverse.Name = "lbInverse"
        Me.lbInverse.Size = New System.Drawing.Size(102, 29)
        Me.lbInverse.TabIndex = 70
        Me.lbInverse.Text = "OFF"
        Me.lbInverse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbAngle
        '
        Me.lbAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbAngle.BackColor = System.Drawing.Color.White
        Me.lbAngle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbAngle.Font = New System.Drawing.Font("HGPｺﾞｼｯｸE", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAngle.ForeColor = System.Drawing.Color.Teal
        Me.lbAngle.Location = New System.Drawing.Point(384, 263)
        Me.lbAngle.Name = "lbAngle"
        Me.lbAngle.Size = New System.Drawing.Size(102, 29)
        Me.lbAngle.TabIndex = 71
        Me.lbAngle.Text = "Radian"
        Me.lbAngle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbSize0
        '
        Me.lbSize0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbSize0.AutoSize = True
        Me.lbSize0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbSize0.Location = New System.Drawing.Point(32, 246)
        Me.lbSize0.Name = "lbSize0"
        Me.lbSize0.Size = New System.Drawing.Size(88, 13)
        Me.lbSize0.TabIndex = 73
        Me.lbSize0.Text = "現在のサイズ"
        '
        'lbSize
        '
        Me.lbSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbSize.BackColor = System.Drawing.Color.White
        Me.lbSize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSize.Font = New System.Drawing.Font("HGPｺﾞｼｯｸE", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbSize.ForeColor = System.Drawing.Color.Teal
        Me.lbSize.Location = New System.Drawing.Point(27, 264)
        Me.lbSize.Name = "lbSize"
        Me.lbSize.Size = New System.Drawing.Size(102, 29)
        Me.lbSize.TabIndex = 74
        Me.lbSize.Text = "100%"
        Me.lbSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dBigCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(862, 557)
        Me.Controls.Add(Me.lbSize)
        Me.Controls.Add(Me.lbSize0)
        Me.Controls.Add(Me.lbAngle)
        Me.Controls.Add(Me.lbInverse)
        Me.Controls.Add(Me.lbDigits)
        Me.Controls.Add(Me.lbMode0)
        Me.Controls.Add(Me.cmbFE)
        Me.Controls.Add(Me.cbInverse)
        Me.Controls.Add(Me.lbMaker)
        Me.Controls.Add(Me.lbAngle0)
        Me.Controls.Add(Me.lbDigits0)
        Me.Controls.Add(Me.lbMode)
        Me.Controls.Add(Me.cmbFunctions)
        Me.Controls.Add(Me.cmbRParenthesis)
        Me.Controls.Add(Me.cmbLParenthesis)
        Me.Controls.Add(Me.cmbLog)
        Me.Controls.Add(Me.cmbLn)
        Me.Controls.Add(Me.cmbEx)
        Me.Controls.Add(Me.cmbMod)
        Me.Controls.Add(Me.cmbPai)
        Me.Controls.Add(Me.cmbFix)
        Me.Controls.Add(Me.cmbTanh)
        Me.Controls.Add(Me.cmbCosh)
        Me.Controls.Add(Me.cmbRound)
        Me.Controls.Add(Me.cmbTan)
        Me.Controls.Add(Me.cmbCos)
        Me.Controls.Add(Me.cmbAbs)
        Me.Controls.Add(Me.cmbxy)
        Me.Controls.Add(Me.cmb3Root)
        Me.Controls.Add(Me.cmbx3)
        Me.Controls.Add(Me.cmbFactorial)
        Me.Controls.Add(Me.cmbSinh)
        Me.Controls.Add(Me.cmbSin)
        Me.Controls.Add(Me.cmbx2)
        Me.Controls.Add(Me.cmbRoot)
        Me.Controls.Add(Me.cmbEqual)
        Me.Controls.Add(Me.cmbMinus)
        Me.Controls.Add(Me.cmbPlus)
        Me.Controls.Add(Me.cmbDiv)
        Me.Controls.Add(Me.cmbDMS)
        Me.Controls.Add(Me.cmbExp)
        Me.Controls.Add(Me.cmbPoint)
        Me.Controls.Add(Me.cmbNum3)
        Me.Controls.Add(Me.cmbNum2)
        Me.Controls.Add(Me.cmbMemoReCall)
        Me.Controls.Add(Me.cmbClearEntry)
        Me.Controls.Add(Me.cmbBack)
        Me.Controls.Add(Me.cmbMultipl)
        Me.Controls.Add(Me.cmbNum9)
        Me.Controls.Add(Me.cmbNum8)
        Me.Controls.Add(Me.cmbNum7)
        Me.Controls.Add(Me.cmbNum6)
        Me.Controls.Add(Me.cmbNum5)
        Me.Controls.Add(Me.cmbNum4)
        Me.Controls.Add(Me.cmbNum1)
        Me.Controls.Add(Me.cmbMemoClear)
        Me.Controls.Add(Me.cmbMemoPlus)
        Me.Controls.Add(Me.cmbNum0)
        Me.Controls.Add(Me.cmb1ByNum)
        Me.Controls.Add(Me.cmbClear)
        Me.Controls.Add(Me.cmbPlusMinus)
        Me.Controls.Add(Me.tbFormula)
        Me.Controls.Add(Me.tbNum)
        Me.Controls.Add(Me.lbIR)
        Me.Controls.Add(Me.lbX)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "dBigCalculator"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Tag = """"""
        Me.Text = "表示の大きな電卓_VB.NET"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
