<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_db_select_Mdb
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
        Me.Btntest = New System.Windows.Forms.Button()
        Me.Btnok = New System.Windows.Forms.Button()
        Me.lbmdb_fn = New System.Windows.Forms.Label()
        Me.TxtDbPath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSelectFile = New System.Windows.Forms.Button()
        Me.btnselectpath = New System.Windows.Forms.Button()
        Me.txtbakpath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optbak_date = New System.Windows.Forms.RadioButton()
        Me.optbak_replace = New System.Windows.Forms.RadioButton()
        Me.chkautodel = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.btnrestore = New System.Windows.Forms.Button()
        Me.panbak = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.nudday = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.nudBak_auto_time = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OptBak_auto_mode_auto = New System.Windows.Forms.RadioButton()
        Me.optBak_auto_mode_exit = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnbak = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panbak.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.nudday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.nudBak_auto_time, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btntest
        '
        Me.Btntest.Location = New System.Drawing.Point(588, 175)
        Me.Btntest.Margin = New System.Windows.Forms.Padding(4)
        Me.Btntest.Name = "Btntest"
        Me.Btntest.Size = New System.Drawing.Size(105, 28)
        Me.Btntest.TabIndex = 3
        Me.Btntest.Text = "测试连接"
        Me.Btntest.UseVisualStyleBackColor = True
        '
        'Btnok
        '
        Me.Btnok.AutoSize = True
        Me.Btnok.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnok.Location = New System.Drawing.Point(6, 6)
        Me.Btnok.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(100, 38)
        Me.Btnok.TabIndex = 0
        Me.Btnok.Text = "&S 保 存"
        Me.Btnok.UseVisualStyleBackColor = True
        '
        'lbmdb_fn
        '
        Me.lbmdb_fn.AutoSize = True
        Me.lbmdb_fn.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbmdb_fn.Location = New System.Drawing.Point(40, 208)
        Me.lbmdb_fn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbmdb_fn.Name = "lbmdb_fn"
        Me.lbmdb_fn.Size = New System.Drawing.Size(238, 15)
        Me.lbmdb_fn.TabIndex = 6
        Me.lbmdb_fn.Text = "说明:数据库文件名是 bkdata.mdb"
        Me.lbmdb_fn.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtDbPath
        '
        Me.TxtDbPath.Location = New System.Drawing.Point(43, 178)
        Me.TxtDbPath.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDbPath.Name = "TxtDbPath"
        Me.TxtDbPath.Size = New System.Drawing.Size(453, 25)
        Me.TxtDbPath.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 148)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "数据库文件所在路径:"
        '
        'BtnSelectFile
        '
        Me.BtnSelectFile.Image = My.Resources.Resources.文件夹
        Me.BtnSelectFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelectFile.Location = New System.Drawing.Point(504, 175)
        Me.BtnSelectFile.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.Size = New System.Drawing.Size(76, 28)
        Me.BtnSelectFile.TabIndex = 2
        Me.BtnSelectFile.Text = "   选择"
        Me.BtnSelectFile.UseVisualStyleBackColor = True
        '
        'btnselectpath
        '
        Me.btnselectpath.Image = My.Resources.Resources.文件夹
        Me.btnselectpath.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectpath.Location = New System.Drawing.Point(492, 49)
        Me.btnselectpath.Margin = New System.Windows.Forms.Padding(4)
        Me.btnselectpath.Name = "btnselectpath"
        Me.btnselectpath.Size = New System.Drawing.Size(76, 28)
        Me.btnselectpath.TabIndex = 1
        Me.btnselectpath.Text = "   选择"
        Me.btnselectpath.UseVisualStyleBackColor = True
        '
        'txtbakpath
        '
        Me.txtbakpath.Location = New System.Drawing.Point(31, 52)
        Me.txtbakpath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtbakpath.Name = "txtbakpath"
        Me.txtbakpath.Size = New System.Drawing.Size(453, 25)
        Me.txtbakpath.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 22)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 15)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "备份生成的数据库文件存放路径:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 9)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "备份方式:"
        '
        'optbak_date
        '
        Me.optbak_date.AutoSize = True
        Me.optbak_date.Location = New System.Drawing.Point(111, 36)
        Me.optbak_date.Name = "optbak_date"
        Me.optbak_date.Size = New System.Drawing.Size(591, 19)
        Me.optbak_date.TabIndex = 1
        Me.optbak_date.TabStop = True
        Me.optbak_date.Text = "按日期创建备份(每次备份会创建一个时间文件夹，并把备份文件写入这个文件夹里）"
        Me.optbak_date.UseVisualStyleBackColor = True
        '
        'optbak_replace
        '
        Me.optbak_replace.AutoSize = True
        Me.optbak_replace.Location = New System.Drawing.Point(111, 7)
        Me.optbak_replace.Name = "optbak_replace"
        Me.optbak_replace.Size = New System.Drawing.Size(268, 19)
        Me.optbak_replace.TabIndex = 0
        Me.optbak_replace.TabStop = True
        Me.optbak_replace.Text = "覆盖备份（始终只有一个备份文件）"
        Me.optbak_replace.UseVisualStyleBackColor = True
        '
        'chkautodel
        '
        Me.chkautodel.AutoSize = True
        Me.chkautodel.Location = New System.Drawing.Point(138, 66)
        Me.chkautodel.Name = "chkautodel"
        Me.chkautodel.Size = New System.Drawing.Size(322, 19)
        Me.chkautodel.TabIndex = 2
        Me.chkautodel.Text = "自动删除早于指定天数前的备份文件（天）:"
        Me.chkautodel.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 62)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(829, 54)
        Me.Panel3.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.Btnok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel2.Size = New System.Drawing.Size(825, 50)
        Me.Panel2.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.Location = New System.Drawing.Point(206, 6)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(100, 38)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&X 退出"
        Me.btnclose.UseVisualStyleBackColor = True
        Me.btnclose.Visible = False
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(106, 6)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 1
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(829, 62)
        Me.Panel5.TabIndex = 110
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LBmain.Location = New System.Drawing.Point(13, 21)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(262, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "设置连接到Mdb数据库"
        '
        'btnrestore
        '
        Me.btnrestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnrestore.Location = New System.Drawing.Point(576, 81)
        Me.btnrestore.Margin = New System.Windows.Forms.Padding(4)
        Me.btnrestore.Name = "btnrestore"
        Me.btnrestore.Size = New System.Drawing.Size(105, 28)
        Me.btnrestore.TabIndex = 3
        Me.btnrestore.Text = "恢复数据"
        Me.btnrestore.UseVisualStyleBackColor = True
        '
        'panbak
        '
        Me.panbak.Controls.Add(Me.Panel4)
        Me.panbak.Controls.Add(Me.Panel1)
        Me.panbak.Controls.Add(Me.btnbak)
        Me.panbak.Controls.Add(Me.btnrestore)
        Me.panbak.Controls.Add(Me.btnselectpath)
        Me.panbak.Controls.Add(Me.txtbakpath)
        Me.panbak.Controls.Add(Me.Label2)
        Me.panbak.Location = New System.Drawing.Point(12, 267)
        Me.panbak.Name = "panbak"
        Me.panbak.Size = New System.Drawing.Size(772, 332)
        Me.panbak.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.nudday)
        Me.Panel4.Controls.Add(Me.chkautodel)
        Me.Panel4.Controls.Add(Me.optbak_replace)
        Me.Panel4.Controls.Add(Me.optbak_date)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(18, 225)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(734, 96)
        Me.Panel4.TabIndex = 5
        '
        'nudday
        '
        Me.nudday.Location = New System.Drawing.Point(481, 60)
        Me.nudday.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nudday.Name = "nudday"
        Me.nudday.Size = New System.Drawing.Size(75, 25)
        Me.nudday.TabIndex = 12
        Me.nudday.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudday.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.nudBak_auto_time)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.OptBak_auto_mode_auto)
        Me.Panel1.Controls.Add(Me.optBak_auto_mode_exit)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(17, 111)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 104)
        Me.Panel1.TabIndex = 4
        '
        'nudBak_auto_time
        '
        Me.nudBak_auto_time.Location = New System.Drawing.Point(400, 64)
        Me.nudBak_auto_time.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.nudBak_auto_time.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudBak_auto_time.Name = "nudBak_auto_time"
        Me.nudBak_auto_time.Size = New System.Drawing.Size(75, 25)
        Me.nudBak_auto_time.TabIndex = 2
        Me.nudBak_auto_time.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudBak_auto_time.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(136, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(240, 15)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "发生一次备份的间隔时间（分钟）:"
        '
        'OptBak_auto_mode_auto
        '
        Me.OptBak_auto_mode_auto.AutoSize = True
        Me.OptBak_auto_mode_auto.Location = New System.Drawing.Point(112, 40)
        Me.OptBak_auto_mode_auto.Name = "OptBak_auto_mode_auto"
        Me.OptBak_auto_mode_auto.Size = New System.Drawing.Size(419, 19)
        Me.OptBak_auto_mode_auto.TabIndex = 1
        Me.OptBak_auto_mode_auto.TabStop = True
        Me.OptBak_auto_mode_auto.Text = "间隔时间自动生成备份(软件退出时的备份选择还是会有的)"
        Me.OptBak_auto_mode_auto.UseVisualStyleBackColor = True
        '
        'optBak_auto_mode_exit
        '
        Me.optBak_auto_mode_exit.AutoSize = True
        Me.optBak_auto_mode_exit.Location = New System.Drawing.Point(112, 12)
        Me.optBak_auto_mode_exit.Name = "optBak_auto_mode_exit"
        Me.optBak_auto_mode_exit.Size = New System.Drawing.Size(193, 19)
        Me.optBak_auto_mode_exit.TabIndex = 0
        Me.optBak_auto_mode_exit.TabStop = True
        Me.optBak_auto_mode_exit.Text = "每次软件退出时选择备份"
        Me.optBak_auto_mode_exit.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 14)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "备份时间:"
        '
        'btnbak
        '
        Me.btnbak.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbak.Location = New System.Drawing.Point(576, 49)
        Me.btnbak.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbak.Name = "btnbak"
        Me.btnbak.Size = New System.Drawing.Size(105, 28)
        Me.btnbak.TabIndex = 2
        Me.btnbak.Text = "备 份"
        Me.btnbak.UseVisualStyleBackColor = True
        '
        'frmset_db_select_Mdb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(829, 608)
        Me.ControlBox = False
        Me.Controls.Add(Me.panbak)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.BtnSelectFile)
        Me.Controls.Add(Me.Btntest)
        Me.Controls.Add(Me.lbmdb_fn)
        Me.Controls.Add(Me.TxtDbPath)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmset_db_select_Mdb"
        Me.Text = "设置连接到Mdb数据库"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.panbak.ResumeLayout(False)
        Me.panbak.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.nudday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudBak_auto_time, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btntest As System.Windows.Forms.Button
    Friend WithEvents Btnok As System.Windows.Forms.Button
    Friend WithEvents lbmdb_fn As System.Windows.Forms.Label
    Friend WithEvents TxtDbPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSelectFile As System.Windows.Forms.Button
    Friend WithEvents btnselectpath As System.Windows.Forms.Button
    Friend WithEvents txtbakpath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optbak_date As System.Windows.Forms.RadioButton
    Friend WithEvents optbak_replace As System.Windows.Forms.RadioButton
    Friend WithEvents chkautodel As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnrestore As System.Windows.Forms.Button
    Friend WithEvents panbak As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnbak As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents nudBak_auto_time As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OptBak_auto_mode_auto As System.Windows.Forms.RadioButton
    Friend WithEvents optBak_auto_mode_exit As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents nudday As System.Windows.Forms.NumericUpDown
End Class
