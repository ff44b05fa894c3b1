Partial Class frmset_hy
    Inherits System.Windows.Forms.Form

    ' 注意: 以下过程是 Windows 窗体设计器所必需的
    ' 可以使用 Windows 窗体设计器修改它。
    ' 不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnhelp = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.opthy_jjfs_hyzk = New System.Windows.Forms.RadioButton()
        Me.opthy_jjfs_sphylbzk = New System.Windows.Forms.RadioButton()
        Me.opthy_jjfs_dochyzk = New System.Windows.Forms.RadioButton()
        Me.opthy_jjfs_hyxfzk = New System.Windows.Forms.RadioButton()
        Me.opthy_jjfs_hylbzk = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Nudhy_jjfs_hyxfzk_zk0 = New System.Windows.Forms.NumericUpDown()
        Me.txthy_jjfs_hyxfzk_ljxfje0 = New System.Windows.Forms.TextBox()
        Me.txthy_jjfs_hyxfzk_ljxfje1 = New System.Windows.Forms.TextBox()
        Me.Nudhy_jjfs_hyxfzk_zk1 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txthy_jjfs_hyxfzk_ljxfje2 = New System.Windows.Forms.TextBox()
        Me.Nudhy_jjfs_hyxfzk_zk2 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txthy_jjfs_hyxfzk_ljxfje3 = New System.Windows.Forms.TextBox()
        Me.Nudhy_jjfs_hyxfzk_zk3 = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.chkhy_no_select_min_zk = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.opthy_jjfs_splbhylbzk = New System.Windows.Forms.RadioButton()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.chkhy_jjfs_hylbzk_dec_lszk = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chkhy_jjfs_hylbzk_x_lszk = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkjf_lshdsp_nojf = New System.Windows.Forms.CheckBox()
        Me.chkjffb_hd_flag = New System.Windows.Forms.CheckBox()
        Me.panjffb = New System.Windows.Forms.Panel()
        Me.cmbjffb_month_num = New System.Windows.Forms.ComboBox()
        Me.cmbjffb_week_num = New System.Windows.Forms.ComboBox()
        Me.optjffb_mode_month = New System.Windows.Forms.RadioButton()
        Me.optjffb_mode_week = New System.Windows.Forms.RadioButton()
        Me.chkhy_sr_doublejf = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkjf_zksp_nojf = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.optjf_hs_value_bs = New System.Windows.Forms.RadioButton()
        Me.optjf_hs_value_lj = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.chkjf_hyjs_nojf = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnjf_hs_hylb = New System.Windows.Forms.Button()
        Me.btnjf_hs_splb = New System.Windows.Forms.Button()
        Me.Txtjf_hs_allsp_je = New System.Windows.Forms.TextBox()
        Me.optjf_hs_splb = New System.Windows.Forms.RadioButton()
        Me.optjf_hs_hylb = New System.Windows.Forms.RadioButton()
        Me.optjf_hs_allsp = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtjf_auto_cz_ds = New System.Windows.Forms.TextBox()
        Me.chkjf_auto_cz = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Chkjf_Use = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cmbUp_hylb_ljjf_name5 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljjf5 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_ljjf_name4 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljjf4 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_ljjf_name3 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljjf3 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_ljjf_name2 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljjf2 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_ljjf_name1 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljjf1 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_ljjf_name0 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljjf0 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.chkUp_hylb_ljjf_use = New System.Windows.Forms.CheckBox()
        Me.chkHylb_Up_Allow_dec = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmbUp_hylb_name5 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljje5 = New System.Windows.Forms.TextBox()
        Me.txtUp_hylb_xfje5 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_name4 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljje4 = New System.Windows.Forms.TextBox()
        Me.txtUp_hylb_xfje4 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_name3 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljje3 = New System.Windows.Forms.TextBox()
        Me.txtUp_hylb_xfje3 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_name2 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljje2 = New System.Windows.Forms.TextBox()
        Me.txtUp_hylb_xfje2 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_name1 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljje1 = New System.Windows.Forms.TextBox()
        Me.txtUp_hylb_xfje1 = New System.Windows.Forms.TextBox()
        Me.cmbUp_hylb_name0 = New System.Windows.Forms.ComboBox()
        Me.txtUp_hylb_ljje0 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUp_hylb_xfje0 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkUp_hylb_use = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.nudHy_JfFL_newhylogin_fl_jfds = New System.Windows.Forms.NumericUpDown()
        Me.DTPHy_JfFL_newhylogin_rq_end = New System.Windows.Forms.DateTimePicker()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.DTPHy_JfFL_newhylogin_rq_start = New System.Windows.Forms.DateTimePicker()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.chkHy_JfFL_newhylogin_use = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkHy_JfFL_use = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.nudHy_JfFL_level_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.nudHy_JfFL_level_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chk_hy_sale_storename_use = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lkbopen_hyxx_find = New System.Windows.Forms.LinkLabel()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.lbhy_nj_up_Last_date = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.btnhy_nj_up_rec_list_look = New System.Windows.Forms.Button()
        Me.dtphy_nj_up_month_day = New System.Windows.Forms.DateTimePicker()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.chkhy_nj_up_flag = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check = New System.Windows.Forms.CheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.Nudhy_jjfs_hyxfzk_zk0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nudhy_jjfs_hyxfzk_zk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nudhy_jjfs_hyxfzk_zk2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nudhy_jjfs_hyxfzk_zk3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panjffb.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.nudHy_JfFL_newhylogin_fl_jfds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHy_JfFL_level_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHy_JfFL_level_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 50)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(801, 44)
        Me.Panel3.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnhelp)
        Me.Panel2.Controls.Add(Me.Btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(669, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnhelp
        '
        Me.Btnhelp.Image = My.Resources.Resources.问号
        Me.Btnhelp.Location = New System.Drawing.Point(93, 17)
        Me.Btnhelp.Name = "Btnhelp"
        Me.Btnhelp.Size = New System.Drawing.Size(20, 18)
        Me.Btnhelp.TabIndex = 722
        Me.Btnhelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhelp.UseVisualStyleBackColor = True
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
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(801, 50)
        Me.Panel5.TabIndex = 173
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LBmain.Location = New System.Drawing.Point(10, 17)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员设置"
        '
        'opthy_jjfs_hyzk
        '
        Me.opthy_jjfs_hyzk.AutoSize = True
        Me.opthy_jjfs_hyzk.Location = New System.Drawing.Point(26, 83)
        Me.opthy_jjfs_hyzk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy_jjfs_hyzk.Name = "opthy_jjfs_hyzk"
        Me.opthy_jjfs_hyzk.Size = New System.Drawing.Size(71, 16)
        Me.opthy_jjfs_hyzk.TabIndex = 2
        Me.opthy_jjfs_hyzk.Text = "会员折扣"
        Me.opthy_jjfs_hyzk.UseVisualStyleBackColor = True
        '
        'opthy_jjfs_sphylbzk
        '
        Me.opthy_jjfs_sphylbzk.AutoSize = True
        Me.opthy_jjfs_sphylbzk.Location = New System.Drawing.Point(26, 375)
        Me.opthy_jjfs_sphylbzk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy_jjfs_sphylbzk.Name = "opthy_jjfs_sphylbzk"
        Me.opthy_jjfs_sphylbzk.Size = New System.Drawing.Size(131, 16)
        Me.opthy_jjfs_sphylbzk.TabIndex = 4
        Me.opthy_jjfs_sphylbzk.Text = "商品按会员类别打折"
        Me.opthy_jjfs_sphylbzk.UseVisualStyleBackColor = True
        '
        'opthy_jjfs_dochyzk
        '
        Me.opthy_jjfs_dochyzk.AutoSize = True
        Me.opthy_jjfs_dochyzk.Checked = True
        Me.opthy_jjfs_dochyzk.Location = New System.Drawing.Point(26, 24)
        Me.opthy_jjfs_dochyzk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy_jjfs_dochyzk.Name = "opthy_jjfs_dochyzk"
        Me.opthy_jjfs_dochyzk.Size = New System.Drawing.Size(203, 16)
        Me.opthy_jjfs_dochyzk.TabIndex = 0
        Me.opthy_jjfs_dochyzk.TabStop = True
        Me.opthy_jjfs_dochyzk.Text = "按商品档案里设定的会员折扣方式"
        Me.opthy_jjfs_dochyzk.UseVisualStyleBackColor = True
        '
        'opthy_jjfs_hyxfzk
        '
        Me.opthy_jjfs_hyxfzk.AutoSize = True
        Me.opthy_jjfs_hyxfzk.Location = New System.Drawing.Point(26, 473)
        Me.opthy_jjfs_hyxfzk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy_jjfs_hyxfzk.Name = "opthy_jjfs_hyxfzk"
        Me.opthy_jjfs_hyxfzk.Size = New System.Drawing.Size(173, 16)
        Me.opthy_jjfs_hyxfzk.TabIndex = 5
        Me.opthy_jjfs_hyxfzk.Text = "根据会员累计消费金额打折 "
        Me.opthy_jjfs_hyxfzk.UseVisualStyleBackColor = True
        '
        'opthy_jjfs_hylbzk
        '
        Me.opthy_jjfs_hylbzk.AutoSize = True
        Me.opthy_jjfs_hylbzk.Location = New System.Drawing.Point(26, 144)
        Me.opthy_jjfs_hylbzk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy_jjfs_hylbzk.Name = "opthy_jjfs_hylbzk"
        Me.opthy_jjfs_hylbzk.Size = New System.Drawing.Size(107, 16)
        Me.opthy_jjfs_hylbzk.TabIndex = 3
        Me.opthy_jjfs_hylbzk.Text = "按会员类别打折"
        Me.opthy_jjfs_hylbzk.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(37, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(587, 12)
        Me.Label3.TabIndex = 194
        Me.Label3.Text = "在【会员信息】窗口会显示出折扣设置项，作为前台零售的交易折扣，既:每个会员都可以设置自已的优惠折扣"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(55, 518)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 12)
        Me.Label4.TabIndex = 195
        Me.Label4.Text = "会员累计消费金额>="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(258, 518)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 12)
        Me.Label5.TabIndex = 196
        Me.Label5.Text = "元，则零售折扣为"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(37, 393)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(587, 12)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "在【商品档案】窗口会显示出‘会员类别折扣’的表格，既:每种商品都可以设置对应不同会员类别的优惠折扣"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(37, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(515, 12)
        Me.Label7.TabIndex = 198
        Me.Label7.Text = "在【会员类别】窗口设置每种会员类别对应所有商品的折扣，既:不同类别的会员享受不同的折扣"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(39, 495)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 12)
        Me.Label8.TabIndex = 199
        Me.Label8.Text = "折扣范围为: 0 - 1"
        '
        'Nudhy_jjfs_hyxfzk_zk0
        '
        Me.Nudhy_jjfs_hyxfzk_zk0.DecimalPlaces = 4
        Me.Nudhy_jjfs_hyxfzk_zk0.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.Nudhy_jjfs_hyxfzk_zk0.Location = New System.Drawing.Point(366, 510)
        Me.Nudhy_jjfs_hyxfzk_zk0.Margin = New System.Windows.Forms.Padding(2)
        Me.Nudhy_jjfs_hyxfzk_zk0.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nudhy_jjfs_hyxfzk_zk0.Name = "Nudhy_jjfs_hyxfzk_zk0"
        Me.Nudhy_jjfs_hyxfzk_zk0.Size = New System.Drawing.Size(63, 21)
        Me.Nudhy_jjfs_hyxfzk_zk0.TabIndex = 7
        '
        'txthy_jjfs_hyxfzk_ljxfje0
        '
        Me.txthy_jjfs_hyxfzk_ljxfje0.Location = New System.Drawing.Point(175, 509)
        Me.txthy_jjfs_hyxfzk_ljxfje0.Margin = New System.Windows.Forms.Padding(2)
        Me.txthy_jjfs_hyxfzk_ljxfje0.Name = "txthy_jjfs_hyxfzk_ljxfje0"
        Me.txthy_jjfs_hyxfzk_ljxfje0.Size = New System.Drawing.Size(79, 21)
        Me.txthy_jjfs_hyxfzk_ljxfje0.TabIndex = 6
        '
        'txthy_jjfs_hyxfzk_ljxfje1
        '
        Me.txthy_jjfs_hyxfzk_ljxfje1.Location = New System.Drawing.Point(175, 534)
        Me.txthy_jjfs_hyxfzk_ljxfje1.Margin = New System.Windows.Forms.Padding(2)
        Me.txthy_jjfs_hyxfzk_ljxfje1.Name = "txthy_jjfs_hyxfzk_ljxfje1"
        Me.txthy_jjfs_hyxfzk_ljxfje1.Size = New System.Drawing.Size(79, 21)
        Me.txthy_jjfs_hyxfzk_ljxfje1.TabIndex = 8
        '
        'Nudhy_jjfs_hyxfzk_zk1
        '
        Me.Nudhy_jjfs_hyxfzk_zk1.DecimalPlaces = 4
        Me.Nudhy_jjfs_hyxfzk_zk1.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.Nudhy_jjfs_hyxfzk_zk1.Location = New System.Drawing.Point(366, 535)
        Me.Nudhy_jjfs_hyxfzk_zk1.Margin = New System.Windows.Forms.Padding(2)
        Me.Nudhy_jjfs_hyxfzk_zk1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nudhy_jjfs_hyxfzk_zk1.Name = "Nudhy_jjfs_hyxfzk_zk1"
        Me.Nudhy_jjfs_hyxfzk_zk1.Size = New System.Drawing.Size(63, 21)
        Me.Nudhy_jjfs_hyxfzk_zk1.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(258, 543)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 12)
        Me.Label9.TabIndex = 203
        Me.Label9.Text = "元，则零售折扣为"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(55, 543)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 12)
        Me.Label10.TabIndex = 202
        Me.Label10.Text = "会员累计消费金额>="
        '
        'txthy_jjfs_hyxfzk_ljxfje2
        '
        Me.txthy_jjfs_hyxfzk_ljxfje2.Location = New System.Drawing.Point(175, 559)
        Me.txthy_jjfs_hyxfzk_ljxfje2.Margin = New System.Windows.Forms.Padding(2)
        Me.txthy_jjfs_hyxfzk_ljxfje2.Name = "txthy_jjfs_hyxfzk_ljxfje2"
        Me.txthy_jjfs_hyxfzk_ljxfje2.Size = New System.Drawing.Size(79, 21)
        Me.txthy_jjfs_hyxfzk_ljxfje2.TabIndex = 10
        '
        'Nudhy_jjfs_hyxfzk_zk2
        '
        Me.Nudhy_jjfs_hyxfzk_zk2.DecimalPlaces = 4
        Me.Nudhy_jjfs_hyxfzk_zk2.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.Nudhy_jjfs_hyxfzk_zk2.Location = New System.Drawing.Point(366, 559)
        Me.Nudhy_jjfs_hyxfzk_zk2.Margin = New System.Windows.Forms.Padding(2)
        Me.Nudhy_jjfs_hyxfzk_zk2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nudhy_jjfs_hyxfzk_zk2.Name = "Nudhy_jjfs_hyxfzk_zk2"
        Me.Nudhy_jjfs_hyxfzk_zk2.Size = New System.Drawing.Size(63, 21)
        Me.Nudhy_jjfs_hyxfzk_zk2.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(258, 567)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 12)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "元，则零售折扣为"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(55, 567)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 12)
        Me.Label12.TabIndex = 206
        Me.Label12.Text = "会员累计消费金额>="
        '
        'txthy_jjfs_hyxfzk_ljxfje3
        '
        Me.txthy_jjfs_hyxfzk_ljxfje3.Location = New System.Drawing.Point(175, 583)
        Me.txthy_jjfs_hyxfzk_ljxfje3.Margin = New System.Windows.Forms.Padding(2)
        Me.txthy_jjfs_hyxfzk_ljxfje3.Name = "txthy_jjfs_hyxfzk_ljxfje3"
        Me.txthy_jjfs_hyxfzk_ljxfje3.Size = New System.Drawing.Size(79, 21)
        Me.txthy_jjfs_hyxfzk_ljxfje3.TabIndex = 12
        '
        'Nudhy_jjfs_hyxfzk_zk3
        '
        Me.Nudhy_jjfs_hyxfzk_zk3.DecimalPlaces = 4
        Me.Nudhy_jjfs_hyxfzk_zk3.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.Nudhy_jjfs_hyxfzk_zk3.Location = New System.Drawing.Point(366, 584)
        Me.Nudhy_jjfs_hyxfzk_zk3.Margin = New System.Windows.Forms.Padding(2)
        Me.Nudhy_jjfs_hyxfzk_zk3.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nudhy_jjfs_hyxfzk_zk3.Name = "Nudhy_jjfs_hyxfzk_zk3"
        Me.Nudhy_jjfs_hyxfzk_zk3.Size = New System.Drawing.Size(63, 21)
        Me.Nudhy_jjfs_hyxfzk_zk3.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(258, 592)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 12)
        Me.Label13.TabIndex = 211
        Me.Label13.Text = "元，则零售折扣为"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(55, 592)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(113, 12)
        Me.Label14.TabIndex = 210
        Me.Label14.Text = "会员累计消费金额>="
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 40)
        Me.TabControl1.Location = New System.Drawing.Point(3, 109)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(714, 703)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel7)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.opthy_jjfs_splbhylbzk)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.chkhy_jjfs_hylbzk_dec_lszk)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.chkhy_jjfs_hylbzk_x_lszk)
        Me.TabPage1.Controls.Add(Me.opthy_jjfs_dochyzk)
        Me.TabPage1.Controls.Add(Me.txthy_jjfs_hyxfzk_ljxfje3)
        Me.TabPage1.Controls.Add(Me.Nudhy_jjfs_hyxfzk_zk3)
        Me.TabPage1.Controls.Add(Me.opthy_jjfs_hyzk)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.opthy_jjfs_sphylbzk)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.opthy_jjfs_hyxfzk)
        Me.TabPage1.Controls.Add(Me.txthy_jjfs_hyxfzk_ljxfje2)
        Me.TabPage1.Controls.Add(Me.opthy_jjfs_hylbzk)
        Me.TabPage1.Controls.Add(Me.Nudhy_jjfs_hyxfzk_zk2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txthy_jjfs_hyxfzk_ljxfje1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Nudhy_jjfs_hyxfzk_zk1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txthy_jjfs_hyxfzk_ljxfje0)
        Me.TabPage1.Controls.Add(Me.Nudhy_jjfs_hyxfzk_zk0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(706, 655)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "会员计价方式"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.chkhy_no_select_min_zk)
        Me.Panel7.Location = New System.Drawing.Point(8, 614)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(672, 40)
        Me.Panel7.TabIndex = 225
        '
        'chkhy_no_select_min_zk
        '
        Me.chkhy_no_select_min_zk.AutoSize = True
        Me.chkhy_no_select_min_zk.Location = New System.Drawing.Point(16, 12)
        Me.chkhy_no_select_min_zk.Name = "chkhy_no_select_min_zk"
        Me.chkhy_no_select_min_zk.Size = New System.Drawing.Size(648, 16)
        Me.chkhy_no_select_min_zk.TabIndex = 224
        Me.chkhy_no_select_min_zk.Text = "严格按照会员计价方式进行销售，就算商品档案中设置的的零售折扣比会员的优惠折扣低也不优先取最低的零售折扣。"
        Me.chkhy_no_select_min_zk.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(314, 419)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 22)
        Me.Button1.TabIndex = 223
        Me.Button1.Text = "设置"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'opthy_jjfs_splbhylbzk
        '
        Me.opthy_jjfs_splbhylbzk.AutoSize = True
        Me.opthy_jjfs_splbhylbzk.Location = New System.Drawing.Point(26, 423)
        Me.opthy_jjfs_splbhylbzk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy_jjfs_splbhylbzk.Name = "opthy_jjfs_splbhylbzk"
        Me.opthy_jjfs_splbhylbzk.Size = New System.Drawing.Size(275, 16)
        Me.opthy_jjfs_splbhylbzk.TabIndex = 221
        Me.opthy_jjfs_splbhylbzk.Text = "每种商品类别都可以对不同的会员类别设置折扣"
        Me.opthy_jjfs_splbhylbzk.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(37, 446)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(365, 12)
        Me.Label45.TabIndex = 222
        Me.Label45.Text = "可以按商品分类给予不同的会员类别设置折扣，适用商品的一级大类"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(139, 333)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(413, 12)
        Me.Label41.TabIndex = 220
        Me.Label41.Text = "如果金卡会员的折扣=0.07 , 则 零售的实际交易折扣 = 0.95 - 0.07 = 0.88"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(139, 318)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(425, 12)
        Me.Label43.TabIndex = 219
        Me.Label43.Text = "如果普通卡会员的折扣=0.05 , 则 零售的实际交易折扣 = 0.95 - 0.05 = 0.90"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Blue
        Me.Label44.Location = New System.Drawing.Point(114, 301)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(215, 12)
        Me.Label44.TabIndex = 218
        Me.Label44.Text = "例: 商品定价: 10元 , 零售折扣: 0.95"
        '
        'chkhy_jjfs_hylbzk_dec_lszk
        '
        Me.chkhy_jjfs_hylbzk_dec_lszk.AutoSize = True
        Me.chkhy_jjfs_hylbzk_dec_lszk.Location = New System.Drawing.Point(99, 282)
        Me.chkhy_jjfs_hylbzk_dec_lszk.Name = "chkhy_jjfs_hylbzk_dec_lszk"
        Me.chkhy_jjfs_hylbzk_dec_lszk.Size = New System.Drawing.Size(516, 16)
        Me.chkhy_jjfs_hylbzk_dec_lszk.TabIndex = 217
        Me.chkhy_jjfs_hylbzk_dec_lszk.Text = "勾选 : 【折上折】 ，商品的零售实际交易折扣 = 档案中的零售折扣 - 会员类别对应的折扣"
        Me.chkhy_jjfs_hylbzk_dec_lszk.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(38, 179)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(569, 12)
        Me.Label40.TabIndex = 216
        Me.Label40.Text = "例: 商品定价: 10元 , 如普通卡会员的折扣=0.95 , 则 零售的实际交易折扣 = 0.95  既10*0.95 = 9.5元"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(139, 253)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(413, 12)
        Me.Label39.TabIndex = 215
        Me.Label39.Text = "如果金卡会员的折扣=0.80 , 则 零售的实际交易折扣 = 0.95 x 0.80 = 0.76"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(139, 238)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(431, 12)
        Me.Label38.TabIndex = 214
        Me.Label38.Text = "如果普通卡会员的折扣=0.90 , 则 零售的实际交易折扣 = 0.95 X 0.90 = 0.855"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(114, 221)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(215, 12)
        Me.Label37.TabIndex = 213
        Me.Label37.Text = "例: 商品定价: 10元 , 零售折扣: 0.95"
        '
        'chkhy_jjfs_hylbzk_x_lszk
        '
        Me.chkhy_jjfs_hylbzk_x_lszk.AutoSize = True
        Me.chkhy_jjfs_hylbzk_x_lszk.Location = New System.Drawing.Point(99, 202)
        Me.chkhy_jjfs_hylbzk_x_lszk.Name = "chkhy_jjfs_hylbzk_x_lszk"
        Me.chkhy_jjfs_hylbzk_x_lszk.Size = New System.Drawing.Size(516, 16)
        Me.chkhy_jjfs_hylbzk_x_lszk.TabIndex = 212
        Me.chkhy_jjfs_hylbzk_x_lszk.Text = "勾选 : 【折上折】 ，商品的零售实际交易折扣 = 档案中的零售折扣 X 会员类别对应的折扣"
        Me.chkhy_jjfs_hylbzk_x_lszk.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(37, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(503, 12)
        Me.Label2.TabIndex = 193
        Me.Label2.Text = "会员消费使用【商品档案】里的【会员折扣】，既:每一种商品都可以设置针对所有会员的折扣"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.Chkjf_Use)
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Size = New System.Drawing.Size(706, 655)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "会员积分设置"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkjf_lshdsp_nojf)
        Me.Panel1.Controls.Add(Me.chkjffb_hd_flag)
        Me.Panel1.Controls.Add(Me.panjffb)
        Me.Panel1.Controls.Add(Me.chkhy_sr_doublejf)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.chkjf_zksp_nojf)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.txtjf_auto_cz_ds)
        Me.Panel1.Controls.Add(Me.chkjf_auto_cz)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Location = New System.Drawing.Point(18, 41)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 580)
        Me.Panel1.TabIndex = 0
        '
        'chkjf_lshdsp_nojf
        '
        Me.chkjf_lshdsp_nojf.AutoSize = True
        Me.chkjf_lshdsp_nojf.Location = New System.Drawing.Point(151, 255)
        Me.chkjf_lshdsp_nojf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkjf_lshdsp_nojf.Name = "chkjf_lshdsp_nojf"
        Me.chkjf_lshdsp_nojf.Size = New System.Drawing.Size(192, 16)
        Me.chkjf_lshdsp_nojf.TabIndex = 234
        Me.chkjf_lshdsp_nojf.Text = "参加了零售活动的商品不计积分"
        Me.chkjf_lshdsp_nojf.UseVisualStyleBackColor = True
        '
        'chkjffb_hd_flag
        '
        Me.chkjffb_hd_flag.AutoSize = True
        Me.chkjffb_hd_flag.Location = New System.Drawing.Point(10, 304)
        Me.chkjffb_hd_flag.Margin = New System.Windows.Forms.Padding(2)
        Me.chkjffb_hd_flag.Name = "chkjffb_hd_flag"
        Me.chkjffb_hd_flag.Size = New System.Drawing.Size(660, 16)
        Me.chkjffb_hd_flag.TabIndex = 233
        Me.chkjffb_hd_flag.Text = "在每周(每月)的固定日期消费, 双倍积分活动: 【如果正好是生日翻倍（当天是生日），只会参加一个，不会多次翻倍】"
        Me.chkjffb_hd_flag.UseVisualStyleBackColor = True
        '
        'panjffb
        '
        Me.panjffb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panjffb.Controls.Add(Me.cmbjffb_month_num)
        Me.panjffb.Controls.Add(Me.cmbjffb_week_num)
        Me.panjffb.Controls.Add(Me.optjffb_mode_month)
        Me.panjffb.Controls.Add(Me.optjffb_mode_week)
        Me.panjffb.Location = New System.Drawing.Point(10, 324)
        Me.panjffb.Margin = New System.Windows.Forms.Padding(2)
        Me.panjffb.Name = "panjffb"
        Me.panjffb.Size = New System.Drawing.Size(577, 66)
        Me.panjffb.TabIndex = 231
        '
        'cmbjffb_month_num
        '
        Me.cmbjffb_month_num.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjffb_month_num.FormattingEnabled = True
        Me.cmbjffb_month_num.Location = New System.Drawing.Point(101, 37)
        Me.cmbjffb_month_num.Name = "cmbjffb_month_num"
        Me.cmbjffb_month_num.Size = New System.Drawing.Size(58, 20)
        Me.cmbjffb_month_num.TabIndex = 6
        '
        'cmbjffb_week_num
        '
        Me.cmbjffb_week_num.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjffb_week_num.FormattingEnabled = True
        Me.cmbjffb_week_num.Location = New System.Drawing.Point(103, 9)
        Me.cmbjffb_week_num.Name = "cmbjffb_week_num"
        Me.cmbjffb_week_num.Size = New System.Drawing.Size(58, 20)
        Me.cmbjffb_week_num.TabIndex = 5
        '
        'optjffb_mode_month
        '
        Me.optjffb_mode_month.AutoSize = True
        Me.optjffb_mode_month.Location = New System.Drawing.Point(15, 40)
        Me.optjffb_mode_month.Margin = New System.Windows.Forms.Padding(2)
        Me.optjffb_mode_month.Name = "optjffb_mode_month"
        Me.optjffb_mode_month.Size = New System.Drawing.Size(257, 16)
        Me.optjffb_mode_month.TabIndex = 1
        Me.optjffb_mode_month.TabStop = True
        Me.optjffb_mode_month.Text = "每个月的:              日消费,积分翻倍."
        Me.optjffb_mode_month.UseVisualStyleBackColor = True
        '
        'optjffb_mode_week
        '
        Me.optjffb_mode_week.AutoSize = True
        Me.optjffb_mode_week.Location = New System.Drawing.Point(15, 12)
        Me.optjffb_mode_week.Margin = New System.Windows.Forms.Padding(2)
        Me.optjffb_mode_week.Name = "optjffb_mode_week"
        Me.optjffb_mode_week.Size = New System.Drawing.Size(275, 16)
        Me.optjffb_mode_week.TabIndex = 0
        Me.optjffb_mode_week.TabStop = True
        Me.optjffb_mode_week.Text = "每周的星期:             进行消费,积分翻倍."
        Me.optjffb_mode_week.UseVisualStyleBackColor = True
        '
        'chkhy_sr_doublejf
        '
        Me.chkhy_sr_doublejf.AutoSize = True
        Me.chkhy_sr_doublejf.Location = New System.Drawing.Point(10, 284)
        Me.chkhy_sr_doublejf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkhy_sr_doublejf.Name = "chkhy_sr_doublejf"
        Me.chkhy_sr_doublejf.Size = New System.Drawing.Size(174, 16)
        Me.chkhy_sr_doublejf.TabIndex = 229
        Me.chkhy_sr_doublejf.Text = "会员生日当天消费 双倍积分"
        Me.chkhy_sr_doublejf.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(49, 473)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(233, 12)
        Me.Label20.TabIndex = 228
        Me.Label20.Text = "此值作用: 2.下面的这个积分自动换算充值"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(49, 433)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(203, 12)
        Me.Label22.TabIndex = 227
        Me.Label22.Text = "如 = 100  ,则表示 100个积分 = 1元"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 412)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(239, 12)
        Me.Label19.TabIndex = 226
        Me.Label19.Text = "将积分换算为1元需要多少积分 (换算比率):"
        '
        'chkjf_zksp_nojf
        '
        Me.chkjf_zksp_nojf.AutoSize = True
        Me.chkjf_zksp_nojf.Location = New System.Drawing.Point(10, 255)
        Me.chkjf_zksp_nojf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkjf_zksp_nojf.Name = "chkjf_zksp_nojf"
        Me.chkjf_zksp_nojf.Size = New System.Drawing.Size(120, 16)
        Me.chkjf_zksp_nojf.TabIndex = 4
        Me.chkjf_zksp_nojf.Text = "折扣商品不计积分"
        Me.chkjf_zksp_nojf.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(49, 454)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(419, 12)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "此值作用: 1.前台零售 -- 结算时使用【会员积分】 , 抵扣消费金额进行结算"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label26)
        Me.Panel8.Controls.Add(Me.Label28)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Controls.Add(Me.optjf_hs_value_bs)
        Me.Panel8.Controls.Add(Me.optjf_hs_value_lj)
        Me.Panel8.Location = New System.Drawing.Point(151, 135)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(436, 106)
        Me.Panel8.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(22, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(341, 12)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "如:单笔交易消费额=82.00元 ， 换算比率:10元消费额=1个积分"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(44, 85)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(227, 12)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "倍数方式: 82/10=8.2=取整数为 8 个积分"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(44, 66)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(155, 12)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "累计方式: 82/10=8.2个积分"
        '
        'optjf_hs_value_bs
        '
        Me.optjf_hs_value_bs.AutoSize = True
        Me.optjf_hs_value_bs.Location = New System.Drawing.Point(10, 26)
        Me.optjf_hs_value_bs.Margin = New System.Windows.Forms.Padding(2)
        Me.optjf_hs_value_bs.Name = "optjf_hs_value_bs"
        Me.optjf_hs_value_bs.Size = New System.Drawing.Size(239, 16)
        Me.optjf_hs_value_bs.TabIndex = 1
        Me.optjf_hs_value_bs.TabStop = True
        Me.optjf_hs_value_bs.Text = "按积分换算的倍数，不足换算比率的舍弃"
        Me.optjf_hs_value_bs.UseVisualStyleBackColor = True
        '
        'optjf_hs_value_lj
        '
        Me.optjf_hs_value_lj.AutoSize = True
        Me.optjf_hs_value_lj.Location = New System.Drawing.Point(10, 6)
        Me.optjf_hs_value_lj.Margin = New System.Windows.Forms.Padding(2)
        Me.optjf_hs_value_lj.Name = "optjf_hs_value_lj"
        Me.optjf_hs_value_lj.Size = New System.Drawing.Size(263, 16)
        Me.optjf_hs_value_lj.TabIndex = 0
        Me.optjf_hs_value_lj.TabStop = True
        Me.optjf_hs_value_lj.Text = "可以对消费金额进行累计，会产生小数点积分"
        Me.optjf_hs_value_lj.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.chkjf_hyjs_nojf)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.btnjf_hs_hylb)
        Me.Panel6.Controls.Add(Me.btnjf_hs_splb)
        Me.Panel6.Controls.Add(Me.Txtjf_hs_allsp_je)
        Me.Panel6.Controls.Add(Me.optjf_hs_splb)
        Me.Panel6.Controls.Add(Me.optjf_hs_hylb)
        Me.Panel6.Controls.Add(Me.optjf_hs_allsp)
        Me.Panel6.Location = New System.Drawing.Point(151, 18)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(436, 109)
        Me.Panel6.TabIndex = 1
        '
        'chkjf_hyjs_nojf
        '
        Me.chkjf_hyjs_nojf.AutoSize = True
        Me.chkjf_hyjs_nojf.Location = New System.Drawing.Point(28, 30)
        Me.chkjf_hyjs_nojf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkjf_hyjs_nojf.Name = "chkjf_hyjs_nojf"
        Me.chkjf_hyjs_nojf.Size = New System.Drawing.Size(192, 16)
        Me.chkjf_hyjs_nojf.TabIndex = 2
        Me.chkjf_hyjs_nojf.Text = "使用会员卡结算的金额不计积分"
        Me.chkjf_hyjs_nojf.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(409, 10)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(17, 12)
        Me.Label21.TabIndex = 216
        Me.Label21.Text = "元"
        '
        'btnjf_hs_hylb
        '
        Me.btnjf_hs_hylb.Location = New System.Drawing.Point(249, 78)
        Me.btnjf_hs_hylb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnjf_hs_hylb.Name = "btnjf_hs_hylb"
        Me.btnjf_hs_hylb.Size = New System.Drawing.Size(52, 22)
        Me.btnjf_hs_hylb.TabIndex = 6
        Me.btnjf_hs_hylb.Text = "设置"
        Me.btnjf_hs_hylb.UseVisualStyleBackColor = True
        '
        'btnjf_hs_splb
        '
        Me.btnjf_hs_splb.Location = New System.Drawing.Point(249, 50)
        Me.btnjf_hs_splb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnjf_hs_splb.Name = "btnjf_hs_splb"
        Me.btnjf_hs_splb.Size = New System.Drawing.Size(52, 22)
        Me.btnjf_hs_splb.TabIndex = 4
        Me.btnjf_hs_splb.Text = "设置"
        Me.btnjf_hs_splb.UseVisualStyleBackColor = True
        '
        'Txtjf_hs_allsp_je
        '
        Me.Txtjf_hs_allsp_je.Location = New System.Drawing.Point(349, 3)
        Me.Txtjf_hs_allsp_je.Margin = New System.Windows.Forms.Padding(2)
        Me.Txtjf_hs_allsp_je.Name = "Txtjf_hs_allsp_je"
        Me.Txtjf_hs_allsp_je.Size = New System.Drawing.Size(53, 21)
        Me.Txtjf_hs_allsp_je.TabIndex = 1
        Me.Txtjf_hs_allsp_je.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'optjf_hs_splb
        '
        Me.optjf_hs_splb.AutoSize = True
        Me.optjf_hs_splb.Location = New System.Drawing.Point(10, 57)
        Me.optjf_hs_splb.Margin = New System.Windows.Forms.Padding(2)
        Me.optjf_hs_splb.Name = "optjf_hs_splb"
        Me.optjf_hs_splb.Size = New System.Drawing.Size(239, 16)
        Me.optjf_hs_splb.TabIndex = 3
        Me.optjf_hs_splb.TabStop = True
        Me.optjf_hs_splb.Text = "不同的商品类别设置不同的积分换算比率"
        Me.optjf_hs_splb.UseVisualStyleBackColor = True
        '
        'optjf_hs_hylb
        '
        Me.optjf_hs_hylb.AutoSize = True
        Me.optjf_hs_hylb.Location = New System.Drawing.Point(10, 85)
        Me.optjf_hs_hylb.Margin = New System.Windows.Forms.Padding(2)
        Me.optjf_hs_hylb.Name = "optjf_hs_hylb"
        Me.optjf_hs_hylb.Size = New System.Drawing.Size(239, 16)
        Me.optjf_hs_hylb.TabIndex = 5
        Me.optjf_hs_hylb.TabStop = True
        Me.optjf_hs_hylb.Text = "不同的会员类别设置不同的积分换算比率"
        Me.optjf_hs_hylb.UseVisualStyleBackColor = True
        '
        'optjf_hs_allsp
        '
        Me.optjf_hs_allsp.AutoSize = True
        Me.optjf_hs_allsp.Location = New System.Drawing.Point(10, 8)
        Me.optjf_hs_allsp.Margin = New System.Windows.Forms.Padding(2)
        Me.optjf_hs_allsp.Name = "optjf_hs_allsp"
        Me.optjf_hs_allsp.Size = New System.Drawing.Size(335, 16)
        Me.optjf_hs_allsp.TabIndex = 0
        Me.optjf_hs_allsp.TabStop = True
        Me.optjf_hs_allsp.Text = "所有商品统一使用换算比率， 1个积分点需要的消费金额为"
        Me.optjf_hs_allsp.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 142)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(107, 12)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "积分换算时的取值:"
        '
        'txtjf_auto_cz_ds
        '
        Me.txtjf_auto_cz_ds.Location = New System.Drawing.Point(259, 406)
        Me.txtjf_auto_cz_ds.Margin = New System.Windows.Forms.Padding(2)
        Me.txtjf_auto_cz_ds.Name = "txtjf_auto_cz_ds"
        Me.txtjf_auto_cz_ds.Size = New System.Drawing.Size(59, 21)
        Me.txtjf_auto_cz_ds.TabIndex = 5
        Me.txtjf_auto_cz_ds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkjf_auto_cz
        '
        Me.chkjf_auto_cz.AutoSize = True
        Me.chkjf_auto_cz.Location = New System.Drawing.Point(10, 494)
        Me.chkjf_auto_cz.Margin = New System.Windows.Forms.Padding(2)
        Me.chkjf_auto_cz.Name = "chkjf_auto_cz"
        Me.chkjf_auto_cz.Size = New System.Drawing.Size(474, 16)
        Me.chkjf_auto_cz.TabIndex = 6
        Me.chkjf_auto_cz.Text = "启用积分自动换算充值,当会员有积分产生时会自动根据换算比率将积分转为卡内余额"
        Me.chkjf_auto_cz.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 28)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(143, 12)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "消费金额换算积分的比率:"
        '
        'Chkjf_Use
        '
        Me.Chkjf_Use.AutoSize = True
        Me.Chkjf_Use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Chkjf_Use.Location = New System.Drawing.Point(18, 21)
        Me.Chkjf_Use.Margin = New System.Windows.Forms.Padding(2)
        Me.Chkjf_Use.Name = "Chkjf_Use"
        Me.Chkjf_Use.Size = New System.Drawing.Size(102, 16)
        Me.Chkjf_Use.TabIndex = 0
        Me.Chkjf_Use.Text = "启用积分功能"
        Me.Chkjf_Use.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel9)
        Me.TabPage3.Controls.Add(Me.chkUp_hylb_ljjf_use)
        Me.TabPage3.Controls.Add(Me.chkHylb_Up_Allow_dec)
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Controls.Add(Me.chkUp_hylb_use)
        Me.TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(706, 655)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "会员类别自动升级"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.cmbUp_hylb_ljjf_name5)
        Me.Panel9.Controls.Add(Me.txtUp_hylb_ljjf5)
        Me.Panel9.Controls.Add(Me.cmbUp_hylb_ljjf_name4)
        Me.Panel9.Controls.Add(Me.txtUp_hylb_ljjf4)
        Me.Panel9.Controls.Add(Me.cmbUp_hylb_ljjf_name3)
        Me.Panel9.Controls.Add(Me.txtUp_hylb_ljjf3)
        Me.Panel9.Controls.Add(Me.cmbUp_hylb_ljjf_name2)
        Me.Panel9.Controls.Add(Me.txtUp_hylb_ljjf2)
        Me.Panel9.Controls.Add(Me.cmbUp_hylb_ljjf_name1)
        Me.Panel9.Controls.Add(Me.txtUp_hylb_ljjf1)
        Me.Panel9.Controls.Add(Me.cmbUp_hylb_ljjf_name0)
        Me.Panel9.Controls.Add(Me.txtUp_hylb_ljjf0)
        Me.Panel9.Controls.Add(Me.Label67)
        Me.Panel9.Controls.Add(Me.Label68)
        Me.Panel9.Location = New System.Drawing.Point(32, 302)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(386, 217)
        Me.Panel9.TabIndex = 229
        '
        'cmbUp_hylb_ljjf_name5
        '
        Me.cmbUp_hylb_ljjf_name5.FormattingEnabled = True
        Me.cmbUp_hylb_ljjf_name5.Location = New System.Drawing.Point(117, 176)
        Me.cmbUp_hylb_ljjf_name5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_ljjf_name5.Name = "cmbUp_hylb_ljjf_name5"
        Me.cmbUp_hylb_ljjf_name5.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_ljjf_name5.TabIndex = 228
        '
        'txtUp_hylb_ljjf5
        '
        Me.txtUp_hylb_ljjf5.Location = New System.Drawing.Point(12, 175)
        Me.txtUp_hylb_ljjf5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljjf5.Name = "txtUp_hylb_ljjf5"
        Me.txtUp_hylb_ljjf5.Size = New System.Drawing.Size(94, 21)
        Me.txtUp_hylb_ljjf5.TabIndex = 227
        '
        'cmbUp_hylb_ljjf_name4
        '
        Me.cmbUp_hylb_ljjf_name4.FormattingEnabled = True
        Me.cmbUp_hylb_ljjf_name4.Location = New System.Drawing.Point(117, 148)
        Me.cmbUp_hylb_ljjf_name4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_ljjf_name4.Name = "cmbUp_hylb_ljjf_name4"
        Me.cmbUp_hylb_ljjf_name4.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_ljjf_name4.TabIndex = 14
        '
        'txtUp_hylb_ljjf4
        '
        Me.txtUp_hylb_ljjf4.Location = New System.Drawing.Point(12, 147)
        Me.txtUp_hylb_ljjf4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljjf4.Name = "txtUp_hylb_ljjf4"
        Me.txtUp_hylb_ljjf4.Size = New System.Drawing.Size(94, 21)
        Me.txtUp_hylb_ljjf4.TabIndex = 13
        '
        'cmbUp_hylb_ljjf_name3
        '
        Me.cmbUp_hylb_ljjf_name3.FormattingEnabled = True
        Me.cmbUp_hylb_ljjf_name3.Location = New System.Drawing.Point(117, 120)
        Me.cmbUp_hylb_ljjf_name3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_ljjf_name3.Name = "cmbUp_hylb_ljjf_name3"
        Me.cmbUp_hylb_ljjf_name3.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_ljjf_name3.TabIndex = 11
        '
        'txtUp_hylb_ljjf3
        '
        Me.txtUp_hylb_ljjf3.Location = New System.Drawing.Point(12, 119)
        Me.txtUp_hylb_ljjf3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljjf3.Name = "txtUp_hylb_ljjf3"
        Me.txtUp_hylb_ljjf3.Size = New System.Drawing.Size(94, 21)
        Me.txtUp_hylb_ljjf3.TabIndex = 10
        '
        'cmbUp_hylb_ljjf_name2
        '
        Me.cmbUp_hylb_ljjf_name2.FormattingEnabled = True
        Me.cmbUp_hylb_ljjf_name2.Location = New System.Drawing.Point(117, 91)
        Me.cmbUp_hylb_ljjf_name2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_ljjf_name2.Name = "cmbUp_hylb_ljjf_name2"
        Me.cmbUp_hylb_ljjf_name2.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_ljjf_name2.TabIndex = 8
        '
        'txtUp_hylb_ljjf2
        '
        Me.txtUp_hylb_ljjf2.Location = New System.Drawing.Point(12, 91)
        Me.txtUp_hylb_ljjf2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljjf2.Name = "txtUp_hylb_ljjf2"
        Me.txtUp_hylb_ljjf2.Size = New System.Drawing.Size(94, 21)
        Me.txtUp_hylb_ljjf2.TabIndex = 7
        '
        'cmbUp_hylb_ljjf_name1
        '
        Me.cmbUp_hylb_ljjf_name1.FormattingEnabled = True
        Me.cmbUp_hylb_ljjf_name1.Location = New System.Drawing.Point(117, 62)
        Me.cmbUp_hylb_ljjf_name1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_ljjf_name1.Name = "cmbUp_hylb_ljjf_name1"
        Me.cmbUp_hylb_ljjf_name1.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_ljjf_name1.TabIndex = 5
        '
        'txtUp_hylb_ljjf1
        '
        Me.txtUp_hylb_ljjf1.Location = New System.Drawing.Point(12, 63)
        Me.txtUp_hylb_ljjf1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljjf1.Name = "txtUp_hylb_ljjf1"
        Me.txtUp_hylb_ljjf1.Size = New System.Drawing.Size(94, 21)
        Me.txtUp_hylb_ljjf1.TabIndex = 4
        '
        'cmbUp_hylb_ljjf_name0
        '
        Me.cmbUp_hylb_ljjf_name0.FormattingEnabled = True
        Me.cmbUp_hylb_ljjf_name0.Location = New System.Drawing.Point(117, 33)
        Me.cmbUp_hylb_ljjf_name0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_ljjf_name0.Name = "cmbUp_hylb_ljjf_name0"
        Me.cmbUp_hylb_ljjf_name0.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_ljjf_name0.TabIndex = 2
        '
        'txtUp_hylb_ljjf0
        '
        Me.txtUp_hylb_ljjf0.Location = New System.Drawing.Point(12, 35)
        Me.txtUp_hylb_ljjf0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljjf0.Name = "txtUp_hylb_ljjf0"
        Me.txtUp_hylb_ljjf0.Size = New System.Drawing.Size(94, 21)
        Me.txtUp_hylb_ljjf0.TabIndex = 1
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(10, 9)
        Me.Label67.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(53, 12)
        Me.Label67.TabIndex = 226
        Me.Label67.Text = "累计积分"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(114, 10)
        Me.Label68.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(113, 12)
        Me.Label68.TabIndex = 225
        Me.Label68.Text = "会员类别自动设置为"
        '
        'chkUp_hylb_ljjf_use
        '
        Me.chkUp_hylb_ljjf_use.AutoSize = True
        Me.chkUp_hylb_ljjf_use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkUp_hylb_ljjf_use.Location = New System.Drawing.Point(23, 277)
        Me.chkUp_hylb_ljjf_use.Margin = New System.Windows.Forms.Padding(2)
        Me.chkUp_hylb_ljjf_use.Name = "chkUp_hylb_ljjf_use"
        Me.chkUp_hylb_ljjf_use.Size = New System.Drawing.Size(297, 16)
        Me.chkUp_hylb_ljjf_use.TabIndex = 228
        Me.chkUp_hylb_ljjf_use.Text = "启用根据会员累计积分自动升级会员类别的功能"
        Me.chkUp_hylb_ljjf_use.UseVisualStyleBackColor = True
        '
        'chkHylb_Up_Allow_dec
        '
        Me.chkHylb_Up_Allow_dec.AutoSize = True
        Me.chkHylb_Up_Allow_dec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkHylb_Up_Allow_dec.Location = New System.Drawing.Point(23, 545)
        Me.chkHylb_Up_Allow_dec.Margin = New System.Windows.Forms.Padding(2)
        Me.chkHylb_Up_Allow_dec.Name = "chkHylb_Up_Allow_dec"
        Me.chkHylb_Up_Allow_dec.Size = New System.Drawing.Size(338, 16)
        Me.chkHylb_Up_Allow_dec.TabIndex = 227
        Me.chkHylb_Up_Allow_dec.Text = "会员类别,只升级不降级(如:因退货引起的消费额减少)"
        Me.chkHylb_Up_Allow_dec.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.cmbUp_hylb_name5)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_ljje5)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_xfje5)
        Me.Panel4.Controls.Add(Me.cmbUp_hylb_name4)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_ljje4)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_xfje4)
        Me.Panel4.Controls.Add(Me.cmbUp_hylb_name3)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_ljje3)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_xfje3)
        Me.Panel4.Controls.Add(Me.cmbUp_hylb_name2)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_ljje2)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_xfje2)
        Me.Panel4.Controls.Add(Me.cmbUp_hylb_name1)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_ljje1)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_xfje1)
        Me.Panel4.Controls.Add(Me.cmbUp_hylb_name0)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_ljje0)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.txtUp_hylb_xfje0)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Location = New System.Drawing.Point(32, 45)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(386, 210)
        Me.Panel4.TabIndex = 1
        '
        'cmbUp_hylb_name5
        '
        Me.cmbUp_hylb_name5.FormattingEnabled = True
        Me.cmbUp_hylb_name5.Location = New System.Drawing.Point(218, 178)
        Me.cmbUp_hylb_name5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_name5.Name = "cmbUp_hylb_name5"
        Me.cmbUp_hylb_name5.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_name5.TabIndex = 17
        '
        'txtUp_hylb_ljje5
        '
        Me.txtUp_hylb_ljje5.Location = New System.Drawing.Point(117, 176)
        Me.txtUp_hylb_ljje5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljje5.Name = "txtUp_hylb_ljje5"
        Me.txtUp_hylb_ljje5.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_ljje5.TabIndex = 16
        '
        'txtUp_hylb_xfje5
        '
        Me.txtUp_hylb_xfje5.Location = New System.Drawing.Point(9, 176)
        Me.txtUp_hylb_xfje5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_xfje5.Name = "txtUp_hylb_xfje5"
        Me.txtUp_hylb_xfje5.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_xfje5.TabIndex = 15
        '
        'cmbUp_hylb_name4
        '
        Me.cmbUp_hylb_name4.FormattingEnabled = True
        Me.cmbUp_hylb_name4.Location = New System.Drawing.Point(218, 150)
        Me.cmbUp_hylb_name4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_name4.Name = "cmbUp_hylb_name4"
        Me.cmbUp_hylb_name4.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_name4.TabIndex = 14
        '
        'txtUp_hylb_ljje4
        '
        Me.txtUp_hylb_ljje4.Location = New System.Drawing.Point(117, 148)
        Me.txtUp_hylb_ljje4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljje4.Name = "txtUp_hylb_ljje4"
        Me.txtUp_hylb_ljje4.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_ljje4.TabIndex = 13
        '
        'txtUp_hylb_xfje4
        '
        Me.txtUp_hylb_xfje4.Location = New System.Drawing.Point(9, 148)
        Me.txtUp_hylb_xfje4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_xfje4.Name = "txtUp_hylb_xfje4"
        Me.txtUp_hylb_xfje4.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_xfje4.TabIndex = 12
        '
        'cmbUp_hylb_name3
        '
        Me.cmbUp_hylb_name3.FormattingEnabled = True
        Me.cmbUp_hylb_name3.Location = New System.Drawing.Point(218, 122)
        Me.cmbUp_hylb_name3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_name3.Name = "cmbUp_hylb_name3"
        Me.cmbUp_hylb_name3.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_name3.TabIndex = 11
        '
        'txtUp_hylb_ljje3
        '
        Me.txtUp_hylb_ljje3.Location = New System.Drawing.Point(117, 120)
        Me.txtUp_hylb_ljje3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljje3.Name = "txtUp_hylb_ljje3"
        Me.txtUp_hylb_ljje3.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_ljje3.TabIndex = 10
        '
        'txtUp_hylb_xfje3
        '
        Me.txtUp_hylb_xfje3.Location = New System.Drawing.Point(9, 120)
        Me.txtUp_hylb_xfje3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_xfje3.Name = "txtUp_hylb_xfje3"
        Me.txtUp_hylb_xfje3.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_xfje3.TabIndex = 9
        '
        'cmbUp_hylb_name2
        '
        Me.cmbUp_hylb_name2.FormattingEnabled = True
        Me.cmbUp_hylb_name2.Location = New System.Drawing.Point(218, 93)
        Me.cmbUp_hylb_name2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_name2.Name = "cmbUp_hylb_name2"
        Me.cmbUp_hylb_name2.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_name2.TabIndex = 8
        '
        'txtUp_hylb_ljje2
        '
        Me.txtUp_hylb_ljje2.Location = New System.Drawing.Point(117, 92)
        Me.txtUp_hylb_ljje2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljje2.Name = "txtUp_hylb_ljje2"
        Me.txtUp_hylb_ljje2.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_ljje2.TabIndex = 7
        '
        'txtUp_hylb_xfje2
        '
        Me.txtUp_hylb_xfje2.Location = New System.Drawing.Point(9, 92)
        Me.txtUp_hylb_xfje2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_xfje2.Name = "txtUp_hylb_xfje2"
        Me.txtUp_hylb_xfje2.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_xfje2.TabIndex = 6
        '
        'cmbUp_hylb_name1
        '
        Me.cmbUp_hylb_name1.FormattingEnabled = True
        Me.cmbUp_hylb_name1.Location = New System.Drawing.Point(218, 64)
        Me.cmbUp_hylb_name1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_name1.Name = "cmbUp_hylb_name1"
        Me.cmbUp_hylb_name1.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_name1.TabIndex = 5
        '
        'txtUp_hylb_ljje1
        '
        Me.txtUp_hylb_ljje1.Location = New System.Drawing.Point(117, 64)
        Me.txtUp_hylb_ljje1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljje1.Name = "txtUp_hylb_ljje1"
        Me.txtUp_hylb_ljje1.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_ljje1.TabIndex = 4
        '
        'txtUp_hylb_xfje1
        '
        Me.txtUp_hylb_xfje1.Location = New System.Drawing.Point(9, 64)
        Me.txtUp_hylb_xfje1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_xfje1.Name = "txtUp_hylb_xfje1"
        Me.txtUp_hylb_xfje1.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_xfje1.TabIndex = 3
        '
        'cmbUp_hylb_name0
        '
        Me.cmbUp_hylb_name0.FormattingEnabled = True
        Me.cmbUp_hylb_name0.Location = New System.Drawing.Point(218, 35)
        Me.cmbUp_hylb_name0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbUp_hylb_name0.Name = "cmbUp_hylb_name0"
        Me.cmbUp_hylb_name0.Size = New System.Drawing.Size(126, 20)
        Me.cmbUp_hylb_name0.TabIndex = 2
        '
        'txtUp_hylb_ljje0
        '
        Me.txtUp_hylb_ljje0.Location = New System.Drawing.Point(117, 36)
        Me.txtUp_hylb_ljje0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_ljje0.Name = "txtUp_hylb_ljje0"
        Me.txtUp_hylb_ljje0.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_ljje0.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(115, 10)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 12)
        Me.Label18.TabIndex = 226
        Me.Label18.Text = "累计消费(元)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(215, 10)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(113, 12)
        Me.Label17.TabIndex = 225
        Me.Label17.Text = "会员类别自动设置为"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(88, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 12)
        Me.Label1.TabIndex = 224
        Me.Label1.Text = "或"
        '
        'txtUp_hylb_xfje0
        '
        Me.txtUp_hylb_xfje0.Location = New System.Drawing.Point(9, 36)
        Me.txtUp_hylb_xfje0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUp_hylb_xfje0.Name = "txtUp_hylb_xfje0"
        Me.txtUp_hylb_xfje0.Size = New System.Drawing.Size(72, 21)
        Me.txtUp_hylb_xfje0.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 10)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 12)
        Me.Label16.TabIndex = 222
        Me.Label16.Text = "单笔消费(元)"
        '
        'chkUp_hylb_use
        '
        Me.chkUp_hylb_use.AutoSize = True
        Me.chkUp_hylb_use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkUp_hylb_use.Location = New System.Drawing.Point(23, 20)
        Me.chkUp_hylb_use.Margin = New System.Windows.Forms.Padding(2)
        Me.chkUp_hylb_use.Name = "chkUp_hylb_use"
        Me.chkUp_hylb_use.Size = New System.Drawing.Size(284, 16)
        Me.chkUp_hylb_use.TabIndex = 0
        Me.chkUp_hylb_use.Text = "启用根据会员消费额自动升级会员类别的功能"
        Me.chkUp_hylb_use.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.nudHy_JfFL_newhylogin_fl_jfds)
        Me.TabPage4.Controls.Add(Me.DTPHy_JfFL_newhylogin_rq_end)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.DTPHy_JfFL_newhylogin_rq_start)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.chkHy_JfFL_newhylogin_use)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.chkHy_JfFL_use)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.nudHy_JfFL_level_2)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.nudHy_JfFL_level_1)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(706, 655)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "推荐人返利"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(51, 538)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(233, 12)
        Me.Label50.TabIndex = 230
        Me.Label50.Text = "每推荐注册成功一个会员，返利积分点数："
        '
        'nudHy_JfFL_newhylogin_fl_jfds
        '
        Me.nudHy_JfFL_newhylogin_fl_jfds.Location = New System.Drawing.Point(288, 532)
        Me.nudHy_JfFL_newhylogin_fl_jfds.Margin = New System.Windows.Forms.Padding(2)
        Me.nudHy_JfFL_newhylogin_fl_jfds.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudHy_JfFL_newhylogin_fl_jfds.Name = "nudHy_JfFL_newhylogin_fl_jfds"
        Me.nudHy_JfFL_newhylogin_fl_jfds.Size = New System.Drawing.Size(79, 21)
        Me.nudHy_JfFL_newhylogin_fl_jfds.TabIndex = 229
        Me.nudHy_JfFL_newhylogin_fl_jfds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DTPHy_JfFL_newhylogin_rq_end
        '
        Me.DTPHy_JfFL_newhylogin_rq_end.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPHy_JfFL_newhylogin_rq_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPHy_JfFL_newhylogin_rq_end.Location = New System.Drawing.Point(144, 491)
        Me.DTPHy_JfFL_newhylogin_rq_end.Name = "DTPHy_JfFL_newhylogin_rq_end"
        Me.DTPHy_JfFL_newhylogin_rq_end.Size = New System.Drawing.Size(191, 21)
        Me.DTPHy_JfFL_newhylogin_rq_end.TabIndex = 228
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(105, 497)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(29, 12)
        Me.Label49.TabIndex = 227
        Me.Label49.Text = "截止"
        '
        'DTPHy_JfFL_newhylogin_rq_start
        '
        Me.DTPHy_JfFL_newhylogin_rq_start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPHy_JfFL_newhylogin_rq_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPHy_JfFL_newhylogin_rq_start.Location = New System.Drawing.Point(144, 461)
        Me.DTPHy_JfFL_newhylogin_rq_start.Name = "DTPHy_JfFL_newhylogin_rq_start"
        Me.DTPHy_JfFL_newhylogin_rq_start.Size = New System.Drawing.Size(191, 21)
        Me.DTPHy_JfFL_newhylogin_rq_start.TabIndex = 226
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(39, 431)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(389, 12)
        Me.Label48.TabIndex = 225
        Me.Label48.Text = "此功能仅限在【微商城】上注册的新会员 ， 电脑上注册的新会员无返利"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(39, 467)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(95, 12)
        Me.Label47.TabIndex = 224
        Me.Label47.Text = "活动时间： 开始"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(39, 409)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(509, 12)
        Me.Label46.TabIndex = 223
        Me.Label46.Text = "新会员是通过老会员的【微商城】--【我的】--【我的帐号】--【推荐码】，扫码后注册的会员"
        '
        'chkHy_JfFL_newhylogin_use
        '
        Me.chkHy_JfFL_newhylogin_use.AutoSize = True
        Me.chkHy_JfFL_newhylogin_use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkHy_JfFL_newhylogin_use.Location = New System.Drawing.Point(19, 380)
        Me.chkHy_JfFL_newhylogin_use.Margin = New System.Windows.Forms.Padding(2)
        Me.chkHy_JfFL_newhylogin_use.Name = "chkHy_JfFL_newhylogin_use"
        Me.chkHy_JfFL_newhylogin_use.Size = New System.Drawing.Size(207, 16)
        Me.chkHy_JfFL_newhylogin_use.TabIndex = 222
        Me.chkHy_JfFL_newhylogin_use.Text = "启用推荐人--注册新会员送积分"
        Me.chkHy_JfFL_newhylogin_use.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(33, 71)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(245, 12)
        Me.Label42.TabIndex = 221
        Me.Label42.Text = "需要先在【会员积分设置】页面启用积分功能"
        '
        'chkHy_JfFL_use
        '
        Me.chkHy_JfFL_use.AutoSize = True
        Me.chkHy_JfFL_use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkHy_JfFL_use.Location = New System.Drawing.Point(19, 21)
        Me.chkHy_JfFL_use.Margin = New System.Windows.Forms.Padding(2)
        Me.chkHy_JfFL_use.Name = "chkHy_JfFL_use"
        Me.chkHy_JfFL_use.Size = New System.Drawing.Size(155, 16)
        Me.chkHy_JfFL_use.TabIndex = 207
        Me.chkHy_JfFL_use.Text = "启用推荐人--消费返利"
        Me.chkHy_JfFL_use.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(33, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(371, 12)
        Me.Label36.TabIndex = 206
        Me.Label36.Text = "推荐人的返利，是依据会员消费的积分 ，然后按百分比进行积分返利"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(120, 183)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(239, 12)
        Me.Label35.TabIndex = 205
        Me.Label35.Text = "则消费后，A增加100个积分，B增加10个积分"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(116, 302)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(329, 12)
        Me.Label34.TabIndex = 204
        Me.Label34.Text = " 则消费后，A增加100个积分，B增加10个积分，C增加5个积分"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(92, 283)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(425, 12)
        Me.Label31.TabIndex = 203
        Me.Label31.Text = "例 : A 消费生成积分100个, B推荐人返利百分比是10% C推荐人返利百分比是5%"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(33, 228)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(377, 12)
        Me.Label33.TabIndex = 201
        Me.Label33.Text = "二级返利: 会员A  是由 会员B 推荐的 ， 会员B  是由 会员C 推荐的"
        '
        'nudHy_JfFL_level_2
        '
        Me.nudHy_JfFL_level_2.DecimalPlaces = 2
        Me.nudHy_JfFL_level_2.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudHy_JfFL_level_2.Location = New System.Drawing.Point(492, 251)
        Me.nudHy_JfFL_level_2.Margin = New System.Windows.Forms.Padding(2)
        Me.nudHy_JfFL_level_2.Name = "nudHy_JfFL_level_2"
        Me.nudHy_JfFL_level_2.Size = New System.Drawing.Size(79, 21)
        Me.nudHy_JfFL_level_2.TabIndex = 200
        Me.nudHy_JfFL_level_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(92, 164)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(299, 12)
        Me.Label30.TabIndex = 199
        Me.Label30.Text = "例 : A 消费生成积分100个, B推荐人返利百分比是10% "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(33, 109)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(209, 12)
        Me.Label23.TabIndex = 197
        Me.Label23.Text = "一级返利: 会员A  是由 会员B 推荐的"
        '
        'nudHy_JfFL_level_1
        '
        Me.nudHy_JfFL_level_1.DecimalPlaces = 2
        Me.nudHy_JfFL_level_1.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudHy_JfFL_level_1.Location = New System.Drawing.Point(492, 132)
        Me.nudHy_JfFL_level_1.Margin = New System.Windows.Forms.Padding(2)
        Me.nudHy_JfFL_level_1.Name = "nudHy_JfFL_level_1"
        Me.nudHy_JfFL_level_1.Size = New System.Drawing.Size(79, 21)
        Me.nudHy_JfFL_level_1.TabIndex = 196
        Me.nudHy_JfFL_level_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(92, 137)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(509, 12)
        Me.Label29.TabIndex = 198
        Me.Label29.Text = "会员A消费后产生的积分,同时也按此积分的比率返利给会员B，百分比是：                  %"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(92, 256)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(509, 12)
        Me.Label32.TabIndex = 202
        Me.Label32.Text = "会员A消费后产生的积分,同时也按此积分的比率返利给会员C，百分比是：                  %"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Controls.Add(Me.chkLOA_Int_hy_zk_qtls_input_pwd_check)
        Me.TabPage5.Controls.Add(Me.Label59)
        Me.TabPage5.Controls.Add(Me.Label58)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Controls.Add(Me.Label55)
        Me.TabPage5.Controls.Add(Me.Label54)
        Me.TabPage5.Controls.Add(Me.Label53)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.Label52)
        Me.TabPage5.Controls.Add(Me.chk_hy_sale_storename_use)
        Me.TabPage5.Location = New System.Drawing.Point(4, 44)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(706, 655)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "消费设置"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(51, 268)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(581, 12)
        Me.Label59.TabIndex = 230
        Me.Label59.Text = "新增会员、更改会员、删除会员：只限于【江南店】和【所有门店】的会员，归属其它门店的会员不可以操作"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(51, 78)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(226, 12)
        Me.Label58.TabIndex = 229
        Me.Label58.Text = "会员信息的维护（新增、更改、删除）"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(51, 55)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(265, 12)
        Me.Label57.TabIndex = 228
        Me.Label57.Text = "前台零售折扣优惠、充值、消费结算、积分等"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(51, 242)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(425, 12)
        Me.Label55.TabIndex = 226
        Me.Label55.Text = "当：这个会员信息里的归属门店是【所有门店】或是【江南店】，可以正常使用"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(26, 124)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(629, 12)
        Me.Label54.TabIndex = 225
        Me.Label54.Text = "创建门店信息与机器编号的方法：软件主窗口左上角的菜单【基础数据维护】--【管理门店信息及所属的仓库和机器】"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(26, 150)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(383, 12)
        Me.Label53.TabIndex = 224
        Me.Label53.Text = "设置当前电脑的所属门店方法：系统工具--公司信息--选择：机器编号 "
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(51, 216)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(401, 12)
        Me.Label51.TabIndex = 223
        Me.Label51.Text = "当：这个会员信息里的归属门店是【江北店】，会员不可以在此电脑上使用"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(26, 190)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(221, 12)
        Me.Label52.TabIndex = 222
        Me.Label52.Text = "假设：当前电脑设置的门店是【江南店】"
        '
        'chk_hy_sale_storename_use
        '
        Me.chk_hy_sale_storename_use.AutoSize = True
        Me.chk_hy_sale_storename_use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chk_hy_sale_storename_use.Location = New System.Drawing.Point(28, 30)
        Me.chk_hy_sale_storename_use.Margin = New System.Windows.Forms.Padding(2)
        Me.chk_hy_sale_storename_use.Name = "chk_hy_sale_storename_use"
        Me.chk_hy_sale_storename_use.Size = New System.Drawing.Size(310, 16)
        Me.chk_hy_sale_storename_use.TabIndex = 1
        Me.chk_hy_sale_storename_use.Text = "会员只限于在【会员信息】中归属的门店可以使用"
        Me.chk_hy_sale_storename_use.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label65)
        Me.TabPage6.Controls.Add(Me.lkbopen_hyxx_find)
        Me.TabPage6.Controls.Add(Me.Label66)
        Me.TabPage6.Controls.Add(Me.lbhy_nj_up_Last_date)
        Me.TabPage6.Controls.Add(Me.Label64)
        Me.TabPage6.Controls.Add(Me.btnhy_nj_up_rec_list_look)
        Me.TabPage6.Controls.Add(Me.dtphy_nj_up_month_day)
        Me.TabPage6.Controls.Add(Me.Label63)
        Me.TabPage6.Controls.Add(Me.Label62)
        Me.TabPage6.Controls.Add(Me.Label61)
        Me.TabPage6.Controls.Add(Me.Label60)
        Me.TabPage6.Controls.Add(Me.Label56)
        Me.TabPage6.Controls.Add(Me.chkhy_nj_up_flag)
        Me.TabPage6.Location = New System.Drawing.Point(4, 44)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(706, 655)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "会员年级更新"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(80, 389)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(437, 12)
        Me.Label65.TabIndex = 19
        Me.Label65.Text = "可以将选取的会员的年级--【升一级】、【降一级】、或是批量更改为指定的年级"
        '
        'lkbopen_hyxx_find
        '
        Me.lkbopen_hyxx_find.AutoSize = True
        Me.lkbopen_hyxx_find.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lkbopen_hyxx_find.Location = New System.Drawing.Point(79, 355)
        Me.lkbopen_hyxx_find.Name = "lkbopen_hyxx_find"
        Me.lkbopen_hyxx_find.Size = New System.Drawing.Size(441, 14)
        Me.lkbopen_hyxx_find.TabIndex = 18
        Me.lkbopen_hyxx_find.TabStop = True
        Me.lkbopen_hyxx_find.Text = "进入窗口： 会员查询   ---》  工具、导入▼  ---》  批量更改年级"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label66.Location = New System.Drawing.Point(41, 320)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(161, 12)
        Me.Label66.TabIndex = 17
        Me.Label66.Text = "手动批量调整会员的年级："
        '
        'lbhy_nj_up_Last_date
        '
        Me.lbhy_nj_up_Last_date.AutoSize = True
        Me.lbhy_nj_up_Last_date.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhy_nj_up_Last_date.Location = New System.Drawing.Point(268, 195)
        Me.lbhy_nj_up_Last_date.Name = "lbhy_nj_up_Last_date"
        Me.lbhy_nj_up_Last_date.Size = New System.Drawing.Size(220, 12)
        Me.lbhy_nj_up_Last_date.TabIndex = 15
        Me.lbhy_nj_up_Last_date.Text = "每个会员升级后,都会有一条升级记录"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(41, 195)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(221, 12)
        Me.Label64.TabIndex = 14
        Me.Label64.Text = "会员【年级】最新一次启动升级的日期："
        '
        'btnhy_nj_up_rec_list_look
        '
        Me.btnhy_nj_up_rec_list_look.Location = New System.Drawing.Point(39, 431)
        Me.btnhy_nj_up_rec_list_look.Name = "btnhy_nj_up_rec_list_look"
        Me.btnhy_nj_up_rec_list_look.Size = New System.Drawing.Size(133, 34)
        Me.btnhy_nj_up_rec_list_look.TabIndex = 13
        Me.btnhy_nj_up_rec_list_look.Text = "查看会员的升级记录"
        Me.btnhy_nj_up_rec_list_look.UseVisualStyleBackColor = True
        '
        'dtphy_nj_up_month_day
        '
        Me.dtphy_nj_up_month_day.CustomFormat = "MM-dd"
        Me.dtphy_nj_up_month_day.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtphy_nj_up_month_day.Location = New System.Drawing.Point(171, 50)
        Me.dtphy_nj_up_month_day.Name = "dtphy_nj_up_month_day"
        Me.dtphy_nj_up_month_day.Size = New System.Drawing.Size(71, 21)
        Me.dtphy_nj_up_month_day.TabIndex = 12
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(41, 56)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(131, 12)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "年级启动升级的日期 : "
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(41, 162)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(203, 12)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "每个会员升级后,都会有一条升级记录"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(41, 138)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(251, 12)
        Me.Label61.TabIndex = 4
        Me.Label61.Text = "在每年指定的日期,自动将【年级】更新一级。"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(100, 114)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(509, 12)
        Me.Label60.TabIndex = 3
        Me.Label60.Text = " ""七年级"", ""八年级"", ""九年级"", ""高一"", ""高二"", ""高三"", ""大一"", ""大二"", ""大三"",""大四""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(41, 90)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(563, 12)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "年级列表:  ""小班"", ""中班"", ""大班"", ""一年级"", ""二年级"", ""三年级"", ""四年级"", ""五年级"", ""六年级"""
        '
        'chkhy_nj_up_flag
        '
        Me.chkhy_nj_up_flag.AutoSize = True
        Me.chkhy_nj_up_flag.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkhy_nj_up_flag.Location = New System.Drawing.Point(22, 20)
        Me.chkhy_nj_up_flag.Margin = New System.Windows.Forms.Padding(2)
        Me.chkhy_nj_up_flag.Name = "chkhy_nj_up_flag"
        Me.chkhy_nj_up_flag.Size = New System.Drawing.Size(297, 16)
        Me.chkhy_nj_up_flag.TabIndex = 1
        Me.chkhy_nj_up_flag.Text = "启用会员信息里的【年级】项自动更新升级功能"
        Me.chkhy_nj_up_flag.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'chkLOA_Int_hy_zk_qtls_input_pwd_check
        '
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.AutoSize = True
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.Location = New System.Drawing.Point(28, 340)
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.Margin = New System.Windows.Forms.Padding(2)
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.Name = "chkLOA_Int_hy_zk_qtls_input_pwd_check"
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.Size = New System.Drawing.Size(466, 16)
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.TabIndex = 231
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.Text = "前台零售时，如果会员设置了密码，则需要输入密码才可以使用享受会员优惠"
        Me.chkLOA_Int_hy_zk_qtls_input_pwd_check.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(42, 361)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(434, 12)
        Me.Label69.TabIndex = 242
        Me.Label69.Text = "消费扣款与此设置项无关，只要设置了密码卡内余额扣款都是要密码验证的"
        '
        'frmset_hy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(801, 833)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmset_hy"
        Me.Text = "Form3"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.Nudhy_jjfs_hyxfzk_zk0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nudhy_jjfs_hyxfzk_zk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nudhy_jjfs_hyxfzk_zk2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nudhy_jjfs_hyxfzk_zk3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panjffb.ResumeLayout(False)
        Me.panjffb.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.nudHy_JfFL_newhylogin_fl_jfds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHy_JfFL_level_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHy_JfFL_level_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
