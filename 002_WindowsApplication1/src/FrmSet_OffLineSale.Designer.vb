<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSet_OffLineSale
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
        Me.chkuse = New System.Windows.Forms.CheckBox()
        Me.chkmust = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbdown_frequency = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbupload_exit = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbupload_sleep = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudsleep_time = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbdown_mode = New System.Windows.Forms.ComboBox()
        Me.chkdown_pic = New System.Windows.Forms.CheckBox()
        Me.chkdown_kcsl = New System.Windows.Forms.CheckBox()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Location = New System.Drawing.Point(20, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "断网销售设置"
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        '
        'chkuse
        '
        Me.chkuse.Location = New System.Drawing.Point(20, 50)
        Me.chkuse.Name = "chkuse"
        Me.chkuse.Size = New System.Drawing.Size(400, 18)
        Me.chkuse.TabIndex = 1
        Me.chkuse.Text = "启用断网销售(连不上服务器时在本机继续销售)"
        '
        'chkmust
        '
        Me.chkmust.Location = New System.Drawing.Point(20, 76)
        Me.chkmust.Name = "chkmust"
        Me.chkmust.Size = New System.Drawing.Size(400, 18)
        Me.chkmust.TabIndex = 2
        Me.chkmust.Text = "强制进行断网销售(不检测服务器，直接进入断网销售)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "启动软件时自动下载断网资料:"
        '
        'cmbdown_frequency
        '
        Me.cmbdown_frequency.Location = New System.Drawing.Point(220, 104)
        Me.cmbdown_frequency.Name = "cmbdown_frequency"
        Me.cmbdown_frequency.Size = New System.Drawing.Size(200, 20)
        Me.cmbdown_frequency.TabIndex = 4
        Me.cmbdown_frequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdown_frequency.Items.AddRange(New Object() {"不自动更新", "每次进入都更新", "每天更新"})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "上传单据:"
        '
        'cmbupload_exit
        '
        Me.cmbupload_exit.Location = New System.Drawing.Point(220, 134)
        Me.cmbupload_exit.Name = "cmbupload_exit"
        Me.cmbupload_exit.Size = New System.Drawing.Size(200, 20)
        Me.cmbupload_exit.TabIndex = 6
        Me.cmbupload_exit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbupload_exit.Items.AddRange(New Object() {"退出软件时不自动上传", "退出软件时上传", "每次点保存时上传", "每次关闭单据时上传"})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "定时上传:"
        '
        'cmbupload_sleep
        '
        Me.cmbupload_sleep.Location = New System.Drawing.Point(220, 164)
        Me.cmbupload_sleep.Name = "cmbupload_sleep"
        Me.cmbupload_sleep.Size = New System.Drawing.Size(200, 20)
        Me.cmbupload_sleep.TabIndex = 8
        Me.cmbupload_sleep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbupload_sleep.Items.AddRange(New Object() {"不定时上传", "断网时定时上传", "无论连网或断网都定时上传"})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "定时上传的间隔时间(分钟):"
        '
        'nudsleep_time
        '
        Me.nudsleep_time.Location = New System.Drawing.Point(220, 194)
        Me.nudsleep_time.Name = "nudsleep_time"
        Me.nudsleep_time.Size = New System.Drawing.Size(80, 21)
        Me.nudsleep_time.TabIndex = 10
        Me.nudsleep_time.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudsleep_time.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.nudsleep_time.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "下载商品的方式:"
        '
        'cmbdown_mode
        '
        Me.cmbdown_mode.Location = New System.Drawing.Point(220, 224)
        Me.cmbdown_mode.Name = "cmbdown_mode"
        Me.cmbdown_mode.Size = New System.Drawing.Size(100, 20)
        Me.cmbdown_mode.TabIndex = 12
        Me.cmbdown_mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdown_mode.Items.AddRange(New Object() {"增量", "全部"})
        '
        'chkdown_pic
        '
        Me.chkdown_pic.Location = New System.Drawing.Point(20, 256)
        Me.chkdown_pic.Name = "chkdown_pic"
        Me.chkdown_pic.Size = New System.Drawing.Size(220, 18)
        Me.chkdown_pic.TabIndex = 13
        Me.chkdown_pic.Text = "下载全部商品时下载封面图片"
        '
        'chkdown_kcsl
        '
        Me.chkdown_kcsl.Location = New System.Drawing.Point(250, 256)
        Me.chkdown_kcsl.Name = "chkdown_kcsl"
        Me.chkdown_kcsl.Size = New System.Drawing.Size(220, 18)
        Me.chkdown_kcsl.TabIndex = 14
        Me.chkdown_kcsl.Text = "下载全部商品时下载库存数量"
        '
        'Btnsave
        '
        Me.Btnsave.Location = New System.Drawing.Point(20, 284)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(94, 32)
        Me.Btnsave.TabIndex = 15
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'FrmSet_OffLineSale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Controls.Add(Me.Btnsave)
        Me.Controls.Add(Me.chkdown_kcsl)
        Me.Controls.Add(Me.chkdown_pic)
        Me.Controls.Add(Me.cmbdown_mode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nudsleep_time)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbupload_sleep)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbupload_exit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbdown_frequency)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkmust)
        Me.Controls.Add(Me.chkuse)
        Me.Controls.Add(Me.LBmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSet_OffLineSale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "断网销售设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents chkuse As System.Windows.Forms.CheckBox
    Friend WithEvents chkmust As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbdown_frequency As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbupload_exit As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbupload_sleep As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudsleep_time As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbdown_mode As System.Windows.Forms.ComboBox
    Friend WithEvents chkdown_pic As System.Windows.Forms.CheckBox
    Friend WithEvents chkdown_kcsl As System.Windows.Forms.CheckBox
    Friend WithEvents Btnsave As System.Windows.Forms.Button
End Class
