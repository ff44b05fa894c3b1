<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdoc_kcxx_ck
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
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.chkkcxx_disp_not_0 = New System.Windows.Forms.CheckBox()
        Me.chkkcxx_disp_0 = New System.Windows.Forms.CheckBox()
        Me.chkonly_disp_low_kcxx = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkdoc_disp_kw = New System.Windows.Forms.CheckBox()
        Me.Cmbck = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnCreat_jhd = New System.Windows.Forms.Button()
        Me.btnchgxx = New System.Windows.Forms.Button()
        Me.BtnLook = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip_sp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.查看商品图片ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.复制条形码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制品名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.将当前选中行置为选取状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消当前选中行的选取状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.选取所有行ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有行的选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pan_find.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.panmain.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_sp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.chkkcxx_disp_not_0)
        Me.Pan_find.Controls.Add(Me.chkkcxx_disp_0)
        Me.Pan_find.Controls.Add(Me.chkonly_disp_low_kcxx)
        Me.Pan_find.Controls.Add(Me.Label4)
        Me.Pan_find.Controls.Add(Me.chkdoc_disp_kw)
        Me.Pan_find.Controls.Add(Me.Cmbck)
        Me.Pan_find.Controls.Add(Me.Label1)
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(980, 171)
        Me.Pan_find.TabIndex = 6
        '
        'chkkcxx_disp_not_0
        '
        Me.chkkcxx_disp_not_0.AutoSize = True
        Me.chkkcxx_disp_not_0.Checked = True
        Me.chkkcxx_disp_not_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkkcxx_disp_not_0.Location = New System.Drawing.Point(260, 66)
        Me.chkkcxx_disp_not_0.Name = "chkkcxx_disp_not_0"
        Me.chkkcxx_disp_not_0.Size = New System.Drawing.Size(150, 16)
        Me.chkkcxx_disp_not_0.TabIndex = 669
        Me.chkkcxx_disp_not_0.Text = "显示下限不等于0的商品"
        Me.chkkcxx_disp_not_0.UseVisualStyleBackColor = True
        '
        'chkkcxx_disp_0
        '
        Me.chkkcxx_disp_0.AutoSize = True
        Me.chkkcxx_disp_0.Location = New System.Drawing.Point(78, 66)
        Me.chkkcxx_disp_0.Name = "chkkcxx_disp_0"
        Me.chkkcxx_disp_0.Size = New System.Drawing.Size(162, 16)
        Me.chkkcxx_disp_0.TabIndex = 668
        Me.chkkcxx_disp_0.Text = "显示下限数量等于0的商品"
        Me.chkkcxx_disp_0.UseVisualStyleBackColor = True
        '
        'chkonly_disp_low_kcxx
        '
        Me.chkonly_disp_low_kcxx.AutoSize = True
        Me.chkonly_disp_low_kcxx.Location = New System.Drawing.Point(78, 41)
        Me.chkonly_disp_low_kcxx.Name = "chkonly_disp_low_kcxx"
        Me.chkonly_disp_low_kcxx.Size = New System.Drawing.Size(372, 16)
        Me.chkonly_disp_low_kcxx.TabIndex = 667
        Me.chkonly_disp_low_kcxx.Text = "仅显示仓库中库存数低于下限的商品 ( 既:仅显示有欠缺的商品 )"
        Me.chkonly_disp_low_kcxx.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(357, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(257, 12)
        Me.Label4.TabIndex = 665
        Me.Label4.Text = "选择指定仓库：则显示商品在此仓库的库存下限"
        '
        'chkdoc_disp_kw
        '
        Me.chkdoc_disp_kw.AutoSize = True
        Me.chkdoc_disp_kw.Location = New System.Drawing.Point(554, 148)
        Me.chkdoc_disp_kw.Name = "chkdoc_disp_kw"
        Me.chkdoc_disp_kw.Size = New System.Drawing.Size(168, 16)
        Me.chkdoc_disp_kw.TabIndex = 662
        Me.chkdoc_disp_kw.Text = "鼠标点击显示商品库位分布"
        Me.chkdoc_disp_kw.UseVisualStyleBackColor = True
        '
        'Cmbck
        '
        Me.Cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbck.FormattingEnabled = True
        Me.Cmbck.Location = New System.Drawing.Point(76, 10)
        Me.Cmbck.Name = "Cmbck"
        Me.Cmbck.Size = New System.Drawing.Size(269, 20)
        Me.Cmbck.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 653
        Me.Label1.Text = "选择仓库:"
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(3, 88)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(487, 78)
        Me.UC_find_windows_sp1.TabIndex = 0
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnDgvSet)
        Me.Pan_btn.Controls.Add(Me.BtnPrn)
        Me.Pan_btn.Controls.Add(Me.btnCreat_jhd)
        Me.Pan_btn.Controls.Add(Me.btnchgxx)
        Me.Pan_btn.Controls.Add(Me.BtnLook)
        Me.Pan_btn.Controls.Add(Me.BtnFind)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(980, 44)
        Me.Pan_btn.TabIndex = 7
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(435, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(63, 30)
        Me.Btnclose.TabIndex = 11
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(372, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(63, 30)
        Me.BtnDgvSet.TabIndex = 9
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(297, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(75, 30)
        Me.BtnPrn.TabIndex = 8
        Me.BtnPrn.Text = "&P 打印输出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnCreat_jhd
        '
        Me.btnCreat_jhd.AutoSize = True
        Me.btnCreat_jhd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCreat_jhd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCreat_jhd.Location = New System.Drawing.Point(217, 5)
        Me.btnCreat_jhd.Name = "btnCreat_jhd"
        Me.btnCreat_jhd.Size = New System.Drawing.Size(80, 30)
        Me.btnCreat_jhd.TabIndex = 12
        Me.btnCreat_jhd.Text = "商品补货"
        Me.btnCreat_jhd.UseVisualStyleBackColor = True
        '
        'btnchgxx
        '
        Me.btnchgxx.AutoSize = True
        Me.btnchgxx.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchgxx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchgxx.Location = New System.Drawing.Point(130, 5)
        Me.btnchgxx.Name = "btnchgxx"
        Me.btnchgxx.Size = New System.Drawing.Size(87, 30)
        Me.btnchgxx.TabIndex = 4
        Me.btnchgxx.Text = "设置下限数量"
        Me.btnchgxx.UseVisualStyleBackColor = True
        '
        'BtnLook
        '
        Me.BtnLook.AutoSize = True
        Me.BtnLook.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnLook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLook.Location = New System.Drawing.Point(67, 5)
        Me.BtnLook.Name = "BtnLook"
        Me.BtnLook.Size = New System.Drawing.Size(63, 30)
        Me.BtnLook.TabIndex = 1
        Me.BtnLook.Text = "查看商品"
        Me.BtnLook.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(63, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "查 询"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.Label3)
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(980, 35)
        Me.panmain.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(334, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(425, 12)
        Me.Label3.TabIndex = 664
        Me.Label3.Text = "定义商品针对每个仓库设置库存下限，并可以按仓库库存进行比较筛选不足商品"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(303, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品在分仓库中的库存下限管理"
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
        Me.DGV.Location = New System.Drawing.Point(0, 250)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(980, 454)
        Me.DGV.TabIndex = 9
        '
        'ContextMenuStrip_sp
        '
        Me.ContextMenuStrip_sp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看商品ToolStripMenuItem, Me.查看商品图片ToolStripMenuItem, Me.ToolStripMenuItem11, Me.复制条形码ToolStripMenuItem, Me.复制品名ToolStripMenuItem, Me.ToolStripMenuItem7, Me.将当前选中行置为选取状态ToolStripMenuItem, Me.取消当前选中行的选取状态ToolStripMenuItem, Me.ToolStripMenuItem8, Me.选取所有行ToolStripMenuItem1, Me.反向选取所有行ToolStripMenuItem, Me.取消所有行的选取ToolStripMenuItem})
        Me.ContextMenuStrip_sp.Name = "ContextMenuStrip_xsjr"
        Me.ContextMenuStrip_sp.Size = New System.Drawing.Size(245, 220)
        '
        '查看商品ToolStripMenuItem
        '
        Me.查看商品ToolStripMenuItem.Name = "查看商品ToolStripMenuItem"
        Me.查看商品ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.查看商品ToolStripMenuItem.Text = "查看商品"
        '
        '查看商品图片ToolStripMenuItem
        '
        Me.查看商品图片ToolStripMenuItem.Name = "查看商品图片ToolStripMenuItem"
        Me.查看商品图片ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.查看商品图片ToolStripMenuItem.Text = "查看商品图片"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(241, 6)
        '
        '复制条形码ToolStripMenuItem
        '
        Me.复制条形码ToolStripMenuItem.Name = "复制条形码ToolStripMenuItem"
        Me.复制条形码ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.复制条形码ToolStripMenuItem.Text = "复制条形码"
        '
        '复制品名ToolStripMenuItem
        '
        Me.复制品名ToolStripMenuItem.Name = "复制品名ToolStripMenuItem"
        Me.复制品名ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.复制品名ToolStripMenuItem.Text = "复制品名"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(241, 6)
        '
        '将当前选中行置为选取状态ToolStripMenuItem
        '
        Me.将当前选中行置为选取状态ToolStripMenuItem.Name = "将当前选中行置为选取状态ToolStripMenuItem"
        Me.将当前选中行置为选取状态ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.将当前选中行置为选取状态ToolStripMenuItem.Text = "将当前选中行置为【选取】状态"
        '
        '取消当前选中行的选取状态ToolStripMenuItem
        '
        Me.取消当前选中行的选取状态ToolStripMenuItem.Name = "取消当前选中行的选取状态ToolStripMenuItem"
        Me.取消当前选中行的选取状态ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.取消当前选中行的选取状态ToolStripMenuItem.Text = "取消当前选中行的【选取】状态"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(241, 6)
        '
        '选取所有行ToolStripMenuItem1
        '
        Me.选取所有行ToolStripMenuItem1.Name = "选取所有行ToolStripMenuItem1"
        Me.选取所有行ToolStripMenuItem1.Size = New System.Drawing.Size(244, 22)
        Me.选取所有行ToolStripMenuItem1.Text = "选取所有行"
        '
        '反向选取所有行ToolStripMenuItem
        '
        Me.反向选取所有行ToolStripMenuItem.Name = "反向选取所有行ToolStripMenuItem"
        Me.反向选取所有行ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.反向选取所有行ToolStripMenuItem.Text = "反向选取所有行"
        '
        '取消所有行的选取ToolStripMenuItem
        '
        Me.取消所有行的选取ToolStripMenuItem.Name = "取消所有行的选取ToolStripMenuItem"
        Me.取消所有行的选取ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.取消所有行的选取ToolStripMenuItem.Text = "取消所有行的选取"
        '
        'frmdoc_kcxx_ck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 704)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Name = "frmdoc_kcxx_ck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品在分仓库中的库存下限管理"
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_sp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents chkdoc_disp_kw As System.Windows.Forms.CheckBox
    Friend WithEvents Cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents btnchgxx As System.Windows.Forms.Button
    Friend WithEvents BtnLook As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkkcxx_disp_0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkonly_disp_low_kcxx As System.Windows.Forms.CheckBox
    Friend WithEvents btnCreat_jhd As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_sp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查看商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查看商品图片ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 复制条形码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制品名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 将当前选中行置为选取状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消当前选中行的选取状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 选取所有行ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有行的选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkkcxx_disp_not_0 As System.Windows.Forms.CheckBox
End Class
