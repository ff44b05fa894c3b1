<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmupsoft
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmupsoft))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LbNewVer = New System.Windows.Forms.Label()
        Me.LbCurVer = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtpath = New System.Windows.Forms.TextBox()
        Me.BtnSelectFile = New System.Windows.Forms.Button()
        Me.lbSoftName = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkbak = New System.Windows.Forms.CheckBox()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnSelectFile2 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbstate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "软件当前版本："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(50, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "升级包版本："
        '
        'LbNewVer
        '
        Me.LbNewVer.AutoSize = True
        Me.LbNewVer.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LbNewVer.Location = New System.Drawing.Point(157, 68)
        Me.LbNewVer.Name = "LbNewVer"
        Me.LbNewVer.Size = New System.Drawing.Size(103, 15)
        Me.LbNewVer.TabIndex = 3
        Me.LbNewVer.Text = "升级包版本："
        '
        'LbCurVer
        '
        Me.LbCurVer.AutoSize = True
        Me.LbCurVer.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LbCurVer.Location = New System.Drawing.Point(157, 177)
        Me.LbCurVer.Name = "LbCurVer"
        Me.LbCurVer.Size = New System.Drawing.Size(87, 15)
        Me.LbCurVer.TabIndex = 2
        Me.LbCurVer.Text = "软件版本："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "软件安装路径："
        '
        'txtpath
        '
        Me.txtpath.Location = New System.Drawing.Point(157, 100)
        Me.txtpath.Name = "txtpath"
        Me.txtpath.Size = New System.Drawing.Size(407, 25)
        Me.txtpath.TabIndex = 2
        '
        'BtnSelectFile
        '
        Me.BtnSelectFile.Image = CType(resources.GetObject("BtnSelectFile.Image"), System.Drawing.Image)
        Me.BtnSelectFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelectFile.Location = New System.Drawing.Point(571, 98)
        Me.BtnSelectFile.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.Size = New System.Drawing.Size(76, 28)
        Me.BtnSelectFile.TabIndex = 3
        Me.BtnSelectFile.Text = "   选择"
        Me.BtnSelectFile.UseVisualStyleBackColor = True
        '
        'lbSoftName
        '
        Me.lbSoftName.AutoSize = True
        Me.lbSoftName.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbSoftName.Location = New System.Drawing.Point(157, 37)
        Me.lbSoftName.Name = "lbSoftName"
        Me.lbSoftName.Size = New System.Drawing.Size(103, 15)
        Me.lbSoftName.TabIndex = 8
        Me.lbSoftName.Text = "升级包版本："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(65, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "软件名称："
        '
        'chkbak
        '
        Me.chkbak.AutoSize = True
        Me.chkbak.Checked = True
        Me.chkbak.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbak.Location = New System.Drawing.Point(157, 140)
        Me.chkbak.Name = "chkbak"
        Me.chkbak.Size = New System.Drawing.Size(134, 19)
        Me.chkbak.TabIndex = 4
        Me.chkbak.Text = "升级前进行备份"
        Me.chkbak.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(437, 248)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(102, 38)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "开始升级"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(545, 248)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(102, 38)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "退出"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.BtnSelectFile2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 322)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(662, 162)
        Me.Panel1.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "升级前请先插好加密锁"
        '
        'BtnSelectFile2
        '
        Me.BtnSelectFile2.Image = CType(resources.GetObject("BtnSelectFile2.Image"), System.Drawing.Image)
        Me.BtnSelectFile2.Location = New System.Drawing.Point(146, 122)
        Me.BtnSelectFile2.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelectFile2.Name = "BtnSelectFile2"
        Me.BtnSelectFile2.Size = New System.Drawing.Size(29, 25)
        Me.BtnSelectFile2.TabIndex = 0
        Me.BtnSelectFile2.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(182, 127)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(247, 15)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "点击此按钮，可以查找软件安装路径"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(143, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(247, 15)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "是指大洋软件在您电脑上安装的目录"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(25, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "软件安装路径："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(25, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(487, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "如果是多用户连机使用大洋软件，需要对每台电脑上的大洋软件进行升级"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(25, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(547, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "升级前请先退出大洋软件，如果是多用户连机的也请先退出其它电脑上的大洋软件"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 15)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "升级说明："
        '
        'lbstate
        '
        Me.lbstate.AutoSize = True
        Me.lbstate.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbstate.ForeColor = System.Drawing.Color.Red
        Me.lbstate.Location = New System.Drawing.Point(157, 211)
        Me.lbstate.Name = "lbstate"
        Me.lbstate.Size = New System.Drawing.Size(34, 15)
        Me.lbstate.TabIndex = 13
        Me.lbstate.Text = "..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(65, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "操作进度："
        '
        'Frmupsoft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(662, 484)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbstate)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.chkbak)
        Me.Controls.Add(Me.lbSoftName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnSelectFile)
        Me.Controls.Add(Me.txtpath)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LbNewVer)
        Me.Controls.Add(Me.LbCurVer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frmupsoft"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "大洋软件升级"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LbNewVer As System.Windows.Forms.Label
    Friend WithEvents LbCurVer As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtpath As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelectFile As System.Windows.Forms.Button
    Friend WithEvents lbSoftName As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkbak As System.Windows.Forms.CheckBox
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnSelectFile2 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbstate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
