<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_add_mult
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
        Me.txtqz = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudstart = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudend = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudlen = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmblb = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtpass = New System.Windows.Forms.TextBox()
        Me.btnlook = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Location = New System.Drawing.Point(100, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "批量增加会员"
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "卡号前缀:"
        '
        'txtqz
        '
        Me.txtqz.Location = New System.Drawing.Point(120, 51)
        Me.txtqz.Name = "txtqz"
        Me.txtqz.Size = New System.Drawing.Size(180, 21)
        Me.txtqz.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "起始号码:"
        '
        'nudstart
        '
        Me.nudstart.Location = New System.Drawing.Point(120, 81)
        Me.nudstart.Name = "nudstart"
        Me.nudstart.Size = New System.Drawing.Size(180, 21)
        Me.nudstart.TabIndex = 4
        Me.nudstart.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nudstart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "结束号码:"
        '
        'nudend
        '
        Me.nudend.Location = New System.Drawing.Point(120, 111)
        Me.nudend.Name = "nudend"
        Me.nudend.Size = New System.Drawing.Size(180, 21)
        Me.nudend.TabIndex = 6
        Me.nudend.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nudend.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "号码位数:"
        '
        'nudlen
        '
        Me.nudlen.Location = New System.Drawing.Point(120, 141)
        Me.nudlen.Name = "nudlen"
        Me.nudlen.Size = New System.Drawing.Size(180, 21)
        Me.nudlen.TabIndex = 8
        Me.nudlen.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudlen.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.nudlen.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "会员类别:"
        '
        'cmblb
        '
        Me.cmblb.Location = New System.Drawing.Point(120, 171)
        Me.cmblb.Name = "cmblb"
        Me.cmblb.Size = New System.Drawing.Size(180, 20)
        Me.cmblb.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 205)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "卡密码:"
        '
        'txtpass
        '
        Me.txtpass.Location = New System.Drawing.Point(120, 201)
        Me.txtpass.Name = "txtpass"
        Me.txtpass.Size = New System.Drawing.Size(180, 21)
        Me.txtpass.TabIndex = 12
        '
        'btnlook
        '
        Me.btnlook.Location = New System.Drawing.Point(20, 246)
        Me.btnlook.Name = "btnlook"
        Me.btnlook.Size = New System.Drawing.Size(90, 32)
        Me.btnlook.TabIndex = 13
        Me.btnlook.Text = "&L 预览"
        Me.btnlook.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(120, 246)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(90, 32)
        Me.btnok.TabIndex = 14
        Me.btnok.Text = "&Y 增加"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(220, 246)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(90, 32)
        Me.btnclose.TabIndex = 15
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'frmhyxx_add_mult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 300)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.btnlook)
        Me.Controls.Add(Me.txtpass)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmblb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nudlen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nudend)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudstart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtqz)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBmain)
        Me.CancelButton = Me.btnclose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmhyxx_add_mult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量增加会员"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtqz As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudstart As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudend As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudlen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmblb As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtpass As System.Windows.Forms.TextBox
    Friend WithEvents btnlook As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
