<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProcessForm))
        Me.lbProcess = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lbMaker = New System.Windows.Forms.Label
        Me.lvProcess = New System.Windows.Forms.ListView
        Me.cHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.表示の大きな電卓へ戻るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbProcess
        '
        Me.lbProcess.AutoSize = True
        Me.lbProcess.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbProcess.Location = New System.Drawing.Point(12, 12)
        Me.lbProcess.Name = "lbProcess"
        Me.lbProcess.Size = New System.Drawing.Size(125, 22)
        Me.lbProcess.TabIndex = 0
        Me.lbProcess.Text = "計算の履歴"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(499, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "戻る (Alt+&R)"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lbMaker
        '
        Me.lbMaker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbMaker.AutoSize = True
        Me.lbMaker.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMaker.ForeColor = System.Drawing.Color.DimGray
        Me.lbMaker.Location = New System.Drawing.Point(575, 470)
        Me.lbMaker.Name = "lbMaker"
        Me.lbMaker.Size = New System.Drawing.Size(74, 19)
        Me.lbMaker.TabIndex = 65
        Me.lbMaker.Text = "DrateRia "
        '
        'lvProcess
        '
        Me.lvProcess.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvProcess.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cHeader1, Me.cHeader2, Me.cHeader3, Me.cHeader4})
        Me.lvProcess.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvProcess.Location = New System.Drawing.Point(12, 43)
        Me.lvProcess.MaximumSize = New System.Drawing.Size(1168, 677)
        Me.lvProcess.MinimumSize = New System.Drawing.Size(631, 373)
        Me.lvProcess.MultiSelect = False
        Me.lvProcess.Name = "lvProcess"
        Me.lvProcess.Size = New System.Drawing.Size(639, 424)
        Me.lvProcess.TabIndex = 2
        Me.lvProcess.UseCompatibleStateImageBehavior = False
        Me.lvProcess.View = System.Windows.Forms.View.Details
        '
        'cHeader1
        '
        Me.cHeader1.Text = "名前"
        '
        'cHeader2
        '
        Me.cHeader2.Text = "値"
        Me.cHeader2.Width = 200
        '
        'cHeader3
        '
        Me.cHeader3.Text = "指数"
        Me.cHeader3.Width = 70
        '
        'cHeader4
        '
        Me.cHeader4.Text = "変数の内容"
        Me.cHeader4.Width = 838
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.表示の大きな電卓へ戻るToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(209, 26)
        '
        '表示の大きな電卓へ戻るToolStripMenuItem
        '
        Me.表示の大きな電卓へ戻るToolStripMenuItem.Name = "表示の大きな電卓へ戻るToolStripMenuItem"
        Me.表示の大きな電卓へ戻るToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.表示の大きな電卓へ戻るToolStripMenuItem.Text = "表示の大きな電卓へ戻る"
        '
        'ProcessForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(663, 496)
        Me.Controls.Add(Me.lvProcess)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lbMaker)
        Me.Controls.Add(Me.lbProcess)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(1200, 800)
        Me.MinimumSize = New System.Drawing.Size(663, 496)
        Me.Name = "ProcessForm"
        Me.Text = "表示の大きな電卓_VB.NET_計算の履歴"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbProcess As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lbMaker As System.Windows.Forms.Label
    Friend WithEvents lvProcess As System.Windows.Forms.ListView
    Friend WithEvents cHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 表示の大きな電卓へ戻るToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
