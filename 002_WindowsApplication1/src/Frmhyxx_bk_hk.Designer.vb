<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmhyxx_bk_hk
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
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbxm = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbknye = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbjf = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtnewhykh = New System.Windows.Forms.TextBox()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Location = New System.Drawing.Point(90, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员补卡、换卡"
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "原会员卡号:"
        '
        'txthykh
        '
        Me.txthykh.Location = New System.Drawing.Point(100, 51)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(180, 21)
        Me.txthykh.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "姓名:"
        '
        'lbxm
        '
        Me.lbxm.AutoSize = True
        Me.lbxm.Location = New System.Drawing.Point(100, 85)
        Me.lbxm.Name = "lbxm"
        Me.lbxm.TabIndex = 4
        Me.lbxm.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "卡内余额:"
        '
        'lbknye
        '
        Me.lbknye.AutoSize = True
        Me.lbknye.Location = New System.Drawing.Point(100, 110)
        Me.lbknye.Name = "lbknye"
        Me.lbknye.TabIndex = 6
        Me.lbknye.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "可用积分:"
        '
        'lbjf
        '
        Me.lbjf.AutoSize = True
        Me.lbjf.Location = New System.Drawing.Point(100, 135)
        Me.lbjf.Name = "lbjf"
        Me.lbjf.TabIndex = 8
        Me.lbjf.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "新会员卡号:"
        '
        'txtnewhykh
        '
        Me.txtnewhykh.Location = New System.Drawing.Point(100, 164)
        Me.txtnewhykh.Name = "txtnewhykh"
        Me.txtnewhykh.Size = New System.Drawing.Size(180, 21)
        Me.txtnewhykh.TabIndex = 10
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(60, 215)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(94, 32)
        Me.btnok.TabIndex = 11
        Me.btnok.Text = "&Y 确定"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(180, 215)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(94, 32)
        Me.btnclose.TabIndex = 12
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Frmhyxx_bk_hk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 270)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.txtnewhykh)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbjf)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbknye)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbxm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txthykh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBmain)
        Me.CancelButton = Me.btnclose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmhyxx_bk_hk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员补卡、换卡"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbxm As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbknye As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbjf As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtnewhykh As System.Windows.Forms.TextBox
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
