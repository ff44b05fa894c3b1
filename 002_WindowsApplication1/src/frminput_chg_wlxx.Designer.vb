Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frminput_chg_wlxx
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
        Me.txtwl_fhsj = New System.Windows.Forms.TextBox
        Me.txtwl_dh = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbwl_gs = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.dtpfhsj = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtwl_bz = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.txtwl_qssj = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtwl_qsr = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpqssj = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'txtwl_fhsj
        '
        Me.txtwl_fhsj.Location = New System.Drawing.Point(106, 39)
        Me.txtwl_fhsj.Name = "txtwl_fhsj"
        Me.txtwl_fhsj.Size = New System.Drawing.Size(99, 21)
        Me.txtwl_fhsj.TabIndex = 0
        '
        'txtwl_dh
        '
        Me.txtwl_dh.Location = New System.Drawing.Point(106, 116)
        Me.txtwl_dh.Name = "txtwl_dh"
        Me.txtwl_dh.Size = New System.Drawing.Size(146, 21)
        Me.txtwl_dh.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(40, 124)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 12)
        Me.Label27.TabIndex = 753
        Me.Label27.Text = "物流单号:"
        '
        'cmbwl_gs
        '
        Me.cmbwl_gs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbwl_gs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbwl_gs.FormattingEnabled = True
        Me.cmbwl_gs.Location = New System.Drawing.Point(106, 78)
        Me.cmbwl_gs.Name = "cmbwl_gs"
        Me.cmbwl_gs.Size = New System.Drawing.Size(146, 20)
        Me.cmbwl_gs.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(41, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 12)
        Me.Label26.TabIndex = 751
        Me.Label26.Text = "物流公司:"
        '
        'dtpfhsj
        '
        Me.dtpfhsj.Location = New System.Drawing.Point(208, 39)
        Me.dtpfhsj.Name = "dtpfhsj"
        Me.dtpfhsj.Size = New System.Drawing.Size(17, 21)
        Me.dtpfhsj.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(41, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 12)
        Me.Label25.TabIndex = 749
        Me.Label25.Text = "发货时间:"
        '
        'txtwl_bz
        '
        Me.txtwl_bz.Location = New System.Drawing.Point(106, 155)
        Me.txtwl_bz.Name = "txtwl_bz"
        Me.txtwl_bz.Size = New System.Drawing.Size(436, 21)
        Me.txtwl_bz.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(40, 164)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 747
        Me.Label24.Text = "发货说明:"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(208, 298)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(72, 39)
        Me.BtnOk.TabIndex = 8
        Me.BtnOk.Text = "&S 保 存"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(289, 298)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(72, 39)
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.Text = "&X 关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'txtwl_qssj
        '
        Me.txtwl_qssj.Location = New System.Drawing.Point(106, 194)
        Me.txtwl_qssj.Name = "txtwl_qssj"
        Me.txtwl_qssj.Size = New System.Drawing.Size(146, 21)
        Me.txtwl_qssj.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 755
        Me.Label1.Text = "签收日期:"
        '
        'txtwl_qsr
        '
        Me.txtwl_qsr.Location = New System.Drawing.Point(106, 233)
        Me.txtwl_qsr.Name = "txtwl_qsr"
        Me.txtwl_qsr.Size = New System.Drawing.Size(146, 21)
        Me.txtwl_qsr.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 757
        Me.Label2.Text = "签收人:"
        '
        'dtpqssj
        '
        Me.dtpqssj.Location = New System.Drawing.Point(256, 194)
        Me.dtpqssj.Name = "dtpqssj"
        Me.dtpqssj.Size = New System.Drawing.Size(17, 21)
        Me.dtpqssj.TabIndex = 6
        '
        'frminput_chg_wlxx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(596, 381)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpqssj)
        Me.Controls.Add(Me.txtwl_qsr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtwl_qssj)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.txtwl_fhsj)
        Me.Controls.Add(Me.txtwl_dh)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.cmbwl_gs)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.dtpfhsj)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtwl_bz)
        Me.Controls.Add(Me.Label24)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frminput_chg_wlxx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "物流信息"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtwl_fhsj As System.Windows.Forms.TextBox
    Friend WithEvents txtwl_dh As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbwl_gs As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dtpfhsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtwl_bz As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents txtwl_qssj As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtwl_qsr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpqssj As System.Windows.Forms.DateTimePicker
End Class
