<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_storename_rq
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
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.lbmc = New System.Windows.Forms.Label()
        Me.cmbstorename = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudts = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkyw_ls = New System.Windows.Forms.CheckBox()
        Me.chkyw_pf = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.nudts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(220, 184)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(74, 37)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(140, 184)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(74, 37)
        Me.btnok.TabIndex = 2
        Me.btnok.Text = "&Y 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'lbmc
        '
        Me.lbmc.AutoSize = True
        Me.lbmc.Location = New System.Drawing.Point(50, 40)
        Me.lbmc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbmc.Name = "lbmc"
        Me.lbmc.Size = New System.Drawing.Size(59, 12)
        Me.lbmc.TabIndex = 8
        Me.lbmc.Text = "选择门店:"
        Me.lbmc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbstorename
        '
        Me.cmbstorename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstorename.FormattingEnabled = True
        Me.cmbstorename.Location = New System.Drawing.Point(117, 36)
        Me.cmbstorename.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbstorename.Name = "cmbstorename"
        Me.cmbstorename.Size = New System.Drawing.Size(231, 20)
        Me.cmbstorename.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 113)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "最近销售天数:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nudts
        '
        Me.nudts.Location = New System.Drawing.Point(117, 107)
        Me.nudts.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudts.Name = "nudts"
        Me.nudts.Size = New System.Drawing.Size(75, 21)
        Me.nudts.TabIndex = 1
        Me.nudts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudts.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 78)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "业务:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkyw_ls
        '
        Me.chkyw_ls.AutoSize = True
        Me.chkyw_ls.Checked = True
        Me.chkyw_ls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkyw_ls.Location = New System.Drawing.Point(117, 76)
        Me.chkyw_ls.Name = "chkyw_ls"
        Me.chkyw_ls.Size = New System.Drawing.Size(48, 16)
        Me.chkyw_ls.TabIndex = 11
        Me.chkyw_ls.Text = "零售"
        Me.chkyw_ls.UseVisualStyleBackColor = True
        '
        'chkyw_pf
        '
        Me.chkyw_pf.AutoSize = True
        Me.chkyw_pf.Checked = True
        Me.chkyw_pf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkyw_pf.Location = New System.Drawing.Point(188, 76)
        Me.chkyw_pf.Name = "chkyw_pf"
        Me.chkyw_pf.Size = New System.Drawing.Size(48, 16)
        Me.chkyw_pf.TabIndex = 12
        Me.chkyw_pf.Text = "批发"
        Me.chkyw_pf.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(122, 133)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(269, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "=0 表示当天  , =1是统计昨天和今天 两天的销量"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmselect_storename_rq
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(434, 244)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkyw_pf)
        Me.Controls.Add(Me.chkyw_ls)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudts)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.lbmc)
        Me.Controls.Add(Me.cmbstorename)
        Me.Name = "frmselect_storename_rq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择门店 与 日期"
        CType(Me.nudts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents lbmc As System.Windows.Forms.Label
    Friend WithEvents cmbstorename As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkyw_ls As System.Windows.Forms.CheckBox
    Friend WithEvents chkyw_pf As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
