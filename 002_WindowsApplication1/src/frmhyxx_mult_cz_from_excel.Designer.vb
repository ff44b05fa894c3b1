<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_mult_cz_from_excel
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.cmbjsr = New System.Windows.Forms.ComboBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DTPrq = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Btnselect_filename = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtPath_Filename = New System.Windows.Forms.TextBox()
        Me.btnlooksamp = New System.Windows.Forms.Button()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(37, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 742
        Me.Label7.Text = "经手人:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(264, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员批量充值_从excel导入"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(312, 234)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(78, 36)
        Me.btnok.TabIndex = 6
        Me.btnok.Text = "&Y 开始导入"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'cmbjsr
        '
        Me.cmbjsr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(91, 128)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(132, 20)
        Me.cmbjsr.TabIndex = 2
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(396, 234)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(78, 36)
        Me.btnclose.TabIndex = 7
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'cmbdjbz
        '
        Me.cmbdjbz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdjbz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(92, 157)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(294, 20)
        Me.cmbdjbz.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(49, 163)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 741
        Me.Label25.Text = "备注:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DTPrq
        '
        Me.DTPrq.Location = New System.Drawing.Point(91, 69)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(132, 21)
        Me.DTPrq.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(49, 77)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 12)
        Me.Label29.TabIndex = 740
        Me.Label29.Text = "日期:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(523, 42)
        Me.Panel5.TabIndex = 738
        '
        'Btnselect_filename
        '
        Me.Btnselect_filename.AutoSize = True
        Me.Btnselect_filename.Location = New System.Drawing.Point(399, 181)
        Me.Btnselect_filename.Name = "Btnselect_filename"
        Me.Btnselect_filename.Size = New System.Drawing.Size(75, 30)
        Me.Btnselect_filename.TabIndex = 5
        Me.Btnselect_filename.Text = "选择文件"
        Me.Btnselect_filename.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(19, 189)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 12)
        Me.Label24.TabIndex = 745
        Me.Label24.Text = "Excel文件:"
        '
        'TxtPath_Filename
        '
        Me.TxtPath_Filename.Location = New System.Drawing.Point(92, 186)
        Me.TxtPath_Filename.Name = "TxtPath_Filename"
        Me.TxtPath_Filename.Size = New System.Drawing.Size(294, 21)
        Me.TxtPath_Filename.TabIndex = 4
        '
        'btnlooksamp
        '
        Me.btnlooksamp.AutoSize = True
        Me.btnlooksamp.Location = New System.Drawing.Point(24, 234)
        Me.btnlooksamp.Name = "btnlooksamp"
        Me.btnlooksamp.Size = New System.Drawing.Size(94, 36)
        Me.btnlooksamp.TabIndex = 8
        Me.btnlooksamp.Text = "查看格式范例"
        Me.btnlooksamp.UseVisualStyleBackColor = True
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(91, 99)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(132, 20)
        Me.cmbjsfs.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(25, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 747
        Me.Label9.Text = "结算方式:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmhyxx_mult_cz_from_excel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 343)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbjsfs)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnlooksamp)
        Me.Controls.Add(Me.Btnselect_filename)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.TxtPath_Filename)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.cmbjsr)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.cmbdjbz)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.DTPrq)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "frmhyxx_mult_cz_from_excel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员批量充值_从excel导入"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Btnselect_filename As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtPath_Filename As System.Windows.Forms.TextBox
    Friend WithEvents btnlooksamp As System.Windows.Forms.Button
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
