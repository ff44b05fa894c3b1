<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmkw_gl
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
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkdoc_disp_kw = New System.Windows.Forms.CheckBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnprn = New System.Windows.Forms.Button()
        Me.btnkw_info = New System.Windows.Forms.Button()
        Me.btnkw_cls_all = New System.Windows.Forms.Button()
        Me.btnkw_move = New System.Windows.Forms.Button()
        Me.btnkw_add = New System.Windows.Forms.Button()
        Me.UC_find_windows_sp1 = New UC_find_windows_sp()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.btnfind_sp = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnfind_kw = New System.Windows.Forms.Button()
        Me.btnselectkw = New System.Windows.Forms.Button()
        Me.txtkw = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.查看商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制条形码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制品名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.LBmain)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(859, 50)
        Me.Panel7.TabIndex = 621
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "库位管理"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.chkdoc_disp_kw)
        Me.Panel1.Controls.Add(Me.btnclose)
        Me.Panel1.Controls.Add(Me.btnprn)
        Me.Panel1.Controls.Add(Me.btnkw_info)
        Me.Panel1.Controls.Add(Me.btnkw_cls_all)
        Me.Panel1.Controls.Add(Me.btnkw_move)
        Me.Panel1.Controls.Add(Me.btnkw_add)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 50)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Size = New System.Drawing.Size(859, 48)
        Me.Panel1.TabIndex = 622
        '
        'chkdoc_disp_kw
        '
        Me.chkdoc_disp_kw.AutoSize = True
        Me.chkdoc_disp_kw.Location = New System.Drawing.Point(585, 24)
        Me.chkdoc_disp_kw.Name = "chkdoc_disp_kw"
        Me.chkdoc_disp_kw.Size = New System.Drawing.Size(168, 16)
        Me.chkdoc_disp_kw.TabIndex = 6
        Me.chkdoc_disp_kw.Text = "鼠标点击显示商品库位分布"
        Me.chkdoc_disp_kw.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.Location = New System.Drawing.Point(475, 5)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 38)
        Me.btnclose.TabIndex = 5
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnprn
        '
        Me.btnprn.AutoSize = True
        Me.btnprn.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprn.Location = New System.Drawing.Point(400, 5)
        Me.btnprn.Margin = New System.Windows.Forms.Padding(2)
        Me.btnprn.Name = "btnprn"
        Me.btnprn.Size = New System.Drawing.Size(75, 38)
        Me.btnprn.TabIndex = 4
        Me.btnprn.Text = "打印"
        Me.btnprn.UseVisualStyleBackColor = True
        '
        'btnkw_info
        '
        Me.btnkw_info.AutoSize = True
        Me.btnkw_info.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkw_info.Location = New System.Drawing.Point(289, 5)
        Me.btnkw_info.Margin = New System.Windows.Forms.Padding(2)
        Me.btnkw_info.Name = "btnkw_info"
        Me.btnkw_info.Size = New System.Drawing.Size(111, 38)
        Me.btnkw_info.TabIndex = 3
        Me.btnkw_info.Text = "库位信息维护"
        Me.btnkw_info.UseVisualStyleBackColor = True
        '
        'btnkw_cls_all
        '
        Me.btnkw_cls_all.AutoSize = True
        Me.btnkw_cls_all.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkw_cls_all.Location = New System.Drawing.Point(178, 5)
        Me.btnkw_cls_all.Margin = New System.Windows.Forms.Padding(2)
        Me.btnkw_cls_all.Name = "btnkw_cls_all"
        Me.btnkw_cls_all.Size = New System.Drawing.Size(111, 38)
        Me.btnkw_cls_all.TabIndex = 2
        Me.btnkw_cls_all.Text = "商品清空所有库位"
        Me.btnkw_cls_all.UseVisualStyleBackColor = True
        '
        'btnkw_move
        '
        Me.btnkw_move.AutoSize = True
        Me.btnkw_move.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkw_move.Location = New System.Drawing.Point(91, 5)
        Me.btnkw_move.Margin = New System.Windows.Forms.Padding(2)
        Me.btnkw_move.Name = "btnkw_move"
        Me.btnkw_move.Size = New System.Drawing.Size(87, 38)
        Me.btnkw_move.TabIndex = 1
        Me.btnkw_move.Text = "商品移动库位"
        Me.btnkw_move.UseVisualStyleBackColor = True
        '
        'btnkw_add
        '
        Me.btnkw_add.AutoSize = True
        Me.btnkw_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkw_add.Location = New System.Drawing.Point(4, 5)
        Me.btnkw_add.Margin = New System.Windows.Forms.Padding(2)
        Me.btnkw_add.Name = "btnkw_add"
        Me.btnkw_add.Size = New System.Drawing.Size(87, 38)
        Me.btnkw_add.TabIndex = 0
        Me.btnkw_add.Text = "商品添加库位"
        Me.btnkw_add.UseVisualStyleBackColor = True
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(7, 65)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(487, 78)
        Me.UC_find_windows_sp1.TabIndex = 0
        '
        'Pan_find
        '
        Me.Pan_find.Controls.Add(Me.btnfind_sp)
        Me.Pan_find.Controls.Add(Me.Panel2)
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 98)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(859, 149)
        Me.Pan_find.TabIndex = 624
        '
        'btnfind_sp
        '
        Me.btnfind_sp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnfind_sp.Location = New System.Drawing.Point(526, 82)
        Me.btnfind_sp.Name = "btnfind_sp"
        Me.btnfind_sp.Size = New System.Drawing.Size(83, 61)
        Me.btnfind_sp.TabIndex = 1
        Me.btnfind_sp.Text = "显示商品"
        Me.btnfind_sp.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnfind_kw)
        Me.Panel2.Controls.Add(Me.btnselectkw)
        Me.Panel2.Controls.Add(Me.txtkw)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(859, 49)
        Me.Panel2.TabIndex = 624
        '
        'btnfind_kw
        '
        Me.btnfind_kw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnfind_kw.Location = New System.Drawing.Point(526, 6)
        Me.btnfind_kw.Name = "btnfind_kw"
        Me.btnfind_kw.Size = New System.Drawing.Size(83, 34)
        Me.btnfind_kw.TabIndex = 2
        Me.btnfind_kw.Text = "显示商品"
        Me.btnfind_kw.UseVisualStyleBackColor = False
        '
        'btnselectkw
        '
        Me.btnselectkw.Image = My.Resources.Resources.放大镜
        Me.btnselectkw.Location = New System.Drawing.Point(439, 14)
        Me.btnselectkw.Name = "btnselectkw"
        Me.btnselectkw.Size = New System.Drawing.Size(25, 22)
        Me.btnselectkw.TabIndex = 1
        Me.btnselectkw.TabStop = False
        Me.btnselectkw.UseVisualStyleBackColor = True
        '
        'txtkw
        '
        Me.txtkw.Location = New System.Drawing.Point(127, 14)
        Me.txtkw.Name = "txtkw"
        Me.txtkw.Size = New System.Drawing.Size(305, 21)
        Me.txtkw.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "按库位筛选商品："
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
        Me.DGV.Location = New System.Drawing.Point(0, 247)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(859, 363)
        Me.DGV.TabIndex = 625
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选取所有行ToolStripMenuItem, Me.反向选取ToolStripMenuItem, Me.取消所有选取ToolStripMenuItem, Me.ToolStripMenuItem1, Me.查看商品ToolStripMenuItem, Me.复制条形码ToolStripMenuItem, Me.复制品名ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 142)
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
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(145, 6)
        '
        '查看商品ToolStripMenuItem
        '
        Me.查看商品ToolStripMenuItem.Name = "查看商品ToolStripMenuItem"
        Me.查看商品ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.查看商品ToolStripMenuItem.Text = "查看商品"
        '
        '复制条形码ToolStripMenuItem
        '
        Me.复制条形码ToolStripMenuItem.Name = "复制条形码ToolStripMenuItem"
        Me.复制条形码ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.复制条形码ToolStripMenuItem.Text = "复制条形码"
        '
        '复制品名ToolStripMenuItem
        '
        Me.复制品名ToolStripMenuItem.Name = "复制品名ToolStripMenuItem"
        Me.复制品名ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.复制品名ToolStripMenuItem.Text = "复制品名"
        '
        'frmkw_gl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 610)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel7)
        Me.Name = "frmkw_gl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "库位管理"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pan_find.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnprn As System.Windows.Forms.Button
    Friend WithEvents btnkw_cls_all As System.Windows.Forms.Button
    Friend WithEvents btnkw_move As System.Windows.Forms.Button
    Friend WithEvents btnkw_add As System.Windows.Forms.Button
    Friend WithEvents UC_find_windows_sp1 As UC_find_windows_sp
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtkw As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnselectkw As System.Windows.Forms.Button
    Friend WithEvents btnfind_sp As System.Windows.Forms.Button
    Friend WithEvents btnfind_kw As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents btnkw_info As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkdoc_disp_kw As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 查看商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制条形码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制品名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
