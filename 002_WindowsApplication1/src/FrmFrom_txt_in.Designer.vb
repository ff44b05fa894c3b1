<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFrom_txt_in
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
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.TxtPath_Filename = New System.Windows.Forms.TextBox()
        Me.Btnselect_filename = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmbstyle = New System.Windows.Forms.ComboBox()
        Me.cmbjgf = New System.Windows.Forms.ComboBox()
        Me.lbjgf = New System.Windows.Forms.Label()
        Me.btnSet_default_path = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.将当前路径作为默认读取路径ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbreadme2 = New System.Windows.Forms.Label()
        Me.panreadme_zk = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panreadme_dj = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel5.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.panreadme_zk.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panreadme_dj.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(660, 58)
        Me.Panel5.TabIndex = 99
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(16, 19)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(288, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "从txt文本文件导入数据"
        '
        'BtnOk
        '
        Me.BtnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOk.Location = New System.Drawing.Point(408, 268)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(111, 42)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Y 开始导入"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(527, 268)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(111, 42)
        Me.Btnclose.TabIndex = 2
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'TxtPath_Filename
        '
        Me.TxtPath_Filename.Location = New System.Drawing.Point(109, 25)
        Me.TxtPath_Filename.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtPath_Filename.Name = "TxtPath_Filename"
        Me.TxtPath_Filename.Size = New System.Drawing.Size(407, 25)
        Me.TxtPath_Filename.TabIndex = 0
        '
        'Btnselect_filename
        '
        Me.Btnselect_filename.Location = New System.Drawing.Point(525, 19)
        Me.Btnselect_filename.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnselect_filename.Name = "Btnselect_filename"
        Me.Btnselect_filename.Size = New System.Drawing.Size(109, 36)
        Me.Btnselect_filename.TabIndex = 1
        Me.Btnselect_filename.Text = "选择文件"
        Me.Btnselect_filename.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(23, 29)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 15)
        Me.Label24.TabIndex = 102
        Me.Label24.Text = "txt文件:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(105, 95)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 15)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "文件内容的排版格式:"
        '
        'Cmbstyle
        '
        Me.Cmbstyle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbstyle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbstyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbstyle.FormattingEnabled = True
        Me.Cmbstyle.Location = New System.Drawing.Point(280, 91)
        Me.Cmbstyle.Margin = New System.Windows.Forms.Padding(4)
        Me.Cmbstyle.Name = "Cmbstyle"
        Me.Cmbstyle.Size = New System.Drawing.Size(236, 23)
        Me.Cmbstyle.TabIndex = 2
        '
        'cmbjgf
        '
        Me.cmbjgf.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjgf.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjgf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjgf.FormattingEnabled = True
        Me.cmbjgf.Location = New System.Drawing.Point(280, 141)
        Me.cmbjgf.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbjgf.Name = "cmbjgf"
        Me.cmbjgf.Size = New System.Drawing.Size(108, 23)
        Me.cmbjgf.TabIndex = 3
        '
        'lbjgf
        '
        Me.lbjgf.AutoSize = True
        Me.lbjgf.Location = New System.Drawing.Point(105, 145)
        Me.lbjgf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbjgf.Name = "lbjgf"
        Me.lbjgf.Size = New System.Drawing.Size(60, 15)
        Me.lbjgf.TabIndex = 105
        Me.lbjgf.Text = "间隔符:"
        '
        'btnSet_default_path
        '
        Me.btnSet_default_path.Font = New System.Drawing.Font("宋体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSet_default_path.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSet_default_path.Location = New System.Drawing.Point(1, 286)
        Me.btnSet_default_path.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSet_default_path.Name = "btnSet_default_path"
        Me.btnSet_default_path.Size = New System.Drawing.Size(27, 26)
        Me.btnSet_default_path.TabIndex = 3
        Me.btnSet_default_path.Text = "▼"
        Me.btnSet_default_path.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.将当前路径作为默认读取路径ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(274, 28)
        '
        '将当前路径作为默认读取路径ToolStripMenuItem
        '
        Me.将当前路径作为默认读取路径ToolStripMenuItem.Name = "将当前路径作为默认读取路径ToolStripMenuItem"
        Me.将当前路径作为默认读取路径ToolStripMenuItem.Size = New System.Drawing.Size(273, 24)
        Me.将当前路径作为默认读取路径ToolStripMenuItem.Text = "将当前路径作为默认读取路径"
        '
        'lbreadme2
        '
        Me.lbreadme2.AutoSize = True
        Me.lbreadme2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbreadme2.ForeColor = System.Drawing.Color.Blue
        Me.lbreadme2.Location = New System.Drawing.Point(19, 10)
        Me.lbreadme2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbreadme2.Name = "lbreadme2"
        Me.lbreadme2.Size = New System.Drawing.Size(280, 15)
        Me.lbreadme2.TabIndex = 674
        Me.lbreadme2.Text = "排版格式（无折扣）:则折扣默认为 1.00"
        '
        'panreadme_zk
        '
        Me.panreadme_zk.BackColor = System.Drawing.Color.White
        Me.panreadme_zk.Controls.Add(Me.lbreadme2)
        Me.panreadme_zk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panreadme_zk.Location = New System.Drawing.Point(0, 351)
        Me.panreadme_zk.Margin = New System.Windows.Forms.Padding(4)
        Me.panreadme_zk.Name = "panreadme_zk"
        Me.panreadme_zk.Size = New System.Drawing.Size(660, 34)
        Me.panreadme_zk.TabIndex = 675
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmbjgf)
        Me.Panel2.Controls.Add(Me.Cmbstyle)
        Me.Panel2.Controls.Add(Me.lbjgf)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.TxtPath_Filename)
        Me.Panel2.Controls.Add(Me.Btnselect_filename)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 58)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(660, 203)
        Me.Panel2.TabIndex = 0
        '
        'panreadme_dj
        '
        Me.panreadme_dj.BackColor = System.Drawing.Color.White
        Me.panreadme_dj.Controls.Add(Me.Label5)
        Me.panreadme_dj.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panreadme_dj.Location = New System.Drawing.Point(0, 316)
        Me.panreadme_dj.Margin = New System.Windows.Forms.Padding(4)
        Me.panreadme_dj.Name = "panreadme_dj"
        Me.panreadme_dj.Size = New System.Drawing.Size(660, 35)
        Me.panreadme_dj.TabIndex = 677
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(19, 10)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(512, 15)
        Me.Label5.TabIndex = 673
        Me.Label5.Text = "排版格式（无单价）:则单价自动根据 商品档案 或是 记忆的单价 自动取值"
        '
        'FrmFrom_txt_in
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(660, 385)
        Me.Controls.Add(Me.panreadme_dj)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.panreadme_zk)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.Btnclose)
        Me.Controls.Add(Me.btnSet_default_path)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFrom_txt_in"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "从txt文本文件导入数据"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.panreadme_zk.ResumeLayout(False)
        Me.panreadme_zk.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panreadme_dj.ResumeLayout(False)
        Me.panreadme_dj.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents TxtPath_Filename As System.Windows.Forms.TextBox
    Friend WithEvents Btnselect_filename As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmbstyle As System.Windows.Forms.ComboBox
    Friend WithEvents cmbjgf As System.Windows.Forms.ComboBox
    Friend WithEvents lbjgf As System.Windows.Forms.Label
    Friend WithEvents btnSet_default_path As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 将当前路径作为默认读取路径ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbreadme2 As System.Windows.Forms.Label
    Friend WithEvents panreadme_zk As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents panreadme_dj As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
