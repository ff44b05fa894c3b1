<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frminput_chg_shdzxx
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
        Me.btnselect_shxx = New System.Windows.Forms.Button()
        Me.txtshxx_dz = New System.Windows.Forms.TextBox()
        Me.txtshxx_sj = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtshxx_dh = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtshxx_lxr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnselect_shxx
        '
        Me.btnselect_shxx.Location = New System.Drawing.Point(588, 68)
        Me.btnselect_shxx.Name = "btnselect_shxx"
        Me.btnselect_shxx.Size = New System.Drawing.Size(49, 28)
        Me.btnselect_shxx.TabIndex = 6
        Me.btnselect_shxx.Text = "选择"
        Me.btnselect_shxx.UseVisualStyleBackColor = True
        '
        'txtshxx_dz
        '
        Me.txtshxx_dz.Location = New System.Drawing.Point(86, 41)
        Me.txtshxx_dz.Name = "txtshxx_dz"
        Me.txtshxx_dz.Size = New System.Drawing.Size(551, 21)
        Me.txtshxx_dz.TabIndex = 0
        '
        'txtshxx_sj
        '
        Me.txtshxx_sj.Location = New System.Drawing.Point(86, 143)
        Me.txtshxx_sj.Name = "txtshxx_sj"
        Me.txtshxx_sj.Size = New System.Drawing.Size(146, 21)
        Me.txtshxx_sj.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(44, 150)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 12)
        Me.Label20.TabIndex = 747
        Me.Label20.Text = "手机:"
        '
        'txtshxx_dh
        '
        Me.txtshxx_dh.Location = New System.Drawing.Point(86, 109)
        Me.txtshxx_dh.Name = "txtshxx_dh"
        Me.txtshxx_dh.Size = New System.Drawing.Size(146, 21)
        Me.txtshxx_dh.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(44, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 746
        Me.Label19.Text = "电话:"
        '
        'txtshxx_lxr
        '
        Me.txtshxx_lxr.Location = New System.Drawing.Point(86, 75)
        Me.txtshxx_lxr.Name = "txtshxx_lxr"
        Me.txtshxx_lxr.Size = New System.Drawing.Size(146, 21)
        Me.txtshxx_lxr.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 745
        Me.Label8.Text = "联系人:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 744
        Me.Label5.Text = "收货地址:"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(256, 197)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(72, 39)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "&S 保 存"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(337, 197)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(72, 39)
        Me.BtnClose.TabIndex = 5
        Me.BtnClose.Text = "&X 关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'frminput_chg_shdzxx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(665, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.btnselect_shxx)
        Me.Controls.Add(Me.txtshxx_dz)
        Me.Controls.Add(Me.txtshxx_sj)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtshxx_dh)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtshxx_lxr)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frminput_chg_shdzxx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "收货地址信息"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnselect_shxx As System.Windows.Forms.Button
    Friend WithEvents txtshxx_dz As System.Windows.Forms.TextBox
    Friend WithEvents txtshxx_sj As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtshxx_dh As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtshxx_lxr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
