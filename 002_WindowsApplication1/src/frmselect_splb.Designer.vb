<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_splb
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Optsplb = New System.Windows.Forms.RadioButton()
        Me.OptAll = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectallsplb = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Btnok = New System.Windows.Forms.Button()
        Me.ContextMenuStrip_select = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel5.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip_select.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(689, 42)
        Me.Panel5.TabIndex = 716
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "选择商品分类"
        '
        'Optsplb
        '
        Me.Optsplb.AutoSize = True
        Me.Optsplb.Location = New System.Drawing.Point(25, 41)
        Me.Optsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optsplb.Name = "Optsplb"
        Me.Optsplb.Size = New System.Drawing.Size(167, 16)
        Me.Optsplb.TabIndex = 782
        Me.Optsplb.Text = "指定表格中的部分商品类别"
        Me.Optsplb.UseVisualStyleBackColor = True
        '
        'OptAll
        '
        Me.OptAll.AutoSize = True
        Me.OptAll.Checked = True
        Me.OptAll.Location = New System.Drawing.Point(25, 20)
        Me.OptAll.Margin = New System.Windows.Forms.Padding(2)
        Me.OptAll.Name = "OptAll"
        Me.OptAll.Size = New System.Drawing.Size(95, 16)
        Me.OptAll.TabIndex = 781
        Me.OptAll.TabStop = True
        Me.OptAll.Text = "所有商品分类"
        Me.OptAll.UseVisualStyleBackColor = True
        '
        'btnsale_selectallsplb
        '
        Me.btnsale_selectallsplb.AutoSize = True
        Me.btnsale_selectallsplb.Location = New System.Drawing.Point(219, 33)
        Me.btnsale_selectallsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallsplb.Name = "btnsale_selectallsplb"
        Me.btnsale_selectallsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallsplb.TabIndex = 780
        Me.btnsale_selectallsplb.Text = "选取▼"
        Me.btnsale_selectallsplb.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(44, 159)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.Size = New System.Drawing.Size(633, 392)
        Me.dgv.TabIndex = 779
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 42)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(689, 50)
        Me.Pan_btn.TabIndex = 783
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.Btnok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(828, 46)
        Me.Panel2.TabIndex = 11
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(166, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 36)
        Me.btnclose.TabIndex = 4
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(79, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 36)
        Me.BtnPrn.TabIndex = 2
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Btnok
        '
        Me.Btnok.AutoSize = True
        Me.Btnok.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnok.Location = New System.Drawing.Point(4, 5)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(75, 36)
        Me.Btnok.TabIndex = 0
        Me.Btnok.Text = "&Y 选取"
        Me.Btnok.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip_select
        '
        Me.ContextMenuStrip_select.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选取所有行ToolStripMenuItem, Me.反向选取ToolStripMenuItem, Me.取消所有选取ToolStripMenuItem})
        Me.ContextMenuStrip_select.Name = "ContextMenuStrip_select"
        Me.ContextMenuStrip_select.Size = New System.Drawing.Size(149, 70)
        '
        '选取所有行ToolStripMenuItem
        '
        Me.选取所有行ToolStripMenuItem.Name = "选取所有行ToolStripMenuItem"
        Me.选取所有行ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.选取所有行ToolStripMenuItem.Text = "选取所有行"
        '
        '反向选取ToolStripMenuItem
        '
        Me.反向选取ToolStripMenuItem.Name = "反向选取ToolStripMenuItem"
        Me.反向选取ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.反向选取ToolStripMenuItem.Text = "反向选取"
        '
        '取消所有选取ToolStripMenuItem
        '
        Me.取消所有选取ToolStripMenuItem.Name = "取消所有选取ToolStripMenuItem"
        Me.取消所有选取ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.取消所有选取ToolStripMenuItem.Text = "取消所有选取"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.OptAll)
        Me.Panel1.Controls.Add(Me.btnsale_selectallsplb)
        Me.Panel1.Controls.Add(Me.Optsplb)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 92)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(689, 61)
        Me.Panel1.TabIndex = 785
        '
        'frmselect_splb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 563)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "frmselect_splb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择商品分类"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ContextMenuStrip_select.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Optsplb As System.Windows.Forms.RadioButton
    Friend WithEvents OptAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallsplb As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Btnok As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip_select As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
