<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_hycz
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
        Me.txtczje = New System.Windows.Forms.TextBox()
        Me.lbczhd = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtzsje = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbjsr = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPrq = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.chkprn = New System.Windows.Forms.CheckBox()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Location = New System.Drawing.Point(110, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员充值"
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "会员卡号:"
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
        Me.Label2.Location = New System.Drawing.Point(20, 85)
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
        Me.Label3.Location = New System.Drawing.Point(20, 110)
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
        Me.Label4.Location = New System.Drawing.Point(20, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "充值金额:"
        '
        'txtczje
        '
        Me.txtczje.Location = New System.Drawing.Point(100, 136)
        Me.txtczje.Name = "txtczje"
        Me.txtczje.Size = New System.Drawing.Size(180, 21)
        Me.txtczje.TabIndex = 8
        '
        'lbczhd
        '
        Me.lbczhd.AutoSize = True
        Me.lbczhd.Location = New System.Drawing.Point(100, 158)
        Me.lbczhd.Name = "lbczhd"
        Me.lbczhd.TabIndex = 9
        Me.lbczhd.Text = ""
        Me.lbczhd.ForeColor = System.Drawing.Color.Blue
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "赠送金额:"
        '
        'txtzsje
        '
        Me.txtzsje.Location = New System.Drawing.Point(100, 172)
        Me.txtzsje.Name = "txtzsje"
        Me.txtzsje.Size = New System.Drawing.Size(180, 21)
        Me.txtzsje.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "结算方式:"
        '
        'cmbjsfs
        '
        Me.cmbjsfs.Location = New System.Drawing.Point(100, 196)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(180, 20)
        Me.cmbjsfs.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "经手人:"
        '
        'cmbjsr
        '
        Me.cmbjsr.Location = New System.Drawing.Point(100, 226)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(180, 20)
        Me.cmbjsr.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "日期:"
        '
        'DTPrq
        '
        Me.DTPrq.Location = New System.Drawing.Point(100, 256)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(180, 21)
        Me.DTPrq.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 290)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "备注:"
        '
        'cmbdjbz
        '
        Me.cmbdjbz.Location = New System.Drawing.Point(100, 286)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(180, 20)
        Me.cmbdjbz.TabIndex = 19
        '
        'chkprn
        '
        Me.chkprn.Location = New System.Drawing.Point(100, 314)
        Me.chkprn.Name = "chkprn"
        Me.chkprn.Size = New System.Drawing.Size(150, 16)
        Me.chkprn.TabIndex = 20
        Me.chkprn.Text = "充值后打印小票"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(60, 336)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(94, 32)
        Me.btnok.TabIndex = 21
        Me.btnok.Text = "&Y 确定"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(180, 336)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(94, 32)
        Me.btnclose.TabIndex = 22
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'frmhyxx_hycz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 380)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.chkprn)
        Me.Controls.Add(Me.cmbdjbz)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.DTPrq)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbjsr)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbjsfs)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtzsje)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbczhd)
        Me.Controls.Add(Me.txtczje)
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
        Me.Name = "frmhyxx_hycz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员充值"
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
    Friend WithEvents txtczje As System.Windows.Forms.TextBox
    Friend WithEvents lbczhd As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtzsje As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents chkprn As System.Windows.Forms.CheckBox
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
