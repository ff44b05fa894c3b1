<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYgUserGroup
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYgUserGroup))
        Me.BtnSave = New System.Windows.Forms.Button
        Me.Btnclose = New System.Windows.Forms.Button
        Me.btnselect = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选中所有权限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.取消所有权限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.dgv_sys = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgv_doc = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.dgv_yw = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.dgv_wsc = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.dgv_report = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbadmin_readme = New System.Windows.Forms.Label
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.dgv_sys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv_doc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgv_yw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgv_wsc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgv_report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(4, 5)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(79, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 1
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnselect
        '
        Me.btnselect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnselect.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnselect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect.Location = New System.Drawing.Point(500, 9)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(62, 35)
        Me.btnselect.TabIndex = 0
        Me.btnselect.Text = "选取 ▼"
        Me.btnselect.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选中所有权限ToolStripMenuItem, Me.取消所有权限ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 48)
        '
        '选中所有权限ToolStripMenuItem
        '
        Me.选中所有权限ToolStripMenuItem.Name = "选中所有权限ToolStripMenuItem"
        Me.选中所有权限ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.选中所有权限ToolStripMenuItem.Text = "选中所有权限"
        '
        '取消所有权限ToolStripMenuItem
        '
        Me.取消所有权限ToolStripMenuItem.Name = "取消所有权限ToolStripMenuItem"
        Me.取消所有权限ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.取消所有权限ToolStripMenuItem.Text = "取消所有权限"
        '
        'dgv_sys
        '
        Me.dgv_sys.AllowUserToAddRows = False
        Me.dgv_sys.AllowUserToDeleteRows = False
        Me.dgv_sys.AllowUserToResizeRows = False
        Me.dgv_sys.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv_sys.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_sys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_sys.Location = New System.Drawing.Point(2, 2)
        Me.dgv_sys.Name = "dgv_sys"
        Me.dgv_sys.ReadOnly = True
        Me.dgv_sys.RowHeadersVisible = False
        Me.dgv_sys.RowTemplate.Height = 23
        Me.dgv_sys.Size = New System.Drawing.Size(562, 395)
        Me.dgv_sys.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 12)
        Me.Label3.TabIndex = 604
        Me.Label3.Text = "名称:"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(62, 20)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(250, 21)
        Me.txtname.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 40)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(574, 44)
        Me.Panel3.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Btnclose)
        Me.Panel5.Controls.Add(Me.BtnSave)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Size = New System.Drawing.Size(392, 40)
        Me.Panel5.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.LBmain)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(574, 40)
        Me.Panel6.TabIndex = 732
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "用户组管理"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(85, 35)
        Me.TabControl1.Location = New System.Drawing.Point(0, 140)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(574, 442)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgv_sys)
        Me.TabPage1.Location = New System.Drawing.Point(4, 39)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(566, 399)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "系统类权限"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgv_doc)
        Me.TabPage2.Location = New System.Drawing.Point(4, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(663, 369)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "基础数据权限"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgv_doc
        '
        Me.dgv_doc.AllowUserToAddRows = False
        Me.dgv_doc.AllowUserToDeleteRows = False
        Me.dgv_doc.AllowUserToResizeRows = False
        Me.dgv_doc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv_doc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_doc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_doc.Location = New System.Drawing.Point(0, 0)
        Me.dgv_doc.Name = "dgv_doc"
        Me.dgv_doc.ReadOnly = True
        Me.dgv_doc.RowHeadersVisible = False
        Me.dgv_doc.RowTemplate.Height = 23
        Me.dgv_doc.Size = New System.Drawing.Size(663, 369)
        Me.dgv_doc.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgv_yw)
        Me.TabPage3.Location = New System.Drawing.Point(4, 39)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(663, 369)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "业务权限"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgv_yw
        '
        Me.dgv_yw.AllowUserToAddRows = False
        Me.dgv_yw.AllowUserToDeleteRows = False
        Me.dgv_yw.AllowUserToResizeRows = False
        Me.dgv_yw.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv_yw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_yw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_yw.Location = New System.Drawing.Point(0, 0)
        Me.dgv_yw.Name = "dgv_yw"
        Me.dgv_yw.ReadOnly = True
        Me.dgv_yw.RowHeadersVisible = False
        Me.dgv_yw.RowTemplate.Height = 23
        Me.dgv_yw.Size = New System.Drawing.Size(663, 369)
        Me.dgv_yw.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgv_wsc)
        Me.TabPage4.Location = New System.Drawing.Point(4, 39)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(663, 369)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "微商城"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgv_wsc
        '
        Me.dgv_wsc.AllowUserToAddRows = False
        Me.dgv_wsc.AllowUserToDeleteRows = False
        Me.dgv_wsc.AllowUserToResizeRows = False
        Me.dgv_wsc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv_wsc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_wsc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_wsc.Location = New System.Drawing.Point(0, 0)
        Me.dgv_wsc.Name = "dgv_wsc"
        Me.dgv_wsc.ReadOnly = True
        Me.dgv_wsc.RowHeadersVisible = False
        Me.dgv_wsc.RowTemplate.Height = 23
        Me.dgv_wsc.Size = New System.Drawing.Size(663, 369)
        Me.dgv_wsc.TabIndex = 1
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgv_report)
        Me.TabPage5.Location = New System.Drawing.Point(4, 39)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(663, 369)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "报表权限"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgv_report
        '
        Me.dgv_report.AllowUserToAddRows = False
        Me.dgv_report.AllowUserToDeleteRows = False
        Me.dgv_report.AllowUserToResizeRows = False
        Me.dgv_report.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv_report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_report.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_report.Location = New System.Drawing.Point(0, 0)
        Me.dgv_report.Name = "dgv_report"
        Me.dgv_report.ReadOnly = True
        Me.dgv_report.RowHeadersVisible = False
        Me.dgv_report.RowTemplate.Height = 23
        Me.dgv_report.Size = New System.Drawing.Size(663, 369)
        Me.dgv_report.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnselect)
        Me.Panel2.Controls.Add(Me.lbadmin_readme)
        Me.Panel2.Controls.Add(Me.txtname)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 84)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(574, 56)
        Me.Panel2.TabIndex = 0
        '
        'lbadmin_readme
        '
        Me.lbadmin_readme.AutoSize = True
        Me.lbadmin_readme.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbadmin_readme.ForeColor = System.Drawing.Color.Black
        Me.lbadmin_readme.Location = New System.Drawing.Point(60, 6)
        Me.lbadmin_readme.Name = "lbadmin_readme"
        Me.lbadmin_readme.Size = New System.Drawing.Size(207, 12)
        Me.lbadmin_readme.TabIndex = 605
        Me.lbadmin_readme.Text = "管理员拥有所有的权限,不可以更改"
        Me.lbadmin_readme.Visible = False
        '
        'frmYgUserGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(574, 582)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmYgUserGroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "用户组管理"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.dgv_sys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv_doc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgv_yw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgv_wsc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgv_report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选中所有权限ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有权限ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgv_sys As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbadmin_readme As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_doc As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_yw As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_wsc As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents dgv_report As System.Windows.Forms.DataGridView
End Class
