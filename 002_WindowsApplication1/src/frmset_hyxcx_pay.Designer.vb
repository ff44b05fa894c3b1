<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_pay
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtmch_id = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtkey = New System.Windows.Forms.TextBox()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Location = New System.Drawing.Point(20, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微信支付参数"
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "微信支付商户号(mch_id):"
        '
        'txtmch_id
        '
        Me.txtmch_id.Location = New System.Drawing.Point(180, 52)
        Me.txtmch_id.Name = "txtmch_id"
        Me.txtmch_id.Size = New System.Drawing.Size(300, 21)
        Me.txtmch_id.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "微信支付密钥(key):"
        '
        'txtkey
        '
        Me.txtkey.Location = New System.Drawing.Point(180, 84)
        Me.txtkey.Name = "txtkey"
        Me.txtkey.Size = New System.Drawing.Size(300, 21)
        Me.txtkey.TabIndex = 4
        '
        'Btnsave
        '
        Me.Btnsave.Location = New System.Drawing.Point(180, 124)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(94, 32)
        Me.Btnsave.TabIndex = 5
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_pay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 200)
        Me.Controls.Add(Me.Btnsave)
        Me.Controls.Add(Me.txtkey)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtmch_id)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmset_hyxcx_pay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "微信支付参数"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtmch_id As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtkey As System.Windows.Forms.TextBox
    Friend WithEvents Btnsave As System.Windows.Forms.Button
End Class
