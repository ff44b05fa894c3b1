<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_zzsy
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
        Me.txtpic = New System.Windows.Forms.TextBox()
        Me.btnselectpic = New System.Windows.Forms.Button()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Location = New System.Drawing.Point(20, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "自助收银设置"
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "欢迎窗口的图片:"
        '
        'txtpic
        '
        Me.txtpic.Location = New System.Drawing.Point(120, 50)
        Me.txtpic.Name = "txtpic"
        Me.txtpic.Size = New System.Drawing.Size(320, 21)
        Me.txtpic.TabIndex = 2
        '
        'btnselectpic
        '
        Me.btnselectpic.Location = New System.Drawing.Point(446, 48)
        Me.btnselectpic.Name = "btnselectpic"
        Me.btnselectpic.Size = New System.Drawing.Size(70, 25)
        Me.btnselectpic.TabIndex = 3
        Me.btnselectpic.Text = "选择..."
        Me.btnselectpic.UseVisualStyleBackColor = True
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(120, 82)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(320, 240)
        Me.pic.TabIndex = 4
        Me.pic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Btnsave
        '
        Me.Btnsave.Location = New System.Drawing.Point(120, 336)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(94, 32)
        Me.Btnsave.TabIndex = 5
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'frmset_zzsy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.Btnsave)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.btnselectpic)
        Me.Controls.Add(Me.txtpic)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmset_zzsy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自助收银设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtpic As System.Windows.Forms.TextBox
    Friend WithEvents btnselectpic As System.Windows.Forms.Button
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents Btnsave As System.Windows.Forms.Button
End Class
