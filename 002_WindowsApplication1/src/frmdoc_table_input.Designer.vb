<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdoc_table_input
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnedit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip_Edit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.插入空行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.删除产品间的空行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除选中行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除所有空行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.清空表格ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.上移ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下移ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.复制商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_Edit.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1111, 44)
        Me.Panel1.TabIndex = 36
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(13, 12)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(260, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品档案-表格式录入"
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.BtnFind)
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 44)
        Me.Pan_find.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1111, 112)
        Me.Pan_find.TabIndex = 37
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(18, 21)
        Me.BtnFind.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(106, 54)
        Me.BtnFind.TabIndex = 2
        Me.BtnFind.Text = "1、筛选商品"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(164, 8)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(652, 98)
        Me.UC_find_windows_sp1.TabIndex = 1
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pan_btn.Location = New System.Drawing.Point(0, 599)
        Me.Pan_btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1111, 65)
        Me.Pan_btn.TabIndex = 38
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btnedit)
        Me.Panel2.Controls.Add(Me.BtnSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel2.Size = New System.Drawing.Size(1086, 61)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.IndianRed
        Me.Label1.Location = New System.Drawing.Point(636, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(315, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "列名:【序号】背景是红色的说明是有编辑过的"
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(529, 6)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(100, 49)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(421, 6)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(108, 49)
        Me.BtnHelp.TabIndex = 16
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(321, 6)
        Me.BtnDgvSet.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(100, 49)
        Me.BtnDgvSet.TabIndex = 4
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(206, 6)
        Me.BtnPrn.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(115, 49)
        Me.BtnPrn.TabIndex = 3
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnedit
        '
        Me.btnedit.AutoSize = True
        Me.btnedit.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnedit.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnedit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnedit.Location = New System.Drawing.Point(106, 6)
        Me.btnedit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnedit.Name = "btnedit"
        Me.btnedit.Size = New System.Drawing.Size(100, 49)
        Me.btnedit.TabIndex = 15
        Me.btnedit.Text = "&F 功 能▼"
        Me.btnedit.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(6, 6)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 49)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "2、保存"
        Me.BtnSave.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(0, 156)
        Me.DGV.Margin = New System.Windows.Forms.Padding(4)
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
        Me.DGV.Size = New System.Drawing.Size(1111, 443)
        Me.DGV.TabIndex = 39
        '
        'ContextMenuStrip_Edit
        '
        Me.ContextMenuStrip_Edit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看商品ToolStripMenuItem, Me.ToolStripMenuItem5, Me.插入空行ToolStripMenuItem, Me.ToolStripSeparator1, Me.删除产品间的空行ToolStripMenuItem, Me.删除选中行ToolStripMenuItem, Me.删除所有空行ToolStripMenuItem, Me.清空表格ToolStripMenuItem, Me.ToolStripSeparator2, Me.上移ToolStripMenuItem, Me.下移ToolStripMenuItem, Me.ToolStripMenuItem1, Me.复制商品ToolStripMenuItem})
        Me.ContextMenuStrip_Edit.Name = "ContextMenuStrip_Edit"
        Me.ContextMenuStrip_Edit.Size = New System.Drawing.Size(199, 244)
        '
        '查看商品ToolStripMenuItem
        '
        Me.查看商品ToolStripMenuItem.Name = "查看商品ToolStripMenuItem"
        Me.查看商品ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.查看商品ToolStripMenuItem.Text = "查看产品"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(195, 6)
        '
        '插入空行ToolStripMenuItem
        '
        Me.插入空行ToolStripMenuItem.Name = "插入空行ToolStripMenuItem"
        Me.插入空行ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.插入空行ToolStripMenuItem.Text = "插入空行"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(195, 6)
        '
        '删除产品间的空行ToolStripMenuItem
        '
        Me.删除产品间的空行ToolStripMenuItem.Name = "删除产品间的空行ToolStripMenuItem"
        Me.删除产品间的空行ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.删除产品间的空行ToolStripMenuItem.Text = "删除产品间的空行"
        '
        '删除选中行ToolStripMenuItem
        '
        Me.删除选中行ToolStripMenuItem.Name = "删除选中行ToolStripMenuItem"
        Me.删除选中行ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.删除选中行ToolStripMenuItem.Text = "删除选中行"
        '
        '删除所有空行ToolStripMenuItem
        '
        Me.删除所有空行ToolStripMenuItem.Name = "删除所有空行ToolStripMenuItem"
        Me.删除所有空行ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.删除所有空行ToolStripMenuItem.Text = "删除所有空行"
        '
        '清空表格ToolStripMenuItem
        '
        Me.清空表格ToolStripMenuItem.Name = "清空表格ToolStripMenuItem"
        Me.清空表格ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.清空表格ToolStripMenuItem.Text = "清空表格"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(195, 6)
        '
        '上移ToolStripMenuItem
        '
        Me.上移ToolStripMenuItem.Name = "上移ToolStripMenuItem"
        Me.上移ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.上移ToolStripMenuItem.Text = "上移"
        '
        '下移ToolStripMenuItem
        '
        Me.下移ToolStripMenuItem.Name = "下移ToolStripMenuItem"
        Me.下移ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.下移ToolStripMenuItem.Text = "下移"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(195, 6)
        '
        '复制商品ToolStripMenuItem
        '
        Me.复制商品ToolStripMenuItem.Name = "复制商品ToolStripMenuItem"
        Me.复制商品ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.复制商品ToolStripMenuItem.Text = "复制商品"
        '
        'frmdoc_table_input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1111, 664)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmdoc_table_input"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品档案-表格式录入"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_Edit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents btnedit As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip_Edit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查看商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 插入空行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 删除产品间的空行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除选中行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除所有空行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空表格ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 上移ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下移ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 复制商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
