<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSqlDb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSqlDb))
        Me.Btnok = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.TxtSQLPassword = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtSQLUsername = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSQLDBname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtSQLServerName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbDbVer = New System.Windows.Forms.ComboBox()
        Me.BtnRestore_Sql_Db = New System.Windows.Forms.Button()
        Me.BtnBak_Sql_Db = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnTestLink = New System.Windows.Forms.Button()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btnok
        '
        Me.Btnok.AutoSize = True
        Me.Btnok.Location = New System.Drawing.Point(41, 367)
        Me.Btnok.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(191, 47)
        Me.Btnok.TabIndex = 1
        Me.Btnok.Text = "创建新数据库"
        Me.Btnok.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(763, 62)
        Me.Panel5.TabIndex = 123
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.BackColor = System.Drawing.Color.Transparent
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(13, 21)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(184, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "SQL数据库工具"
        '
        'TxtSQLPassword
        '
        Me.TxtSQLPassword.Location = New System.Drawing.Point(152, 109)
        Me.TxtSQLPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLPassword.Name = "TxtSQLPassword"
        Me.TxtSQLPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtSQLPassword.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLPassword.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 119)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 15)
        Me.Label4.TabIndex = 122
        Me.Label4.Text = "用户密码："
        '
        'TxtSQLUsername
        '
        Me.TxtSQLUsername.Location = New System.Drawing.Point(152, 64)
        Me.TxtSQLUsername.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLUsername.Name = "TxtSQLUsername"
        Me.TxtSQLUsername.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLUsername.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 74)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 15)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "登录用户："
        '
        'TxtSQLDBname
        '
        Me.TxtSQLDBname.Location = New System.Drawing.Point(152, 151)
        Me.TxtSQLDBname.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLDBname.Name = "TxtSQLDBname"
        Me.TxtSQLDBname.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLDBname.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 161)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 15)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "数据库名称："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtSQLServerName
        '
        Me.TxtSQLServerName.Location = New System.Drawing.Point(152, 22)
        Me.TxtSQLServerName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLServerName.Name = "TxtSQLServerName"
        Me.TxtSQLServerName.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLServerName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 15)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "服务器地址："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 201)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 125
        Me.Label5.Text = "数据库版本："
        '
        'cmbDbVer
        '
        Me.cmbDbVer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDbVer.FormattingEnabled = True
        Me.cmbDbVer.Location = New System.Drawing.Point(152, 193)
        Me.cmbDbVer.Name = "cmbDbVer"
        Me.cmbDbVer.Size = New System.Drawing.Size(232, 23)
        Me.cmbDbVer.TabIndex = 4
        '
        'BtnRestore_Sql_Db
        '
        Me.BtnRestore_Sql_Db.AutoSize = True
        Me.BtnRestore_Sql_Db.Location = New System.Drawing.Point(41, 493)
        Me.BtnRestore_Sql_Db.Name = "BtnRestore_Sql_Db"
        Me.BtnRestore_Sql_Db.Size = New System.Drawing.Size(191, 47)
        Me.BtnRestore_Sql_Db.TabIndex = 3
        Me.BtnRestore_Sql_Db.Text = "从备份文件恢复sql数据库"
        Me.BtnRestore_Sql_Db.UseVisualStyleBackColor = True
        '
        'BtnBak_Sql_Db
        '
        Me.BtnBak_Sql_Db.AutoSize = True
        Me.BtnBak_Sql_Db.Location = New System.Drawing.Point(41, 430)
        Me.BtnBak_Sql_Db.Name = "BtnBak_Sql_Db"
        Me.BtnBak_Sql_Db.Size = New System.Drawing.Size(191, 47)
        Me.BtnBak_Sql_Db.TabIndex = 2
        Me.BtnBak_Sql_Db.Text = "备份sql数据库"
        Me.BtnBak_Sql_Db.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TxtSQLDBname)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TxtSQLPassword)
        Me.Panel1.Controls.Add(Me.cmbDbVer)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxtSQLUsername)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TxtSQLServerName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(13, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 242)
        Me.Panel1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 85)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 15)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "SQL服务器的连接参数："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(250, 367)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(458, 15)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "功能:软件新安装后,使用此功能在服务器电脑上创建一个空白数据库"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(250, 446)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(338, 15)
        Me.Label7.TabIndex = 134
        Me.Label7.Text = "功能:将服务器上的数据库备份到服务器电脑的D盘"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(250, 509)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(285, 15)
        Me.Label8.TabIndex = 135
        Me.Label8.Text = "功能:将备份文件恢复到服务器的数据库里"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(287, 387)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(327, 15)
        Me.Label9.TabIndex = 136
        Me.Label9.Text = "前提条件：要先安装有sql server数据库服务器"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(363, 407)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(187, 15)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "创建功能要在服务器上使用"
        '
        'btnTestLink
        '
        Me.btnTestLink.AutoSize = True
        Me.btnTestLink.Location = New System.Drawing.Point(471, 275)
        Me.btnTestLink.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTestLink.Name = "btnTestLink"
        Me.btnTestLink.Size = New System.Drawing.Size(191, 47)
        Me.btnTestLink.TabIndex = 140
        Me.btnTestLink.Text = "测试连接"
        Me.btnTestLink.UseVisualStyleBackColor = True
        '
        'frmSqlDb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 571)
        Me.Controls.Add(Me.btnTestLink)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Btnok)
        Me.Controls.Add(Me.BtnBak_Sql_Db)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.BtnRestore_Sql_Db)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSqlDb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQL数据库工具"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btnok As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TxtSQLPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtSQLUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSQLDBname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSQLServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbDbVer As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRestore_Sql_Db As System.Windows.Forms.Button
    Friend WithEvents BtnBak_Sql_Db As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnTestLink As System.Windows.Forms.Button
End Class
