<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmygxx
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmygxx))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txtxm = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Txtdh = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbXL = New System.Windows.Forms.ComboBox()
        Me.Txtgh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DTPrzrq = New System.Windows.Forms.DateTimePicker()
        Me.Txtjj = New System.Windows.Forms.RichTextBox()
        Me.Txtpass = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbusergroup = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.ChkUse = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgvstorename = New System.Windows.Forms.DataGridView()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.OptStoreName = New System.Windows.Forms.RadioButton()
        Me.OptAllStoreName = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvck = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.OptCk = New System.Windows.Forms.RadioButton()
        Me.OptAllCk = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnlookqx = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvstorename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(414, 121)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 15)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "简介:"
        '
        'Txtxm
        '
        Me.Txtxm.Location = New System.Drawing.Point(120, 51)
        Me.Txtxm.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtxm.Name = "Txtxm"
        Me.Txtxm.Size = New System.Drawing.Size(176, 25)
        Me.Txtxm.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(50, 63)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 15)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "*姓名:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(414, 94)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "学历:"
        '
        'Txtdh
        '
        Me.Txtdh.Location = New System.Drawing.Point(469, 51)
        Me.Txtdh.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtdh.Name = "Txtdh"
        Me.Txtdh.Size = New System.Drawing.Size(176, 25)
        Me.Txtdh.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(384, 62)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 600
        Me.Label4.Text = "联系电话:"
        '
        'CmbXL
        '
        Me.CmbXL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbXL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbXL.FormattingEnabled = True
        Me.CmbXL.Location = New System.Drawing.Point(469, 84)
        Me.CmbXL.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbXL.Name = "CmbXL"
        Me.CmbXL.Size = New System.Drawing.Size(176, 23)
        Me.CmbXL.TabIndex = 6
        '
        'Txtgh
        '
        Me.Txtgh.Location = New System.Drawing.Point(120, 17)
        Me.Txtgh.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtgh.Name = "Txtgh"
        Me.Txtgh.Size = New System.Drawing.Size(176, 25)
        Me.Txtgh.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 29)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*工号:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(28, 164)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 15)
        Me.Label29.TabIndex = 603
        Me.Label29.Text = "入职日期:"
        '
        'DTPrzrq
        '
        Me.DTPrzrq.Location = New System.Drawing.Point(120, 153)
        Me.DTPrzrq.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPrzrq.Name = "DTPrzrq"
        Me.DTPrzrq.Size = New System.Drawing.Size(176, 25)
        Me.DTPrzrq.TabIndex = 4
        '
        'Txtjj
        '
        Me.Txtjj.Location = New System.Drawing.Point(469, 116)
        Me.Txtjj.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtjj.Name = "Txtjj"
        Me.Txtjj.Size = New System.Drawing.Size(176, 61)
        Me.Txtjj.TabIndex = 7
        Me.Txtjj.Text = ""
        '
        'Txtpass
        '
        Me.Txtpass.Location = New System.Drawing.Point(120, 118)
        Me.Txtpass.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtpass.Name = "Txtpass"
        Me.Txtpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Txtpass.Size = New System.Drawing.Size(176, 25)
        Me.Txtpass.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 129)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 606
        Me.Label3.Text = "登录密码:"
        '
        'cmbusergroup
        '
        Me.cmbusergroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbusergroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbusergroup.FormattingEnabled = True
        Me.cmbusergroup.Location = New System.Drawing.Point(120, 86)
        Me.cmbusergroup.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbusergroup.Name = "cmbusergroup"
        Me.cmbusergroup.Size = New System.Drawing.Size(176, 23)
        Me.cmbusergroup.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(35, 94)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 15)
        Me.Label6.TabIndex = 608
        Me.Label6.Text = "*用户组:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 50)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(669, 54)
        Me.Panel2.TabIndex = 9
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnclose)
        Me.Panel4.Controls.Add(Me.btnsave)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel4.Size = New System.Drawing.Size(491, 50)
        Me.Panel4.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(106, 6)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(100, 38)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(6, 6)
        Me.btnsave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(100, 38)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "&S 保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'ChkUse
        '
        Me.ChkUse.AutoSize = True
        Me.ChkUse.Location = New System.Drawing.Point(469, 23)
        Me.ChkUse.Name = "ChkUse"
        Me.ChkUse.Size = New System.Drawing.Size(59, 19)
        Me.ChkUse.TabIndex = 8
        Me.ChkUse.Text = "有效"
        Me.ChkUse.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(669, 50)
        Me.Panel1.TabIndex = 610
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(13, 12)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "员工信息"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(20, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(629, 324)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgvstorename)
        Me.TabPage3.Controls.Add(Me.Panel6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(621, 295)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "门店查看权限"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgvstorename
        '
        Me.dgvstorename.AllowUserToAddRows = False
        Me.dgvstorename.AllowUserToDeleteRows = False
        Me.dgvstorename.AllowUserToResizeRows = False
        Me.dgvstorename.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvstorename.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvstorename.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvstorename.Location = New System.Drawing.Point(3, 78)
        Me.dgvstorename.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvstorename.Name = "dgvstorename"
        Me.dgvstorename.ReadOnly = True
        Me.dgvstorename.RowHeadersVisible = False
        Me.dgvstorename.RowTemplate.Height = 23
        Me.dgvstorename.Size = New System.Drawing.Size(615, 214)
        Me.dgvstorename.TabIndex = 5
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.OptStoreName)
        Me.Panel6.Controls.Add(Me.OptAllStoreName)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(615, 75)
        Me.Panel6.TabIndex = 6
        '
        'OptStoreName
        '
        Me.OptStoreName.AutoSize = True
        Me.OptStoreName.Location = New System.Drawing.Point(23, 44)
        Me.OptStoreName.Name = "OptStoreName"
        Me.OptStoreName.Size = New System.Drawing.Size(178, 19)
        Me.OptStoreName.TabIndex = 4
        Me.OptStoreName.Text = "指定表格中的部分门店"
        Me.OptStoreName.UseVisualStyleBackColor = True
        '
        'OptAllStoreName
        '
        Me.OptAllStoreName.AutoSize = True
        Me.OptAllStoreName.Checked = True
        Me.OptAllStoreName.Location = New System.Drawing.Point(23, 18)
        Me.OptAllStoreName.Name = "OptAllStoreName"
        Me.OptAllStoreName.Size = New System.Drawing.Size(88, 19)
        Me.OptAllStoreName.TabIndex = 3
        Me.OptAllStoreName.TabStop = True
        Me.OptAllStoreName.Text = "所有门店"
        Me.OptAllStoreName.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvck)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(560, 295)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "仓库操作权限"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvck
        '
        Me.dgvck.AllowUserToAddRows = False
        Me.dgvck.AllowUserToDeleteRows = False
        Me.dgvck.AllowUserToResizeRows = False
        Me.dgvck.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvck.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvck.Location = New System.Drawing.Point(3, 73)
        Me.dgvck.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvck.Name = "dgvck"
        Me.dgvck.ReadOnly = True
        Me.dgvck.RowHeadersVisible = False
        Me.dgvck.RowTemplate.Height = 23
        Me.dgvck.Size = New System.Drawing.Size(554, 219)
        Me.dgvck.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.OptCk)
        Me.Panel3.Controls.Add(Me.OptAllCk)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(554, 70)
        Me.Panel3.TabIndex = 3
        '
        'OptCk
        '
        Me.OptCk.AutoSize = True
        Me.OptCk.Location = New System.Drawing.Point(12, 45)
        Me.OptCk.Name = "OptCk"
        Me.OptCk.Size = New System.Drawing.Size(178, 19)
        Me.OptCk.TabIndex = 1
        Me.OptCk.Text = "指定表格中的部分仓库"
        Me.OptCk.UseVisualStyleBackColor = True
        '
        'OptAllCk
        '
        Me.OptAllCk.AutoSize = True
        Me.OptAllCk.Checked = True
        Me.OptAllCk.Location = New System.Drawing.Point(12, 19)
        Me.OptAllCk.Name = "OptAllCk"
        Me.OptAllCk.Size = New System.Drawing.Size(88, 19)
        Me.OptAllCk.TabIndex = 0
        Me.OptAllCk.TabStop = True
        Me.OptAllCk.Text = "所有仓库"
        Me.OptAllCk.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnlookqx)
        Me.Panel5.Controls.Add(Me.ChkUse)
        Me.Panel5.Controls.Add(Me.cmbusergroup)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.Txtpass)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Txtjj)
        Me.Panel5.Controls.Add(Me.Txtxm)
        Me.Panel5.Controls.Add(Me.DTPrzrq)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label29)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Txtdh)
        Me.Panel5.Controls.Add(Me.Txtgh)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.CmbXL)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 104)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(669, 190)
        Me.Panel5.TabIndex = 612
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TabControl1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 294)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(20, 5, 20, 5)
        Me.Panel7.Size = New System.Drawing.Size(669, 334)
        Me.Panel7.TabIndex = 0
        '
        'btnlookqx
        '
        Me.btnlookqx.AutoSize = True
        Me.btnlookqx.Location = New System.Drawing.Point(303, 84)
        Me.btnlookqx.Name = "btnlookqx"
        Me.btnlookqx.Size = New System.Drawing.Size(65, 26)
        Me.btnlookqx.TabIndex = 614
        Me.btnlookqx.Text = "权限"
        Me.btnlookqx.UseVisualStyleBackColor = True
        '
        'frmygxx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(669, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmygxx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工信息"
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvstorename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Txtxm As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Txtdh As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbXL As System.Windows.Forms.ComboBox
    Friend WithEvents Txtgh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents DTPrzrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Txtjj As System.Windows.Forms.RichTextBox
    Friend WithEvents Txtpass As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbusergroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents ChkUse As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvck As System.Windows.Forms.DataGridView
    Friend WithEvents OptCk As System.Windows.Forms.RadioButton
    Friend WithEvents OptAllCk As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgvstorename As System.Windows.Forms.DataGridView
    Friend WithEvents OptStoreName As System.Windows.Forms.RadioButton
    Friend WithEvents OptAllStoreName As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnlookqx As System.Windows.Forms.Button
End Class
