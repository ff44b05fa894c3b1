<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmwxxcx_hy_enter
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
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optYxq_Flag_yes = New System.Windows.Forms.RadioButton()
        Me.optYxq_Flag_no = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtpyxq_end = New System.Windows.Forms.DateTimePicker()
        Me.dtpyxq_start = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkhy_look_sp_flag = New System.Windows.Forms.CheckBox()
        Me.nudlookdaynum = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkhy_look_jfchgjr_flag = New System.Windows.Forms.CheckBox()
        Me.chkhy_look_yechgjr_flag = New System.Windows.Forms.CheckBox()
        Me.chkhy_look_xfjr_flag = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Optwsclb = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectallqtsx = New System.Windows.Forms.Button()
        Me.dgvqtsx = New System.Windows.Forms.DataGridView()
        Me.chkhy_look_lsj_flag = New System.Windows.Forms.CheckBox()
        Me.Optsplb = New System.Windows.Forms.RadioButton()
        Me.Optall = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectsplb = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.opthylb = New System.Windows.Forms.RadioButton()
        Me.opthy_all = New System.Windows.Forms.RadioButton()
        Me.btnhy_selectlb = New System.Windows.Forms.Button()
        Me.dgvhylb = New System.Windows.Forms.DataGridView()
        Me.chkStop_Flag = New System.Windows.Forms.CheckBox()
        Me.Pan_btn.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudlookdaynum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvqtsx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panmain.SuspendLayout()
        CType(Me.dgvhylb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel4)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(875, 49)
        Me.Pan_btn.TabIndex = 877
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Btnclose)
        Me.Panel4.Controls.Add(Me.btnsave)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel4.Size = New System.Drawing.Size(766, 45)
        Me.Panel4.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(79, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 35)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(4, 5)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 35)
        Me.btnsave.TabIndex = 7
        Me.btnsave.Text = "&S 保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optYxq_Flag_yes)
        Me.Panel3.Controls.Add(Me.optYxq_Flag_no)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.dtpyxq_end)
        Me.Panel3.Controls.Add(Me.dtpyxq_start)
        Me.Panel3.Location = New System.Drawing.Point(136, 237)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(527, 47)
        Me.Panel3.TabIndex = 876
        '
        'optYxq_Flag_yes
        '
        Me.optYxq_Flag_yes.AutoSize = True
        Me.optYxq_Flag_yes.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optYxq_Flag_yes.Location = New System.Drawing.Point(9, 25)
        Me.optYxq_Flag_yes.Margin = New System.Windows.Forms.Padding(2)
        Me.optYxq_Flag_yes.Name = "optYxq_Flag_yes"
        Me.optYxq_Flag_yes.Size = New System.Drawing.Size(119, 16)
        Me.optYxq_Flag_yes.TabIndex = 857
        Me.optYxq_Flag_yes.Text = "登录时间有效期："
        Me.optYxq_Flag_yes.UseVisualStyleBackColor = True
        '
        'optYxq_Flag_no
        '
        Me.optYxq_Flag_no.AutoSize = True
        Me.optYxq_Flag_no.Checked = True
        Me.optYxq_Flag_no.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optYxq_Flag_no.Location = New System.Drawing.Point(9, 5)
        Me.optYxq_Flag_no.Margin = New System.Windows.Forms.Padding(2)
        Me.optYxq_Flag_no.Name = "optYxq_Flag_no"
        Me.optYxq_Flag_no.Size = New System.Drawing.Size(71, 16)
        Me.optYxq_Flag_no.TabIndex = 856
        Me.optYxq_Flag_no.TabStop = True
        Me.optYxq_Flag_no.Text = "永不过期"
        Me.optYxq_Flag_no.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(316, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 854
        Me.Label13.Text = "到"
        '
        'dtpyxq_end
        '
        Me.dtpyxq_end.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpyxq_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpyxq_end.Location = New System.Drawing.Point(341, 21)
        Me.dtpyxq_end.Name = "dtpyxq_end"
        Me.dtpyxq_end.Size = New System.Drawing.Size(172, 21)
        Me.dtpyxq_end.TabIndex = 853
        '
        'dtpyxq_start
        '
        Me.dtpyxq_start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpyxq_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpyxq_start.Location = New System.Drawing.Point(133, 21)
        Me.dtpyxq_start.Name = "dtpyxq_start"
        Me.dtpyxq_start.Size = New System.Drawing.Size(172, 21)
        Me.dtpyxq_start.TabIndex = 852
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(37, 245)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 12)
        Me.Label14.TabIndex = 875
        Me.Label14.Text = "登录时间有效期："
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(315, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微信商家小程序--会员 登录设置"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkhy_look_sp_flag)
        Me.Panel1.Controls.Add(Me.nudlookdaynum)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.chkhy_look_jfchgjr_flag)
        Me.Panel1.Controls.Add(Me.chkhy_look_yechgjr_flag)
        Me.Panel1.Controls.Add(Me.chkhy_look_xfjr_flag)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Optwsclb)
        Me.Panel1.Controls.Add(Me.btnsale_selectallqtsx)
        Me.Panel1.Controls.Add(Me.dgvqtsx)
        Me.Panel1.Controls.Add(Me.chkhy_look_lsj_flag)
        Me.Panel1.Controls.Add(Me.Optsplb)
        Me.Panel1.Controls.Add(Me.Optall)
        Me.Panel1.Controls.Add(Me.btnsale_selectsplb)
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Location = New System.Drawing.Point(11, 294)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(848, 379)
        Me.Panel1.TabIndex = 872
        '
        'chkhy_look_sp_flag
        '
        Me.chkhy_look_sp_flag.AutoSize = True
        Me.chkhy_look_sp_flag.Location = New System.Drawing.Point(28, 121)
        Me.chkhy_look_sp_flag.Name = "chkhy_look_sp_flag"
        Me.chkhy_look_sp_flag.Size = New System.Drawing.Size(132, 16)
        Me.chkhy_look_sp_flag.TabIndex = 848
        Me.chkhy_look_sp_flag.Text = "允许查看--店内商品"
        Me.chkhy_look_sp_flag.UseVisualStyleBackColor = True
        '
        'nudlookdaynum
        '
        Me.nudlookdaynum.Location = New System.Drawing.Point(241, 10)
        Me.nudlookdaynum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudlookdaynum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudlookdaynum.Name = "nudlookdaynum"
        Me.nudlookdaynum.Size = New System.Drawing.Size(73, 21)
        Me.nudlookdaynum.TabIndex = 847
        Me.nudlookdaynum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudlookdaynum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 12)
        Me.Label2.TabIndex = 846
        Me.Label2.Text = "允许查看最近日期内的报表（天数）："
        '
        'chkhy_look_jfchgjr_flag
        '
        Me.chkhy_look_jfchgjr_flag.AutoSize = True
        Me.chkhy_look_jfchgjr_flag.Location = New System.Drawing.Point(28, 86)
        Me.chkhy_look_jfchgjr_flag.Name = "chkhy_look_jfchgjr_flag"
        Me.chkhy_look_jfchgjr_flag.Size = New System.Drawing.Size(180, 16)
        Me.chkhy_look_jfchgjr_flag.TabIndex = 845
        Me.chkhy_look_jfchgjr_flag.Text = "允许查看--会员积分变动记录"
        Me.chkhy_look_jfchgjr_flag.UseVisualStyleBackColor = True
        '
        'chkhy_look_yechgjr_flag
        '
        Me.chkhy_look_yechgjr_flag.AutoSize = True
        Me.chkhy_look_yechgjr_flag.Location = New System.Drawing.Point(28, 65)
        Me.chkhy_look_yechgjr_flag.Name = "chkhy_look_yechgjr_flag"
        Me.chkhy_look_yechgjr_flag.Size = New System.Drawing.Size(180, 16)
        Me.chkhy_look_yechgjr_flag.TabIndex = 844
        Me.chkhy_look_yechgjr_flag.Text = "允许查看--会员余额变动明细"
        Me.chkhy_look_yechgjr_flag.UseVisualStyleBackColor = True
        '
        'chkhy_look_xfjr_flag
        '
        Me.chkhy_look_xfjr_flag.AutoSize = True
        Me.chkhy_look_xfjr_flag.Location = New System.Drawing.Point(28, 44)
        Me.chkhy_look_xfjr_flag.Name = "chkhy_look_xfjr_flag"
        Me.chkhy_look_xfjr_flag.Size = New System.Drawing.Size(180, 16)
        Me.chkhy_look_xfjr_flag.TabIndex = 843
        Me.chkhy_look_xfjr_flag.Text = "允许查看--会员购买商品记录"
        Me.chkhy_look_xfjr_flag.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(46, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 12)
        Me.Label1.TabIndex = 842
        Me.Label1.Text = "允许会员查看的商品："
        '
        'Optwsclb
        '
        Me.Optwsclb.AutoSize = True
        Me.Optwsclb.Location = New System.Drawing.Point(529, 193)
        Me.Optwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optwsclb.Name = "Optwsclb"
        Me.Optwsclb.Size = New System.Drawing.Size(191, 16)
        Me.Optwsclb.TabIndex = 841
        Me.Optwsclb.Text = "指定部分【商品的微商城分类】"
        Me.Optwsclb.UseVisualStyleBackColor = True
        '
        'btnsale_selectallqtsx
        '
        Me.btnsale_selectallqtsx.AutoSize = True
        Me.btnsale_selectallqtsx.Location = New System.Drawing.Point(724, 186)
        Me.btnsale_selectallqtsx.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallqtsx.Name = "btnsale_selectallqtsx"
        Me.btnsale_selectallqtsx.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallqtsx.TabIndex = 840
        Me.btnsale_selectallqtsx.Text = "选择类别"
        Me.btnsale_selectallqtsx.UseVisualStyleBackColor = True
        '
        'dgvqtsx
        '
        Me.dgvqtsx.AllowUserToAddRows = False
        Me.dgvqtsx.AllowUserToDeleteRows = False
        Me.dgvqtsx.AllowUserToResizeRows = False
        Me.dgvqtsx.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvqtsx.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvqtsx.Location = New System.Drawing.Point(529, 216)
        Me.dgvqtsx.Name = "dgvqtsx"
        Me.dgvqtsx.ReadOnly = True
        Me.dgvqtsx.RowHeadersVisible = False
        Me.dgvqtsx.RowTemplate.Height = 23
        Me.dgvqtsx.Size = New System.Drawing.Size(311, 150)
        Me.dgvqtsx.TabIndex = 839
        '
        'chkhy_look_lsj_flag
        '
        Me.chkhy_look_lsj_flag.AutoSize = True
        Me.chkhy_look_lsj_flag.Location = New System.Drawing.Point(48, 145)
        Me.chkhy_look_lsj_flag.Name = "chkhy_look_lsj_flag"
        Me.chkhy_look_lsj_flag.Size = New System.Drawing.Size(108, 16)
        Me.chkhy_look_lsj_flag.TabIndex = 831
        Me.chkhy_look_lsj_flag.Text = "商品：显示单价"
        Me.chkhy_look_lsj_flag.UseVisualStyleBackColor = True
        '
        'Optsplb
        '
        Me.Optsplb.AutoSize = True
        Me.Optsplb.Location = New System.Drawing.Point(182, 193)
        Me.Optsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optsplb.Name = "Optsplb"
        Me.Optsplb.Size = New System.Drawing.Size(155, 16)
        Me.Optsplb.TabIndex = 818
        Me.Optsplb.Text = "指定部分【商品的分类】"
        Me.Optsplb.UseVisualStyleBackColor = True
        '
        'Optall
        '
        Me.Optall.AutoSize = True
        Me.Optall.Checked = True
        Me.Optall.Location = New System.Drawing.Point(182, 168)
        Me.Optall.Margin = New System.Windows.Forms.Padding(2)
        Me.Optall.Name = "Optall"
        Me.Optall.Size = New System.Drawing.Size(71, 16)
        Me.Optall.TabIndex = 817
        Me.Optall.TabStop = True
        Me.Optall.Text = "所有商品"
        Me.Optall.UseVisualStyleBackColor = True
        '
        'btnsale_selectsplb
        '
        Me.btnsale_selectsplb.AutoSize = True
        Me.btnsale_selectsplb.Location = New System.Drawing.Point(340, 188)
        Me.btnsale_selectsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectsplb.Name = "btnsale_selectsplb"
        Me.btnsale_selectsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectsplb.TabIndex = 816
        Me.btnsale_selectsplb.Text = "选择类别"
        Me.btnsale_selectsplb.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(203, 216)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.Size = New System.Drawing.Size(311, 150)
        Me.dgv.TabIndex = 815
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(35, 102)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(101, 12)
        Me.Label60.TabIndex = 814
        Me.Label60.Text = "允许登录的会员："
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(875, 40)
        Me.Panmain.TabIndex = 871
        '
        'opthylb
        '
        Me.opthylb.AutoSize = True
        Me.opthylb.Location = New System.Drawing.Point(154, 125)
        Me.opthylb.Margin = New System.Windows.Forms.Padding(2)
        Me.opthylb.Name = "opthylb"
        Me.opthylb.Size = New System.Drawing.Size(143, 16)
        Me.opthylb.TabIndex = 881
        Me.opthylb.Text = "指定部分【会员类别】"
        Me.opthylb.UseVisualStyleBackColor = True
        '
        'opthy_all
        '
        Me.opthy_all.AutoSize = True
        Me.opthy_all.Checked = True
        Me.opthy_all.Location = New System.Drawing.Point(154, 102)
        Me.opthy_all.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy_all.Name = "opthy_all"
        Me.opthy_all.Size = New System.Drawing.Size(71, 16)
        Me.opthy_all.TabIndex = 880
        Me.opthy_all.TabStop = True
        Me.opthy_all.Text = "所有会员"
        Me.opthy_all.UseVisualStyleBackColor = True
        '
        'btnhy_selectlb
        '
        Me.btnhy_selectlb.AutoSize = True
        Me.btnhy_selectlb.Location = New System.Drawing.Point(312, 120)
        Me.btnhy_selectlb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnhy_selectlb.Name = "btnhy_selectlb"
        Me.btnhy_selectlb.Size = New System.Drawing.Size(63, 23)
        Me.btnhy_selectlb.TabIndex = 879
        Me.btnhy_selectlb.Text = "选择类别"
        Me.btnhy_selectlb.UseVisualStyleBackColor = True
        '
        'dgvhylb
        '
        Me.dgvhylb.AllowUserToAddRows = False
        Me.dgvhylb.AllowUserToDeleteRows = False
        Me.dgvhylb.AllowUserToResizeRows = False
        Me.dgvhylb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvhylb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvhylb.Location = New System.Drawing.Point(171, 146)
        Me.dgvhylb.Name = "dgvhylb"
        Me.dgvhylb.ReadOnly = True
        Me.dgvhylb.RowHeadersVisible = False
        Me.dgvhylb.RowTemplate.Height = 23
        Me.dgvhylb.Size = New System.Drawing.Size(311, 85)
        Me.dgvhylb.TabIndex = 878
        '
        'chkStop_Flag
        '
        Me.chkStop_Flag.AutoSize = True
        Me.chkStop_Flag.ForeColor = System.Drawing.Color.Red
        Me.chkStop_Flag.Location = New System.Drawing.Point(39, 199)
        Me.chkStop_Flag.Name = "chkStop_Flag"
        Me.chkStop_Flag.Size = New System.Drawing.Size(48, 16)
        Me.chkStop_Flag.TabIndex = 882
        Me.chkStop_Flag.Text = "停用"
        Me.chkStop_Flag.UseVisualStyleBackColor = True
        '
        'frmwxxcx_hy_enter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 685)
        Me.Controls.Add(Me.chkStop_Flag)
        Me.Controls.Add(Me.opthylb)
        Me.Controls.Add(Me.opthy_all)
        Me.Controls.Add(Me.btnhy_selectlb)
        Me.Controls.Add(Me.dgvhylb)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panmain)
        Me.Controls.Add(Me.Label60)
        Me.Name = "frmwxxcx_hy_enter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "微信商家小程序--会员 登录设置"
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudlookdaynum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvqtsx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        CType(Me.dgvhylb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optYxq_Flag_yes As System.Windows.Forms.RadioButton
    Friend WithEvents optYxq_Flag_no As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtpyxq_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpyxq_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkhy_look_lsj_flag As System.Windows.Forms.CheckBox
    Friend WithEvents Optsplb As System.Windows.Forms.RadioButton
    Friend WithEvents Optall As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectsplb As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents opthylb As System.Windows.Forms.RadioButton
    Friend WithEvents opthy_all As System.Windows.Forms.RadioButton
    Friend WithEvents btnhy_selectlb As System.Windows.Forms.Button
    Friend WithEvents dgvhylb As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Optwsclb As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallqtsx As System.Windows.Forms.Button
    Friend WithEvents dgvqtsx As System.Windows.Forms.DataGridView
    Friend WithEvents chkhy_look_jfchgjr_flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkhy_look_yechgjr_flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkhy_look_xfjr_flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkStop_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents nudlookdaynum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkhy_look_sp_flag As System.Windows.Forms.CheckBox
End Class
