Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFirstRun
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnsetgsxx_info = New System.Windows.Forms.Button()
        Me.btnsetgsxx_db = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnStore_ck_jqbh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnsetgsxx_jqbh = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnset_OfflineSale = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnset_ls = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnHelp_StoreName = New System.Windows.Forms.Button()
        Me.BtnYgxx = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Btnhelp_Firstrum = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnAbout = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnreadme = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 44)
        Me.Panel1.TabIndex = 18
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(13, 9)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "快速设置"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1、自已公司的相关信息录入"
        '
        'btnsetgsxx_info
        '
        Me.btnsetgsxx_info.AutoSize = True
        Me.btnsetgsxx_info.Location = New System.Drawing.Point(39, 94)
        Me.btnsetgsxx_info.Name = "btnsetgsxx_info"
        Me.btnsetgsxx_info.Size = New System.Drawing.Size(71, 28)
        Me.btnsetgsxx_info.TabIndex = 0
        Me.btnsetgsxx_info.Text = "设置"
        Me.btnsetgsxx_info.UseVisualStyleBackColor = True
        '
        'btnsetgsxx_db
        '
        Me.btnsetgsxx_db.AutoSize = True
        Me.btnsetgsxx_db.Location = New System.Drawing.Point(39, 157)
        Me.btnsetgsxx_db.Name = "btnsetgsxx_db"
        Me.btnsetgsxx_db.Size = New System.Drawing.Size(71, 28)
        Me.btnsetgsxx_db.TabIndex = 1
        Me.btnsetgsxx_db.Text = "设置"
        Me.btnsetgsxx_db.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(337, 15)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "2、软件使用的数据库类型选择（Mdb,SqlServer)"
        '
        'btnStore_ck_jqbh
        '
        Me.btnStore_ck_jqbh.AutoSize = True
        Me.btnStore_ck_jqbh.Location = New System.Drawing.Point(39, 220)
        Me.btnStore_ck_jqbh.Name = "btnStore_ck_jqbh"
        Me.btnStore_ck_jqbh.Size = New System.Drawing.Size(71, 28)
        Me.btnStore_ck_jqbh.TabIndex = 2
        Me.btnStore_ck_jqbh.Text = "设置"
        Me.btnStore_ck_jqbh.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(255, 15)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "3、管理门店信息及所属的仓库和机器"
        '
        'btnsetgsxx_jqbh
        '
        Me.btnsetgsxx_jqbh.AutoSize = True
        Me.btnsetgsxx_jqbh.Location = New System.Drawing.Point(39, 282)
        Me.btnsetgsxx_jqbh.Name = "btnsetgsxx_jqbh"
        Me.btnsetgsxx_jqbh.Size = New System.Drawing.Size(71, 28)
        Me.btnsetgsxx_jqbh.TabIndex = 5
        Me.btnsetgsxx_jqbh.Text = "设置"
        Me.btnsetgsxx_jqbh.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 260)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 15)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "4、选择本机的机器编号"
        '
        'btnset_OfflineSale
        '
        Me.btnset_OfflineSale.AutoSize = True
        Me.btnset_OfflineSale.Location = New System.Drawing.Point(39, 470)
        Me.btnset_OfflineSale.Name = "btnset_OfflineSale"
        Me.btnset_OfflineSale.Size = New System.Drawing.Size(71, 28)
        Me.btnset_OfflineSale.TabIndex = 9
        Me.btnset_OfflineSale.Text = "设置"
        Me.btnset_OfflineSale.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 448)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(480, 15)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "7、启用断网销售功能（与主机断开时可以正常零售、自动上传、下载）"
        '
        'btnset_ls
        '
        Me.btnset_ls.AutoSize = True
        Me.btnset_ls.Location = New System.Drawing.Point(39, 407)
        Me.btnset_ls.Name = "btnset_ls"
        Me.btnset_ls.Size = New System.Drawing.Size(71, 28)
        Me.btnset_ls.TabIndex = 7
        Me.btnset_ls.Text = "设置"
        Me.btnset_ls.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 385)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(473, 15)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "6、启用分店管理功能(商品在每个门店的零售价、零售折扣）"
        '
        'BtnHelp_StoreName
        '
        Me.BtnHelp_StoreName.AutoSize = True
        Me.BtnHelp_StoreName.Location = New System.Drawing.Point(116, 407)
        Me.BtnHelp_StoreName.Name = "BtnHelp_StoreName"
        Me.BtnHelp_StoreName.Size = New System.Drawing.Size(71, 28)
        Me.BtnHelp_StoreName.TabIndex = 8
        Me.BtnHelp_StoreName.Text = "说明"
        Me.BtnHelp_StoreName.UseVisualStyleBackColor = True
        '
        'BtnYgxx
        '
        Me.BtnYgxx.AutoSize = True
        Me.BtnYgxx.Location = New System.Drawing.Point(39, 345)
        Me.BtnYgxx.Name = "BtnYgxx"
        Me.BtnYgxx.Size = New System.Drawing.Size(71, 28)
        Me.BtnYgxx.TabIndex = 6
        Me.BtnYgxx.Text = "设置"
        Me.BtnYgxx.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 323)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 15)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "5、员工及操作权限"
        '
        'Btnhelp_Firstrum
        '
        Me.Btnhelp_Firstrum.AutoSize = True
        Me.Btnhelp_Firstrum.Location = New System.Drawing.Point(545, 61)
        Me.Btnhelp_Firstrum.Name = "Btnhelp_Firstrum"
        Me.Btnhelp_Firstrum.Size = New System.Drawing.Size(104, 37)
        Me.Btnhelp_Firstrum.TabIndex = 10
        Me.Btnhelp_Firstrum.Text = "软件流程"
        Me.Btnhelp_Firstrum.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(545, 150)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(104, 37)
        Me.Btnclose.TabIndex = 12
        Me.Btnclose.Text = "关 闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnAbout
        '
        Me.BtnAbout.AutoSize = True
        Me.BtnAbout.Location = New System.Drawing.Point(545, 104)
        Me.BtnAbout.Name = "BtnAbout"
        Me.BtnAbout.Size = New System.Drawing.Size(104, 37)
        Me.BtnAbout.TabIndex = 11
        Me.BtnAbout.Text = "关于软件"
        Me.BtnAbout.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 512)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(278, 15)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "8、使用书籍资料库,提高软件的使用效率"
        '
        'btnreadme
        '
        Me.btnreadme.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnreadme.Image = My.Resources.Resources.问号
        Me.btnreadme.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnreadme.Location = New System.Drawing.Point(319, 499)
        Me.btnreadme.Margin = New System.Windows.Forms.Padding(4)
        Me.btnreadme.Name = "btnreadme"
        Me.btnreadme.Size = New System.Drawing.Size(71, 28)
        Me.btnreadme.TabIndex = 42
        Me.btnreadme.Text = "  说明"
        Me.btnreadme.UseVisualStyleBackColor = True
        '
        'FrmFirstRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(670, 601)
        Me.Controls.Add(Me.btnreadme)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnAbout)
        Me.Controls.Add(Me.Btnclose)
        Me.Controls.Add(Me.Btnhelp_Firstrum)
        Me.Controls.Add(Me.BtnYgxx)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnHelp_StoreName)
        Me.Controls.Add(Me.btnset_OfflineSale)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnset_ls)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnsetgsxx_jqbh)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnStore_ck_jqbh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnsetgsxx_db)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnsetgsxx_info)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFirstRun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "快速设置"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnsetgsxx_info As System.Windows.Forms.Button
    Friend WithEvents btnsetgsxx_db As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnStore_ck_jqbh As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnsetgsxx_jqbh As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnset_OfflineSale As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnset_ls As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnHelp_StoreName As System.Windows.Forms.Button
    Friend WithEvents BtnYgxx As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Btnhelp_Firstrum As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnAbout As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnreadme As System.Windows.Forms.Button
End Class
