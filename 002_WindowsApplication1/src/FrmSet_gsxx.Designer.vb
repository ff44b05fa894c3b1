<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSet_gsxx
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
        Me.PanGSXX = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtsh = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtdz = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtzh = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtemail = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtkhh = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtcz = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txthttp = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtdh = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtsj = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtgsmc = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtlxr = New System.Windows.Forms.TextBox
        Me.btnjqbh = New System.Windows.Forms.Button
        Me.cmbjqbh = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnclose = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.Btnsave = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.optdbtype_MDB = New System.Windows.Forms.RadioButton
        Me.optdbtype_SQL = New System.Windows.Forms.RadioButton
        Me.btnset_mdb = New System.Windows.Forms.Button
        Me.btnset_sql = New System.Windows.Forms.Button
        Me.PanDbType = New System.Windows.Forms.Panel
        Me.btnhelp_mdb = New System.Windows.Forms.Button
        Me.btnhelp_sql = New System.Windows.Forms.Button
        Me.PanJQBH = New System.Windows.Forms.Panel
        Me.PanGSXX.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanDbType.SuspendLayout()
        Me.PanJQBH.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanGSXX
        '
        Me.PanGSXX.BackColor = System.Drawing.Color.Transparent
        Me.PanGSXX.Controls.Add(Me.Label8)
        Me.PanGSXX.Controls.Add(Me.txtsh)
        Me.PanGSXX.Controls.Add(Me.Label9)
        Me.PanGSXX.Controls.Add(Me.txtdz)
        Me.PanGSXX.Controls.Add(Me.Label11)
        Me.PanGSXX.Controls.Add(Me.txtzh)
        Me.PanGSXX.Controls.Add(Me.Label4)
        Me.PanGSXX.Controls.Add(Me.txtemail)
        Me.PanGSXX.Controls.Add(Me.Label5)
        Me.PanGSXX.Controls.Add(Me.txtkhh)
        Me.PanGSXX.Controls.Add(Me.Label6)
        Me.PanGSXX.Controls.Add(Me.txtcz)
        Me.PanGSXX.Controls.Add(Me.Label7)
        Me.PanGSXX.Controls.Add(Me.txthttp)
        Me.PanGSXX.Controls.Add(Me.Label2)
        Me.PanGSXX.Controls.Add(Me.txtdh)
        Me.PanGSXX.Controls.Add(Me.Label3)
        Me.PanGSXX.Controls.Add(Me.txtsj)
        Me.PanGSXX.Controls.Add(Me.Label1)
        Me.PanGSXX.Controls.Add(Me.txtgsmc)
        Me.PanGSXX.Controls.Add(Me.Label10)
        Me.PanGSXX.Controls.Add(Me.txtlxr)
        Me.PanGSXX.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanGSXX.Location = New System.Drawing.Point(0, 44)
        Me.PanGSXX.Name = "PanGSXX"
        Me.PanGSXX.Size = New System.Drawing.Size(520, 309)
        Me.PanGSXX.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 263)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "税号:"
        '
        'txtsh
        '
        Me.txtsh.Location = New System.Drawing.Point(85, 254)
        Me.txtsh.Name = "txtsh"
        Me.txtsh.Size = New System.Drawing.Size(269, 21)
        Me.txtsh.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(40, 290)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "地址:"
        '
        'txtdz
        '
        Me.txtdz.Location = New System.Drawing.Point(85, 281)
        Me.txtdz.Name = "txtdz"
        Me.txtdz.Size = New System.Drawing.Size(376, 21)
        Me.txtdz.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(40, 236)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "帐号:"
        '
        'txtzh
        '
        Me.txtzh.Location = New System.Drawing.Point(85, 227)
        Me.txtzh.Name = "txtzh"
        Me.txtzh.Size = New System.Drawing.Size(269, 21)
        Me.txtzh.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "邮箱:"
        '
        'txtemail
        '
        Me.txtemail.Location = New System.Drawing.Point(85, 174)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(269, 21)
        Me.txtemail.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 209)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "开户行:"
        '
        'txtkhh
        '
        Me.txtkhh.Location = New System.Drawing.Point(85, 201)
        Me.txtkhh.Name = "txtkhh"
        Me.txtkhh.Size = New System.Drawing.Size(269, 21)
        Me.txtkhh.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "传真:"
        '
        'txtcz
        '
        Me.txtcz.Location = New System.Drawing.Point(85, 120)
        Me.txtcz.Name = "txtcz"
        Me.txtcz.Size = New System.Drawing.Size(269, 21)
        Me.txtcz.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 156)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "网址:"
        '
        'txthttp
        '
        Me.txthttp.Location = New System.Drawing.Point(85, 147)
        Me.txthttp.Name = "txthttp"
        Me.txthttp.Size = New System.Drawing.Size(269, 21)
        Me.txthttp.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "电话:"
        '
        'txtdh
        '
        Me.txtdh.Location = New System.Drawing.Point(85, 66)
        Me.txtdh.Name = "txtdh"
        Me.txtdh.Size = New System.Drawing.Size(269, 21)
        Me.txtdh.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "手机:"
        '
        'txtsj
        '
        Me.txtsj.Location = New System.Drawing.Point(85, 94)
        Me.txtsj.Name = "txtsj"
        Me.txtsj.Size = New System.Drawing.Size(269, 21)
        Me.txtsj.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "公司名称:"
        '
        'txtgsmc
        '
        Me.txtgsmc.Location = New System.Drawing.Point(85, 13)
        Me.txtgsmc.Name = "txtgsmc"
        Me.txtgsmc.Size = New System.Drawing.Size(269, 21)
        Me.txtgsmc.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 12)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "联系人:"
        '
        'txtlxr
        '
        Me.txtlxr.Location = New System.Drawing.Point(85, 40)
        Me.txtlxr.Name = "txtlxr"
        Me.txtlxr.Size = New System.Drawing.Size(269, 21)
        Me.txtlxr.TabIndex = 1
        '
        'btnjqbh
        '
        Me.btnjqbh.Location = New System.Drawing.Point(250, 11)
        Me.btnjqbh.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnjqbh.Name = "btnjqbh"
        Me.btnjqbh.Size = New System.Drawing.Size(43, 21)
        Me.btnjqbh.TabIndex = 35
        Me.btnjqbh.Text = "选取"
        Me.btnjqbh.UseVisualStyleBackColor = True
        '
        'cmbjqbh
        '
        Me.cmbjqbh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cmbjqbh.Enabled = False
        Me.cmbjqbh.FormattingEnabled = True
        Me.cmbjqbh.Location = New System.Drawing.Point(83, 14)
        Me.cmbjqbh.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbjqbh.Name = "cmbjqbh"
        Me.cmbjqbh.Size = New System.Drawing.Size(153, 19)
        Me.cmbjqbh.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "机器编号:"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(520, 44)
        Me.Panel3.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.Btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(463, 40)
        Me.Panel2.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(154, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(79, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(75, 30)
        Me.BtnHelp.TabIndex = 1
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.AutoSize = True
        Me.Btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnsave.Location = New System.Drawing.Point(4, 5)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(75, 30)
        Me.Btnsave.TabIndex = 0
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 12)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "数据库类型:"
        '
        'optdbtype_MDB
        '
        Me.optdbtype_MDB.AutoSize = True
        Me.optdbtype_MDB.Checked = True
        Me.optdbtype_MDB.Location = New System.Drawing.Point(106, 12)
        Me.optdbtype_MDB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.optdbtype_MDB.Name = "optdbtype_MDB"
        Me.optdbtype_MDB.Size = New System.Drawing.Size(83, 16)
        Me.optdbtype_MDB.TabIndex = 1
        Me.optdbtype_MDB.TabStop = True
        Me.optdbtype_MDB.Text = "Access Mdb"
        Me.optdbtype_MDB.UseVisualStyleBackColor = True
        '
        'optdbtype_SQL
        '
        Me.optdbtype_SQL.AutoSize = True
        Me.optdbtype_SQL.Location = New System.Drawing.Point(106, 35)
        Me.optdbtype_SQL.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.optdbtype_SQL.Name = "optdbtype_SQL"
        Me.optdbtype_SQL.Size = New System.Drawing.Size(83, 16)
        Me.optdbtype_SQL.TabIndex = 3
        Me.optdbtype_SQL.Text = "Sql Server"
        Me.optdbtype_SQL.UseVisualStyleBackColor = True
        '
        'btnset_mdb
        '
        Me.btnset_mdb.Location = New System.Drawing.Point(201, 8)
        Me.btnset_mdb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnset_mdb.Name = "btnset_mdb"
        Me.btnset_mdb.Size = New System.Drawing.Size(43, 21)
        Me.btnset_mdb.TabIndex = 2
        Me.btnset_mdb.Text = "设置"
        Me.btnset_mdb.UseVisualStyleBackColor = True
        '
        'btnset_sql
        '
        Me.btnset_sql.Location = New System.Drawing.Point(201, 33)
        Me.btnset_sql.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnset_sql.Name = "btnset_sql"
        Me.btnset_sql.Size = New System.Drawing.Size(43, 21)
        Me.btnset_sql.TabIndex = 4
        Me.btnset_sql.Text = "设置"
        Me.btnset_sql.UseVisualStyleBackColor = True
        '
        'PanDbType
        '
        Me.PanDbType.Controls.Add(Me.btnhelp_mdb)
        Me.PanDbType.Controls.Add(Me.btnhelp_sql)
        Me.PanDbType.Controls.Add(Me.btnset_sql)
        Me.PanDbType.Controls.Add(Me.btnset_mdb)
        Me.PanDbType.Controls.Add(Me.optdbtype_SQL)
        Me.PanDbType.Controls.Add(Me.optdbtype_MDB)
        Me.PanDbType.Controls.Add(Me.Label13)
        Me.PanDbType.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanDbType.Location = New System.Drawing.Point(0, 398)
        Me.PanDbType.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PanDbType.Name = "PanDbType"
        Me.PanDbType.Size = New System.Drawing.Size(520, 64)
        Me.PanDbType.TabIndex = 39
        '
        'btnhelp_mdb
        '
        Me.btnhelp_mdb.Location = New System.Drawing.Point(258, 9)
        Me.btnhelp_mdb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnhelp_mdb.Name = "btnhelp_mdb"
        Me.btnhelp_mdb.Size = New System.Drawing.Size(43, 21)
        Me.btnhelp_mdb.TabIndex = 43
        Me.btnhelp_mdb.Text = "帮助"
        Me.btnhelp_mdb.UseVisualStyleBackColor = True
        '
        'btnhelp_sql
        '
        Me.btnhelp_sql.Location = New System.Drawing.Point(258, 33)
        Me.btnhelp_sql.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnhelp_sql.Name = "btnhelp_sql"
        Me.btnhelp_sql.Size = New System.Drawing.Size(43, 21)
        Me.btnhelp_sql.TabIndex = 42
        Me.btnhelp_sql.Text = "帮助"
        Me.btnhelp_sql.UseVisualStyleBackColor = True
        '
        'PanJQBH
        '
        Me.PanJQBH.Controls.Add(Me.btnjqbh)
        Me.PanJQBH.Controls.Add(Me.cmbjqbh)
        Me.PanJQBH.Controls.Add(Me.Label12)
        Me.PanJQBH.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanJQBH.Location = New System.Drawing.Point(0, 353)
        Me.PanJQBH.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PanJQBH.Name = "PanJQBH"
        Me.PanJQBH.Size = New System.Drawing.Size(520, 45)
        Me.PanJQBH.TabIndex = 36
        '
        'FrmSet_gsxx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(520, 464)
        Me.Controls.Add(Me.PanDbType)
        Me.Controls.Add(Me.PanJQBH)
        Me.Controls.Add(Me.PanGSXX)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSet_gsxx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "公司信息"
        Me.PanGSXX.ResumeLayout(False)
        Me.PanGSXX.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanDbType.ResumeLayout(False)
        Me.PanDbType.PerformLayout()
        Me.PanJQBH.ResumeLayout(False)
        Me.PanJQBH.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanGSXX As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtdh As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtsj As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtgsmc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtlxr As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtsh As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtdz As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtzh As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtkhh As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtcz As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txthttp As System.Windows.Forms.TextBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents optdbtype_MDB As System.Windows.Forms.RadioButton
    Friend WithEvents optdbtype_SQL As System.Windows.Forms.RadioButton
    Friend WithEvents btnset_mdb As System.Windows.Forms.Button
    Friend WithEvents btnset_sql As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanDbType As System.Windows.Forms.Panel
    Friend WithEvents cmbjqbh As System.Windows.Forms.ComboBox
    Friend WithEvents btnjqbh As System.Windows.Forms.Button
    Friend WithEvents PanJQBH As System.Windows.Forms.Panel
    Friend WithEvents btnhelp_mdb As System.Windows.Forms.Button
    Friend WithEvents btnhelp_sql As System.Windows.Forms.Button
End Class
