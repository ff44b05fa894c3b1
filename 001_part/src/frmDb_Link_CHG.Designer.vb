<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDb_Link_CHG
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
        Me.BtnSelectFile = New System.Windows.Forms.Button()
        Me.TxtDbPath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PanSql = New System.Windows.Forms.Panel()
        Me.BtnSave_Sql = New System.Windows.Forms.Button()
        Me.TxtSQLDBname = New System.Windows.Forms.TextBox()
        Me.TxtSQLPassword = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtSQLUsername = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSQLServerName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PanMdb = New System.Windows.Forms.Panel()
        Me.BtnSave_Mdb = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btndwxs = New System.Windows.Forms.Button()
        Me.chkdwxs = New System.Windows.Forms.CheckBox()
        Me.Panel5.SuspendLayout()
        Me.PanSql.SuspendLayout()
        Me.PanMdb.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSelectFile
        '
        Me.BtnSelectFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelectFile.Location = New System.Drawing.Point(609, 17)
        Me.BtnSelectFile.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.Size = New System.Drawing.Size(58, 28)
        Me.BtnSelectFile.TabIndex = 1
        Me.BtnSelectFile.Text = " 选择"
        Me.BtnSelectFile.UseVisualStyleBackColor = True
        '
        'TxtDbPath
        '
        Me.TxtDbPath.Location = New System.Drawing.Point(148, 21)
        Me.TxtDbPath.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDbPath.Name = "TxtDbPath"
        Me.TxtDbPath.Size = New System.Drawing.Size(453, 25)
        Me.TxtDbPath.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 31)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 15)
        Me.Label2.TabIndex = 147
        Me.Label2.Text = "数据库存放路径："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(733, 62)
        Me.Panel5.TabIndex = 148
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
        Me.LBmain.Size = New System.Drawing.Size(298, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "数据库连接参数修改工具"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 14)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 15)
        Me.Label10.TabIndex = 151
        Me.Label10.Text = "SQL服务器的连接参数："
        '
        'PanSql
        '
        Me.PanSql.Controls.Add(Me.BtnSave_Sql)
        Me.PanSql.Controls.Add(Me.Label10)
        Me.PanSql.Controls.Add(Me.TxtSQLDBname)
        Me.PanSql.Controls.Add(Me.TxtSQLPassword)
        Me.PanSql.Controls.Add(Me.Label1)
        Me.PanSql.Controls.Add(Me.Label4)
        Me.PanSql.Controls.Add(Me.TxtSQLUsername)
        Me.PanSql.Controls.Add(Me.Label3)
        Me.PanSql.Controls.Add(Me.TxtSQLServerName)
        Me.PanSql.Controls.Add(Me.Label6)
        Me.PanSql.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanSql.Location = New System.Drawing.Point(0, 62)
        Me.PanSql.Name = "PanSql"
        Me.PanSql.Size = New System.Drawing.Size(733, 238)
        Me.PanSql.TabIndex = 0
        '
        'BtnSave_Sql
        '
        Me.BtnSave_Sql.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave_Sql.Location = New System.Drawing.Point(519, 174)
        Me.BtnSave_Sql.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave_Sql.Name = "BtnSave_Sql"
        Me.BtnSave_Sql.Size = New System.Drawing.Size(99, 35)
        Me.BtnSave_Sql.TabIndex = 4
        Me.BtnSave_Sql.Text = "保 存"
        Me.BtnSave_Sql.UseVisualStyleBackColor = True
        '
        'TxtSQLDBname
        '
        Me.TxtSQLDBname.Location = New System.Drawing.Point(152, 184)
        Me.TxtSQLDBname.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLDBname.Name = "TxtSQLDBname"
        Me.TxtSQLDBname.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLDBname.TabIndex = 3
        '
        'TxtSQLPassword
        '
        Me.TxtSQLPassword.Location = New System.Drawing.Point(152, 142)
        Me.TxtSQLPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLPassword.Name = "TxtSQLPassword"
        Me.TxtSQLPassword.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLPassword.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 194)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 15)
        Me.Label1.TabIndex = 120
        Me.Label1.Text = "数据库名称："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 152)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 15)
        Me.Label4.TabIndex = 122
        Me.Label4.Text = "用户密码："
        '
        'TxtSQLUsername
        '
        Me.TxtSQLUsername.Location = New System.Drawing.Point(152, 97)
        Me.TxtSQLUsername.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLUsername.Name = "TxtSQLUsername"
        Me.TxtSQLUsername.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLUsername.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 107)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 15)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "登录用户："
        '
        'TxtSQLServerName
        '
        Me.TxtSQLServerName.Location = New System.Drawing.Point(152, 55)
        Me.TxtSQLServerName.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSQLServerName.Name = "TxtSQLServerName"
        Me.TxtSQLServerName.Size = New System.Drawing.Size(232, 25)
        Me.TxtSQLServerName.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 65)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 15)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "服务器地址："
        '
        'PanMdb
        '
        Me.PanMdb.Controls.Add(Me.BtnSave_Mdb)
        Me.PanMdb.Controls.Add(Me.BtnSelectFile)
        Me.PanMdb.Controls.Add(Me.TxtDbPath)
        Me.PanMdb.Controls.Add(Me.Label2)
        Me.PanMdb.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanMdb.Location = New System.Drawing.Point(0, 300)
        Me.PanMdb.Name = "PanMdb"
        Me.PanMdb.Size = New System.Drawing.Size(733, 142)
        Me.PanMdb.TabIndex = 1
        '
        'BtnSave_Mdb
        '
        Me.BtnSave_Mdb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave_Mdb.Location = New System.Drawing.Point(309, 73)
        Me.BtnSave_Mdb.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave_Mdb.Name = "BtnSave_Mdb"
        Me.BtnSave_Mdb.Size = New System.Drawing.Size(99, 35)
        Me.BtnSave_Mdb.TabIndex = 2
        Me.BtnSave_Mdb.Text = "保 存"
        Me.BtnSave_Mdb.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btndwxs)
        Me.Panel1.Controls.Add(Me.chkdwxs)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 442)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(733, 53)
        Me.Panel1.TabIndex = 150
        '
        'btndwxs
        '
        Me.btndwxs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndwxs.Location = New System.Drawing.Point(194, 9)
        Me.btndwxs.Margin = New System.Windows.Forms.Padding(4)
        Me.btndwxs.Name = "btndwxs"
        Me.btndwxs.Size = New System.Drawing.Size(99, 35)
        Me.btndwxs.TabIndex = 3
        Me.btndwxs.Text = "保 存"
        Me.btndwxs.UseVisualStyleBackColor = True
        '
        'chkdwxs
        '
        Me.chkdwxs.AutoSize = True
        Me.chkdwxs.Location = New System.Drawing.Point(18, 17)
        Me.chkdwxs.Name = "chkdwxs"
        Me.chkdwxs.Size = New System.Drawing.Size(119, 19)
        Me.chkdwxs.TabIndex = 0
        Me.chkdwxs.Text = "启用断网销售"
        Me.chkdwxs.UseVisualStyleBackColor = True
        '
        'frmDb_Link_CHG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 515)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanMdb)
        Me.Controls.Add(Me.PanSql)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "frmDb_Link_CHG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据库连接参数修改工具"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanSql.ResumeLayout(False)
        Me.PanSql.PerformLayout()
        Me.PanMdb.ResumeLayout(False)
        Me.PanMdb.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSelectFile As System.Windows.Forms.Button
    Friend WithEvents TxtDbPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PanSql As System.Windows.Forms.Panel
    Friend WithEvents TxtSQLDBname As System.Windows.Forms.TextBox
    Friend WithEvents TxtSQLPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtSQLUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSQLServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanMdb As System.Windows.Forms.Panel
    Friend WithEvents BtnSave_Sql As System.Windows.Forms.Button
    Friend WithEvents BtnSave_Mdb As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btndwxs As System.Windows.Forms.Button
    Friend WithEvents chkdwxs As System.Windows.Forms.CheckBox

End Class
