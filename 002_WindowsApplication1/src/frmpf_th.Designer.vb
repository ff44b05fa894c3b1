<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmpf_th
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnLook_dj_thjd_history = New System.Windows.Forms.Button()
        Me.btndisp = New System.Windows.Forms.Button()
        Me.btnallth = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.PanMain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.显示全部行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.仅显示剩余提货数不为0的行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.仅显示剩余提货数0的行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbkhmc = New System.Windows.Forms.Label()
        Me.lbdjbh = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.Pan_btn.SuspendLayout()
        Me.PanMain.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnHelp)
        Me.Pan_btn.Controls.Add(Me.BtnDgvSet)
        Me.Pan_btn.Controls.Add(Me.BtnPrn)
        Me.Pan_btn.Controls.Add(Me.btnLook_dj_thjd_history)
        Me.Pan_btn.Controls.Add(Me.btndisp)
        Me.Pan_btn.Controls.Add(Me.btnallth)
        Me.Pan_btn.Controls.Add(Me.btnsave)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(897, 44)
        Me.Pan_btn.TabIndex = 27
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(538, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 6
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(403, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 5
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(316, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 4
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnLook_dj_thjd_history
        '
        Me.btnLook_dj_thjd_history.AutoSize = True
        Me.btnLook_dj_thjd_history.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnLook_dj_thjd_history.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLook_dj_thjd_history.Location = New System.Drawing.Point(205, 5)
        Me.btnLook_dj_thjd_history.Name = "btnLook_dj_thjd_history"
        Me.btnLook_dj_thjd_history.Size = New System.Drawing.Size(111, 30)
        Me.btnLook_dj_thjd_history.TabIndex = 3
        Me.btnLook_dj_thjd_history.Text = "查看商品提货记录"
        Me.btnLook_dj_thjd_history.UseVisualStyleBackColor = True
        '
        'btndisp
        '
        Me.btndisp.AutoSize = True
        Me.btndisp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndisp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndisp.Location = New System.Drawing.Point(142, 5)
        Me.btndisp.Name = "btndisp"
        Me.btndisp.Size = New System.Drawing.Size(63, 30)
        Me.btndisp.TabIndex = 2
        Me.btndisp.Text = "显示▼"
        Me.btndisp.UseVisualStyleBackColor = True
        '
        'btnallth
        '
        Me.btnallth.AutoSize = True
        Me.btnallth.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnallth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnallth.Location = New System.Drawing.Point(79, 5)
        Me.btnallth.Name = "btnallth"
        Me.btnallth.Size = New System.Drawing.Size(63, 30)
        Me.btnallth.TabIndex = 1
        Me.btnallth.Text = "全部提货"
        Me.btnallth.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(4, 5)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 30)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'PanMain
        '
        Me.PanMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanMain.Controls.Add(Me.LBmain)
        Me.PanMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanMain.Location = New System.Drawing.Point(0, 0)
        Me.PanMain.Name = "PanMain"
        Me.PanMain.Size = New System.Drawing.Size(897, 35)
        Me.PanMain.TabIndex = 28
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(51, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "提货"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 145)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(897, 424)
        Me.DGV.TabIndex = 29
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示全部行ToolStripMenuItem, Me.仅显示剩余提货数不为0的行ToolStripMenuItem, Me.仅显示剩余提货数0的行ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(228, 70)
        '
        '显示全部行ToolStripMenuItem
        '
        Me.显示全部行ToolStripMenuItem.Name = "显示全部行ToolStripMenuItem"
        Me.显示全部行ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.显示全部行ToolStripMenuItem.Text = "显示全部行"
        '
        '仅显示剩余提货数不为0的行ToolStripMenuItem
        '
        Me.仅显示剩余提货数不为0的行ToolStripMenuItem.Name = "仅显示剩余提货数不为0的行ToolStripMenuItem"
        Me.仅显示剩余提货数不为0的行ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.仅显示剩余提货数不为0的行ToolStripMenuItem.Text = "仅显示剩余提货数不为0的行"
        '
        '仅显示剩余提货数0的行ToolStripMenuItem
        '
        Me.仅显示剩余提货数0的行ToolStripMenuItem.Name = "仅显示剩余提货数0的行ToolStripMenuItem"
        Me.仅显示剩余提货数0的行ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.仅显示剩余提货数0的行ToolStripMenuItem.Text = "仅显示剩余提货数=0的行"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbkhmc)
        Me.Panel1.Controls.Add(Me.lbdjbh)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(897, 66)
        Me.Panel1.TabIndex = 30
        '
        'lbkhmc
        '
        Me.lbkhmc.AutoSize = True
        Me.lbkhmc.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbkhmc.Location = New System.Drawing.Point(89, 39)
        Me.lbkhmc.Name = "lbkhmc"
        Me.lbkhmc.Size = New System.Drawing.Size(0, 12)
        Me.lbkhmc.TabIndex = 3
        '
        'lbdjbh
        '
        Me.lbdjbh.AutoSize = True
        Me.lbdjbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdjbh.Location = New System.Drawing.Point(89, 16)
        Me.lbdjbh.Name = "lbdjbh"
        Me.lbdjbh.Size = New System.Drawing.Size(0, 12)
        Me.lbdjbh.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "客户："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "单据编号："
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(478, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(60, 30)
        Me.BtnHelp.TabIndex = 12
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'frmpf_th
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(897, 569)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.PanMain)
        Me.Name = "frmpf_th"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "提货"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.PanMain.ResumeLayout(False)
        Me.PanMain.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents PanMain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnallth As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents btnLook_dj_thjd_history As System.Windows.Forms.Button
    Friend WithEvents btndisp As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 显示全部行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 仅显示剩余提货数不为0的行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 仅显示剩余提货数0的行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbkhmc As System.Windows.Forms.Label
    Friend WithEvents lbdjbh As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
End Class
