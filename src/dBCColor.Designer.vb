<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dBCColor
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dBCColor))
        Me.lbdBCColor = New System.Windows.Forms.Label
        Me.rbColorW = New System.Windows.Forms.RadioButton
        Me.rbColorR = New System.Windows.Forms.RadioButton
        Me.rbColorD = New System.Windows.Forms.RadioButton
        Me.rbColorN = New System.Windows.Forms.RadioButton
        Me.rbColorI = New System.Windows.Forms.RadioButton
        Me.rbColorJ = New System.Windows.Forms.RadioButton
        Me.rbColorP = New System.Windows.Forms.RadioButton
        Me.rbColorG = New System.Windows.Forms.RadioButton
        Me.rbColorY = New System.Windows.Forms.RadioButton
        Me.rbColorZ = New System.Windows.Forms.RadioButton
        Me.btnReturn = New System.Windows.Forms.Button
        Me.lbMaker = New System.Windows.Forms.Label
        Me.gbColor = New System.Windows.Forms.GroupBox
        Me.gbColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbdBCColor
        '
        Me.lbdBCColor.AutoSize = True
        Me.lbdBCColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lbdBCColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbdBCColor.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbdBCColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbdBCColor.Location = New System.Drawing.Point(152, 0)
        Me.lbdBCColor.MinimumSize = New System.Drawing.Size(260, 20)
        Me.lbdBCColor.Name = "lbdBCColor"
        Me.lbdBCColor.Size = New System.Drawing.Size(260, 20)
        Me.lbdBCColor.TabIndex = 12
        Me.lbdBCColor.Text = "下のボタンで選ぶ(Alt+色番号）"
        Me.lbdBCColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbColorW
        '
        Me.rbColorW.AutoSize = True
        Me.rbColorW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbColorW.Checked = True
        Me.rbColorW.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rbColorW.Location = New System.Drawing.Point(6, 35)
        Me.rbColorW.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorW.Name = "rbColorW"
        Me.rbColorW.Size = New System.Drawing.Size(38, 25)
        Me.rbColorW.TabIndex = 13
        Me.rbColorW.TabStop = True
        Me.rbColorW.Text = "&0"
        Me.rbColorW.UseVisualStyleBackColor = False
        '
        'rbColorR
        '
        Me.rbColorR.AutoSize = True
        Me.rbColorR.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbColorR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbColorR.Location = New System.Drawing.Point(53, 35)
        Me.rbColorR.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorR.Name = "rbColorR"
        Me.rbColorR.Size = New System.Drawing.Size(38, 25)
        Me.rbColorR.TabIndex = 14
        Me.rbColorR.Text = "&1"
        Me.rbColorR.UseVisualStyleBackColor = False
        '
        'rbColorD
        '
        Me.rbColorD.AutoSize = True
        Me.rbColorD.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rbColorD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbColorD.Location = New System.Drawing.Point(97, 35)
        Me.rbColorD.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorD.Name = "rbColorD"
        Me.rbColorD.Size = New System.Drawing.Size(38, 25)
        Me.rbColorD.TabIndex = 15
        Me.rbColorD.Text = "&2"
        Me.rbColorD.UseVisualStyleBackColor = False
        '
        'rbColorN
        '
        Me.rbColorN.AutoSize = True
        Me.rbColorN.BackColor = System.Drawing.Color.Navy
        Me.rbColorN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbColorN.Location = New System.Drawing.Point(141, 35)
        Me.rbColorN.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorN.Name = "rbColorN"
        Me.rbColorN.Size = New System.Drawing.Size(38, 25)
        Me.rbColorN.TabIndex = 16
        Me.rbColorN.Text = "&3"
        Me.rbColorN.UseVisualStyleBackColor = False
        '
        'rbColorI
        '
        Me.rbColorI.AutoSize = True
        Me.rbColorI.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.rbColorI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbColorI.Location = New System.Drawing.Point(185, 35)
        Me.rbColorI.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorI.Name = "rbColorI"
        Me.rbColorI.Size = New System.Drawing.Size(38, 25)
        Me.rbColorI.TabIndex = 17
        Me.rbColorI.Text = "&4"
        Me.rbColorI.UseVisualStyleBackColor = False
        '
        'rbColorJ
        '
        Me.rbColorJ.AutoSize = True
        Me.rbColorJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.rbColorJ.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.rbColorJ.Location = New System.Drawing.Point(228, 35)
        Me.rbColorJ.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorJ.Name = "rbColorJ"
        Me.rbColorJ.Size = New System.Drawing.Size(38, 25)
        Me.rbColorJ.TabIndex = 18
        Me.rbColorJ.Text = "&5"
        Me.rbColorJ.UseVisualStyleBackColor = False
        '
        'rbColorP
        '
        Me.rbColorP.AutoSize = True
        Me.rbColorP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbColorP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rbColorP.Location = New System.Drawing.Point(271, 35)
        Me.rbColorP.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorP.Name = "rbColorP"
        Me.rbColorP.Size = New System.Drawing.Size(38, 25)
        Me.rbColorP.TabIndex = 19
        Me.rbColorP.Text = "&6"
        Me.rbColorP.UseVisualStyleBackColor = False
        '
        'rbColorG
        '
        Me.rbColorG.AutoSize = True
        Me.rbColorG.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.rbColorG.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rbColorG.Location = New System.Drawing.Point(314, 35)
        Me.rbColorG.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorG.Name = "rbColorG"
        Me.rbColorG.Size = New System.Drawing.Size(38, 25)
        Me.rbColorG.TabIndex = 20
        Me.rbColorG.Text = "&7"
        Me.rbColorG.UseVisualStyleBackColor = False
        '
        'rbColorY
        '
        Me.rbColorY.AutoSize = True
        Me.rbColorY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.rbColorY.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rbColorY.Location = New System.Drawing.Point(358, 35)
        Me.rbColorY.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorY.Name = "rbColorY"
        Me.rbColorY.Size = New System.Drawing.Size(38, 25)
        Me.rbColorY.TabIndex = 21
        Me.rbColorY.Text = "&8"
        Me.rbColorY.UseVisualStyleBackColor = False
        '
        'rbColorZ
        '
        Me.rbColorZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbColorZ.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbColorZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rbColorZ.Location = New System.Drawing.Point(402, 35)
        Me.rbColorZ.MinimumSize = New System.Drawing.Size(38, 25)
        Me.rbColorZ.Name = "rbColorZ"
        Me.rbColorZ.Size = New System.Drawing.Size(38, 25)
        Me.rbColorZ.TabIndex = 22
        Me.rbColorZ.Text = "&9"
        Me.rbColorZ.UseVisualStyleBackColor = False
        '
        'btnReturn
        '
        Me.btnReturn.AccessibleDescription = ""
        Me.btnReturn.BackColor = System.Drawing.SystemColors.Control
        Me.btnReturn.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReturn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnReturn.Location = New System.Drawing.Point(24, 109)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(176, 25)
        Me.btnReturn.TabIndex = 23
        Me.btnReturn.Text = "戻る (Alt+&R)"
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'lbMaker
        '
        Me.lbMaker.AutoSize = True
        Me.lbMaker.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaker.ForeColor = System.Drawing.Color.Gray
        Me.lbMaker.Location = New System.Drawing.Point(388, 120)
        Me.lbMaker.Name = "lbMaker"
        Me.lbMaker.Size = New System.Drawing.Size(65, 18)
        Me.lbMaker.TabIndex = 25
        Me.lbMaker.Text = "DrateRia"
        '
        'gbColor
        '
        Me.gbColor.Controls.Add(Me.rbColorW)
        Me.gbColor.Controls.Add(Me.rbColorR)
        Me.gbColor.Controls.Add(Me.rbColorD)
        Me.gbColor.Controls.Add(Me.rbColorN)
        Me.gbColor.Controls.Add(Me.rbColorI)
        Me.gbColor.Controls.Add(Me.rbColorZ)
        Me.gbColor.Controls.Add(Me.lbdBCColor)
        Me.gbColor.Controls.Add(Me.rbColorJ)
        Me.gbColor.Controls.Add(Me.rbColorY)
        Me.gbColor.Controls.Add(Me.rbColorP)
        Me.gbColor.Controls.Add(Me.rbColorG)
        Me.gbColor.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbColor.Location = New System.Drawing.Point(18, 21)
        Me.gbColor.MinimumSize = New System.Drawing.Size(448, 35)
        Me.gbColor.Name = "gbColor"
        Me.gbColor.Size = New System.Drawing.Size(448, 66)
        Me.gbColor.TabIndex = 27
        Me.gbColor.TabStop = False
        Me.gbColor.Text = "電卓の色"
        '
        'dBCColor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(483, 153)
        Me.Controls.Add(Me.gbColor)
        Me.Controls.Add(Me.lbMaker)
        Me.Controls.Add(Me.btnReturn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "dBCColor"
        Me.Text = "電卓の色指定"
        Me.gbColor.ResumeLayout(False)
        Me.gbColor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbdBCColor As System.Windows.Forms.Label
    Friend WithEvents rbColorW As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorR As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorD As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorN As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorI As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorJ As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorP As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorG As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorY As System.Windows.Forms.RadioButton
    Friend WithEvents rbColorZ As System.Windows.Forms.RadioButton
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents lbMaker As System.Windows.Forms.Label
    Friend WithEvents gbColor As System.Windows.Forms.GroupBox
End Class
