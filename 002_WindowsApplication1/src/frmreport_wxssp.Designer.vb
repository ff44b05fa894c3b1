<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_wxssp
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSet_StopFlag = New System.Windows.Forms.Button()
        Me.btncreat_cgth = New System.Windows.Forms.Button()
        Me.btndispgys = New System.Windows.Forms.Button()
        Me.btnlooksp = New System.Windows.Forms.Button()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.DTPcreat_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPcreat_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.chksp_creat_sj = New System.Windows.Forms.CheckBox()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.chksp_last_jhsj = New System.Windows.Forms.CheckBox()
        Me.chkNoDisp_NOjhsp = New System.Windows.Forms.CheckBox()
        Me.Nudday = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnselect = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.ContextMenuStripTool = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        CType(Me.Nudday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ContextMenuStripTool.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 278)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1003, 283)
        Me.DGV.TabIndex = 2
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(669, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 8
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(507, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 6
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(594, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 7
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btnSet_StopFlag)
        Me.Panel2.Controls.Add(Me.btncreat_cgth)
        Me.Panel2.Controls.Add(Me.btndispgys)
        Me.Panel2.Controls.Add(Me.btnselect)
        Me.Panel2.Controls.Add(Me.btnlooksp)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(865, 40)
        Me.Panel2.TabIndex = 0
        '
        'btnSet_StopFlag
        '
        Me.btnSet_StopFlag.AutoSize = True
        Me.btnSet_StopFlag.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSet_StopFlag.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSet_StopFlag.Location = New System.Drawing.Point(420, 5)
        Me.btnSet_StopFlag.Name = "btnSet_StopFlag"
        Me.btnSet_StopFlag.Size = New System.Drawing.Size(87, 30)
        Me.btnSet_StopFlag.TabIndex = 5
        Me.btnSet_StopFlag.Text = "&S 置商品停用"
        Me.btnSet_StopFlag.UseVisualStyleBackColor = True
        '
        'btncreat_cgth
        '
        Me.btncreat_cgth.AutoSize = True
        Me.btncreat_cgth.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncreat_cgth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreat_cgth.Location = New System.Drawing.Point(328, 5)
        Me.btncreat_cgth.Name = "btncreat_cgth"
        Me.btncreat_cgth.Size = New System.Drawing.Size(92, 30)
        Me.btncreat_cgth.TabIndex = 4
        Me.btncreat_cgth.Text = "商品退货"
        Me.btncreat_cgth.UseVisualStyleBackColor = True
        '
        'btndispgys
        '
        Me.btndispgys.AutoSize = True
        Me.btndispgys.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndispgys.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndispgys.Location = New System.Drawing.Point(229, 5)
        Me.btndispgys.Name = "btndispgys"
        Me.btndispgys.Size = New System.Drawing.Size(99, 30)
        Me.btndispgys.TabIndex = 3
        Me.btndispgys.Text = "显示商品供应商"
        Me.btndispgys.UseVisualStyleBackColor = True
        '
        'btnlooksp
        '
        Me.btnlooksp.AutoSize = True
        Me.btnlooksp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlooksp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooksp.Location = New System.Drawing.Point(79, 5)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(75, 30)
        Me.btnlooksp.TabIndex = 1
        Me.btnlooksp.Text = "&L 查看商品"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.DTPcreat_rq2)
        Me.Pan_find.Controls.Add(Me.DTPcreat_rq1)
        Me.Pan_find.Controls.Add(Me.chksp_creat_sj)
        Me.Pan_find.Controls.Add(Me.DTPrq2)
        Me.Pan_find.Controls.Add(Me.DTPrq1)
        Me.Pan_find.Controls.Add(Me.chksp_last_jhsj)
        Me.Pan_find.Controls.Add(Me.chkNoDisp_NOjhsp)
        Me.Pan_find.Controls.Add(Me.Nudday)
        Me.Pan_find.Controls.Add(Me.Label1)
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 84)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1003, 194)
        Me.Pan_find.TabIndex = 1
        '
        'DTPcreat_rq2
        '
        Me.DTPcreat_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPcreat_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPcreat_rq2.Location = New System.Drawing.Point(607, 76)
        Me.DTPcreat_rq2.Name = "DTPcreat_rq2"
        Me.DTPcreat_rq2.Size = New System.Drawing.Size(155, 21)
        Me.DTPcreat_rq2.TabIndex = 8
        '
        'DTPcreat_rq1
        '
        Me.DTPcreat_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPcreat_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPcreat_rq1.Location = New System.Drawing.Point(434, 76)
        Me.DTPcreat_rq1.Name = "DTPcreat_rq1"
        Me.DTPcreat_rq1.Size = New System.Drawing.Size(155, 21)
        Me.DTPcreat_rq1.TabIndex = 7
        '
        'chksp_creat_sj
        '
        Me.chksp_creat_sj.AutoSize = True
        Me.chksp_creat_sj.Location = New System.Drawing.Point(278, 81)
        Me.chksp_creat_sj.Margin = New System.Windows.Forms.Padding(2)
        Me.chksp_creat_sj.Name = "chksp_creat_sj"
        Me.chksp_creat_sj.Size = New System.Drawing.Size(120, 16)
        Me.chksp_creat_sj.TabIndex = 6
        Me.chksp_creat_sj.Text = "商品建档时间范围"
        Me.chksp_creat_sj.UseVisualStyleBackColor = True
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(607, 44)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(155, 21)
        Me.DTPrq2.TabIndex = 5
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(434, 44)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(155, 21)
        Me.DTPrq1.TabIndex = 4
        '
        'chksp_last_jhsj
        '
        Me.chksp_last_jhsj.AutoSize = True
        Me.chksp_last_jhsj.Location = New System.Drawing.Point(278, 49)
        Me.chksp_last_jhsj.Margin = New System.Windows.Forms.Padding(2)
        Me.chksp_last_jhsj.Name = "chksp_last_jhsj"
        Me.chksp_last_jhsj.Size = New System.Drawing.Size(144, 16)
        Me.chksp_last_jhsj.TabIndex = 3
        Me.chksp_last_jhsj.Text = "商品最后进货时间范围"
        Me.chksp_last_jhsj.UseVisualStyleBackColor = True
        '
        'chkNoDisp_NOjhsp
        '
        Me.chkNoDisp_NOjhsp.AutoSize = True
        Me.chkNoDisp_NOjhsp.Location = New System.Drawing.Point(278, 19)
        Me.chkNoDisp_NOjhsp.Margin = New System.Windows.Forms.Padding(2)
        Me.chkNoDisp_NOjhsp.Name = "chkNoDisp_NOjhsp"
        Me.chkNoDisp_NOjhsp.Size = New System.Drawing.Size(156, 16)
        Me.chkNoDisp_NOjhsp.TabIndex = 1
        Me.chkNoDisp_NOjhsp.Text = "不列出从未进货过的商品"
        Me.chkNoDisp_NOjhsp.UseVisualStyleBackColor = True
        '
        'Nudday
        '
        Me.Nudday.Location = New System.Drawing.Point(106, 14)
        Me.Nudday.Margin = New System.Windows.Forms.Padding(2)
        Me.Nudday.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Nudday.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nudday.Name = "Nudday"
        Me.Nudday.Size = New System.Drawing.Size(67, 21)
        Me.Nudday.TabIndex = 0
        Me.Nudday.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Nudday.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 18)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "未销售天数 >=                 天"
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(4, 109)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(546, 81)
        Me.UC_find_windows_sp1.TabIndex = 2
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1003, 44)
        Me.Pan_btn.TabIndex = 0
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1003, 40)
        Me.Panmain.TabIndex = 2
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "滞销商品"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Controls.Add(Me.Pan_find)
        Me.Panel4.Controls.Add(Me.Pan_btn)
        Me.Panel4.Controls.Add(Me.Panmain)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1003, 561)
        Me.Panel4.TabIndex = 24
        '
        'btnselect
        '
        Me.btnselect.AutoSize = True
        Me.btnselect.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnselect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect.Location = New System.Drawing.Point(154, 5)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(75, 30)
        Me.btnselect.TabIndex = 2
        Me.btnselect.Text = "选取商品▼"
        Me.btnselect.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 统计"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'ContextMenuStripTool
        '
        Me.ContextMenuStripTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选取所有行ToolStripMenuItem, Me.反向选取ToolStripMenuItem, Me.取消所有选取ToolStripMenuItem})
        Me.ContextMenuStripTool.Name = "ContextMenuStripTool"
        Me.ContextMenuStripTool.Size = New System.Drawing.Size(149, 70)
        '
        '选取所有行ToolStripMenuItem
        '
        Me.选取所有行ToolStripMenuItem.Name = "选取所有行ToolStripMenuItem"
        Me.选取所有行ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.选取所有行ToolStripMenuItem.Text = "选取所有行"
        '
        '反向选取ToolStripMenuItem
        '
        Me.反向选取ToolStripMenuItem.Name = "反向选取ToolStripMenuItem"
        Me.反向选取ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.反向选取ToolStripMenuItem.Text = "反向选取"
        '
        '取消所有选取ToolStripMenuItem
        '
        Me.取消所有选取ToolStripMenuItem.Name = "取消所有选取ToolStripMenuItem"
        Me.取消所有选取ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.取消所有选取ToolStripMenuItem.Text = "取消所有选取"
        '
        'frmreport_wxssp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1003, 561)
        Me.Controls.Add(Me.Panel4)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmreport_wxssp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "滞销商品"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        CType(Me.Nudday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ContextMenuStripTool.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnlooksp As System.Windows.Forms.Button
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Nudday As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkNoDisp_NOjhsp As System.Windows.Forms.CheckBox
    Friend WithEvents btnSet_StopFlag As System.Windows.Forms.Button
    Friend WithEvents btncreat_cgth As System.Windows.Forms.Button
    Friend WithEvents btndispgys As System.Windows.Forms.Button
    Friend WithEvents chksp_last_jhsj As System.Windows.Forms.CheckBox
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPcreat_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPcreat_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chksp_creat_sj As System.Windows.Forms.CheckBox
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripTool As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
