Partial Class frmset_LS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Btnsave = New System.Windows.Forms.Button
        Me.LBmain = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbqtls_hyczk_jsfs = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkqtls_chck = New System.Windows.Forms.CheckBox
        Me.chkqtls_nodisp_zerokc = New System.Windows.Forms.CheckBox
        Me.chkqtls_kx_pass = New System.Windows.Forms.CheckBox
        Me.chkqtls_jygq_exit_prompt = New System.Windows.Forms.CheckBox
        Me.chkqtls_thtoxs = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find = New System.Windows.Forms.CheckBox
        Me.chkqtls_hy_backinput = New System.Windows.Forms.CheckBox
        Me.chkqtls_ssje = New System.Windows.Forms.CheckBox
        Me.chkqtls_useywy = New System.Windows.Forms.CheckBox
        Me.chkqtls_skip_num = New System.Windows.Forms.CheckBox
        Me.chkqtls_spje_jd = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_input_mode = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbqtljje_xsd_dp = New System.Windows.Forms.ComboBox
        Me.cmbqtljje_xsd_45 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudqtls_ssje_ss = New System.Windows.Forms.NumericUpDown
        Me.nudQtls_hykh_input_time = New System.Windows.Forms.NumericUpDown
        Me.nudqtls_mrlszk = New System.Windows.Forms.NumericUpDown
        Me.chkdisp_hy_knye = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_xfljje = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_hylb = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_csrq = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_lxdh = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_sj = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_dz = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_kyjf = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_xm = New System.Windows.Forms.CheckBox
        Me.chkdisp_hy_xsyh = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.optBhtm_Enter_Proc_nochang = New System.Windows.Forms.RadioButton
        Me.optBhtm_Enter_Proc_jsbtn = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtWindow_Text = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optBhtm_Enter_Proc_jsfrm = New System.Windows.Forms.RadioButton
        Me.ChkSampSP_HB = New System.Windows.Forms.CheckBox
        Me.CHK_FDJG_Use = New System.Windows.Forms.CheckBox
        Me.Btnhelp_FDJG_Use = New System.Windows.Forms.Button
        Me.Btnhelp_HY_QK = New System.Windows.Forms.Button
        Me.Chk_HY_QK = New System.Windows.Forms.CheckBox
        Me.ChkDisp_DJBZ = New System.Windows.Forms.CheckBox
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.ChkDisp_GGXX = New System.Windows.Forms.CheckBox
        Me.TxtGGXX = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chkdisp_hy_ljjf = New System.Windows.Forms.CheckBox
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng = New System.Windows.Forms.CheckBox
        Me.chkLOA_Int_Qtls_Sysrec_ALL = New System.Windows.Forms.CheckBox
        Me.cmbQtls_inputHYKH_noexist_open_hyxx = New System.Windows.Forms.ComboBox
        Me.chkLOC_int_qtls_hykh_keep = New System.Windows.Forms.CheckBox
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt = New System.Windows.Forms.CheckBox
        Me.chkQTLS_abort_dj_save_input_remark = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.chkqtls_nodisp_zerokc_cjsp = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.cmbQTLS_Allow_JYTC_Computer = New System.Windows.Forms.ComboBox
        Me.chkqtls_hykh_find_bz = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find_dz = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find_hykh = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find_xmpy = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find_sj = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find_dh = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find_xm = New System.Windows.Forms.CheckBox
        Me.chkqtls_hykh_find_zjh = New System.Windows.Forms.CheckBox
        Me.chkQtls_inputHYKH_noexist_creat = New System.Windows.Forms.CheckBox
        Me.chkQtLS_Color_Black = New System.Windows.Forms.CheckBox
        Me.chkqtls_disp_kcsl = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ChkQTLS_RePrn_OnlyCurStoreName = New System.Windows.Forms.CheckBox
        Me.nudqtls_zlTOhyk_Max_Je = New System.Windows.Forms.NumericUpDown
        Me.ChkQTLS_Prn_SampSp_HB = New System.Windows.Forms.CheckBox
        Me.cmbqtls_zl_input = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkqtls_TH_LSD = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.NUDFun_Btn_Heigh = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.NUDFun_Btn_Width = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CHKQtls_th_hyk_no_zero_thd_knye = New System.Windows.Forms.CheckBox
        Me.CmbJsfs_OpenCash_3 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_OpenCash_2 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_OpenCash_1 = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.chkJsfs_OpenCash_Use = New System.Windows.Forms.CheckBox
        Me.NudZL_HySale_ZLJE = New System.Windows.Forms.NumericUpDown
        Me.CHKZL_HySale_Mode_ToHyk = New System.Windows.Forms.CheckBox
        Me.CHKQtls_Empty_jywc = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.CmbJsfs_Mode_Hy_Enjoy_3 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_Hy_Enjoy_2 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_Hy_Enjoy_1 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_NoHy_3 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_NoHy_2 = New System.Windows.Forms.ComboBox
        Me.CmbJsfs_Mode_NoHy_1 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.btnSoundText_zfbsk = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtSoundText_zfbsk = New System.Windows.Forms.TextBox
        Me.btnSoundText_wxsk = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtSoundText_wxsk = New System.Windows.Forms.TextBox
        Me.chkSound_wxzfbsk_Use = New System.Windows.Forms.CheckBox
        Me.BtnSoundText_Hy_input_pass_err = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtSoundText_Hy_input_pass_err = New System.Windows.Forms.TextBox
        Me.BtnSoundText_Hy_chgpass_success = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtSoundText_Hy_chgpass_success = New System.Windows.Forms.TextBox
        Me.ChkSound_Use = New System.Windows.Forms.CheckBox
        Me.BtnSoundText_Hy_chgpass_2th = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtSoundText_Hy_chgpass_2th = New System.Windows.Forms.TextBox
        Me.BtnSoundText_Hy_chgpass_1th = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtSoundText_Hy_chgpass_1th = New System.Windows.Forms.TextBox
        Me.BtnSoundText_Hy_2th_pass_no_samp = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtSoundText_Hy_2th_pass_no_samp = New System.Windows.Forms.TextBox
        Me.BtnSoundText_Hy_input_pass = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtSoundText_Hy_input_pass = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.BtnSoundText_Hy_input_hykh = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtSoundText_Hy_input_hykh = New System.Windows.Forms.TextBox
        Me.btntest_NoFind = New System.Windows.Forms.Button
        Me.btntest_input = New System.Windows.Forms.Button
        Me.btntest_opencash = New System.Windows.Forms.Button
        Me.btntest_jywc = New System.Windows.Forms.Button
        Me.btnselect_NoFind = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSoundFileName_NoFind = New System.Windows.Forms.TextBox
        Me.btnselect_jywc = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtSoundFileName_jywc = New System.Windows.Forms.TextBox
        Me.btnselect_opencash = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtSoundFileName_opencash = New System.Windows.Forms.TextBox
        Me.btnselect_input = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtSoundFileName_input = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.NUDFun_Btn_TouchScreen_sp_Heigh = New System.Windows.Forms.NumericUpDown
        Me.NUDFun_Btn_TouchScreen_sp_Width = New System.Windows.Forms.NumericUpDown
        Me.NUDFun_Btn_TouchScreen_sp_fontsize = New System.Windows.Forms.NumericUpDown
        Me.Label48 = New System.Windows.Forms.Label
        Me.NUDFun_Btn_TouchScreen_fontsize = New System.Windows.Forms.NumericUpDown
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj = New System.Windows.Forms.CheckBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.optUcDoc_Disp_Mode_1 = New System.Windows.Forms.RadioButton
        Me.optUcDoc_Disp_Mode_0 = New System.Windows.Forms.RadioButton
        Me.NUDFun_Btn_TouchScreen_Heigh = New System.Windows.Forms.NumericUpDown
        Me.NUDFun_Btn_TouchScreen_Width = New System.Windows.Forms.NumericUpDown
        Me.TxtTouchScreen_Max_Disp_RecNum = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0 = New System.Windows.Forms.RadioButton
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all = New System.Windows.Forms.RadioButton
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.nudqtls_ssje_ss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudQtls_hykh_input_time, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudqtls_mrlszk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.nudqtls_zlTOhyk_Max_Je, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.NUDFun_Btn_Heigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDFun_Btn_Width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.NudZL_HySale_ZLJE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.NUDFun_Btn_TouchScreen_sp_Heigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDFun_Btn_TouchScreen_sp_Width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDFun_Btn_TouchScreen_sp_fontsize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDFun_Btn_TouchScreen_fontsize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.NUDFun_Btn_TouchScreen_Heigh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDFun_Btn_TouchScreen_Width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LBmain.Location = New System.Drawing.Point(10, 17)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "零售业务设置"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Btnsave)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 50)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel3.Size = New System.Drawing.Size(965, 44)
        Me.Panel3.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.cmbqtls_hyczk_jsfs)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(965, 50)
        Me.Panel5.TabIndex = 149
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(368, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(167, 12)
        Me.Label4.TabIndex = 192
        Me.Label4.Text = "会员卡消费时默认的结算方式:"
        Me.Label4.Visible = False
        '
        'cmbqtls_hyczk_jsfs
        '
        Me.cmbqtls_hyczk_jsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbqtls_hyczk_jsfs.FormattingEnabled = True
        Me.cmbqtls_hyczk_jsfs.Location = New System.Drawing.Point(370, 26)
        Me.cmbqtls_hyczk_jsfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbqtls_hyczk_jsfs.Name = "cmbqtls_hyczk_jsfs"
        Me.cmbqtls_hyczk_jsfs.Size = New System.Drawing.Size(81, 20)
        Me.cmbqtls_hyczk_jsfs.TabIndex = 27
        Me.cmbqtls_hyczk_jsfs.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(82, 725)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(107, 12)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "零售默认交易折扣:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(32, 348)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(245, 12)
        Me.Label12.TabIndex = 153
        Me.Label12.Text = "如:0.38-->0.40  0.32-->0.30  0.35-->0.35"
        '
        'chkqtls_chck
        '
        Me.chkqtls_chck.AutoSize = True
        Me.chkqtls_chck.Location = New System.Drawing.Point(15, 56)
        Me.chkqtls_chck.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_chck.Name = "chkqtls_chck"
        Me.chkqtls_chck.Size = New System.Drawing.Size(132, 16)
        Me.chkqtls_chck.TabIndex = 2
        Me.chkqtls_chck.Text = "可选择【出货仓库】"
        Me.chkqtls_chck.UseVisualStyleBackColor = True
        '
        'chkqtls_nodisp_zerokc
        '
        Me.chkqtls_nodisp_zerokc.AutoSize = True
        Me.chkqtls_nodisp_zerokc.Location = New System.Drawing.Point(15, 215)
        Me.chkqtls_nodisp_zerokc.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_nodisp_zerokc.Name = "chkqtls_nodisp_zerokc"
        Me.chkqtls_nodisp_zerokc.Size = New System.Drawing.Size(132, 16)
        Me.chkqtls_nodisp_zerokc.TabIndex = 10
        Me.chkqtls_nodisp_zerokc.Text = "不列出零库存的商品"
        Me.chkqtls_nodisp_zerokc.UseVisualStyleBackColor = True
        '
        'chkqtls_kx_pass
        '
        Me.chkqtls_kx_pass.AutoSize = True
        Me.chkqtls_kx_pass.Location = New System.Drawing.Point(494, 91)
        Me.chkqtls_kx_pass.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_kx_pass.Name = "chkqtls_kx_pass"
        Me.chkqtls_kx_pass.Size = New System.Drawing.Size(180, 16)
        Me.chkqtls_kx_pass.TabIndex = 12
        Me.chkqtls_kx_pass.Text = "非销售时开钱箱需要密码验证"
        Me.chkqtls_kx_pass.UseVisualStyleBackColor = True
        '
        'chkqtls_jygq_exit_prompt
        '
        Me.chkqtls_jygq_exit_prompt.AutoSize = True
        Me.chkqtls_jygq_exit_prompt.Location = New System.Drawing.Point(494, 111)
        Me.chkqtls_jygq_exit_prompt.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_jygq_exit_prompt.Name = "chkqtls_jygq_exit_prompt"
        Me.chkqtls_jygq_exit_prompt.Size = New System.Drawing.Size(204, 16)
        Me.chkqtls_jygq_exit_prompt.TabIndex = 11
        Me.chkqtls_jygq_exit_prompt.Text = "当有交易挂起记录时退出进行提醒"
        Me.chkqtls_jygq_exit_prompt.UseVisualStyleBackColor = True
        '
        'chkqtls_thtoxs
        '
        Me.chkqtls_thtoxs.AutoSize = True
        Me.chkqtls_thtoxs.Location = New System.Drawing.Point(494, 71)
        Me.chkqtls_thtoxs.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_thtoxs.Name = "chkqtls_thtoxs"
        Me.chkqtls_thtoxs.Size = New System.Drawing.Size(204, 16)
        Me.chkqtls_thtoxs.TabIndex = 13
        Me.chkqtls_thtoxs.Text = "完成一笔退货后自动转为销售状态"
        Me.chkqtls_thtoxs.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find
        '
        Me.chkqtls_hykh_find.AutoSize = True
        Me.chkqtls_hykh_find.Location = New System.Drawing.Point(15, 468)
        Me.chkqtls_hykh_find.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find.Name = "chkqtls_hykh_find"
        Me.chkqtls_hykh_find.Size = New System.Drawing.Size(228, 16)
        Me.chkqtls_hykh_find.TabIndex = 23
        Me.chkqtls_hykh_find.Text = "会员卡号录入进行模糊查找,筛选条件:"
        Me.chkqtls_hykh_find.UseVisualStyleBackColor = True
        '
        'chkqtls_hy_backinput
        '
        Me.chkqtls_hy_backinput.AutoSize = True
        Me.chkqtls_hy_backinput.Location = New System.Drawing.Point(15, 192)
        Me.chkqtls_hy_backinput.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hy_backinput.Name = "chkqtls_hy_backinput"
        Me.chkqtls_hy_backinput.Size = New System.Drawing.Size(300, 16)
        Me.chkqtls_hy_backinput.TabIndex = 9
        Me.chkqtls_hy_backinput.Text = "录入商品后，再录入会员，不影响已录入商品的折扣"
        Me.chkqtls_hy_backinput.UseVisualStyleBackColor = True
        '
        'chkqtls_ssje
        '
        Me.chkqtls_ssje.AutoSize = True
        Me.chkqtls_ssje.Location = New System.Drawing.Point(15, 383)
        Me.chkqtls_ssje.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_ssje.Name = "chkqtls_ssje"
        Me.chkqtls_ssje.Size = New System.Drawing.Size(282, 16)
        Me.chkqtls_ssje.TabIndex = 18
        Me.chkqtls_ssje.Text = "修改【整单合计金额】允许最多可以减少的金额:"
        Me.chkqtls_ssje.UseVisualStyleBackColor = True
        '
        'chkqtls_useywy
        '
        Me.chkqtls_useywy.AutoSize = True
        Me.chkqtls_useywy.Location = New System.Drawing.Point(15, 78)
        Me.chkqtls_useywy.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_useywy.Name = "chkqtls_useywy"
        Me.chkqtls_useywy.Size = New System.Drawing.Size(132, 16)
        Me.chkqtls_useywy.TabIndex = 3
        Me.chkqtls_useywy.Text = "要求录入【业务员】"
        Me.chkqtls_useywy.UseVisualStyleBackColor = True
        '
        'chkqtls_skip_num
        '
        Me.chkqtls_skip_num.AutoSize = True
        Me.chkqtls_skip_num.Location = New System.Drawing.Point(15, 169)
        Me.chkqtls_skip_num.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_skip_num.Name = "chkqtls_skip_num"
        Me.chkqtls_skip_num.Size = New System.Drawing.Size(156, 16)
        Me.chkqtls_skip_num.TabIndex = 8
        Me.chkqtls_skip_num.Text = "商品录入后要求录入数量"
        Me.chkqtls_skip_num.UseVisualStyleBackColor = True
        '
        'chkqtls_spje_jd
        '
        Me.chkqtls_spje_jd.AutoSize = True
        Me.chkqtls_spje_jd.Location = New System.Drawing.Point(15, 329)
        Me.chkqtls_spje_jd.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_spje_jd.Name = "chkqtls_spje_jd"
        Me.chkqtls_spje_jd.Size = New System.Drawing.Size(546, 16)
        Me.chkqtls_spje_jd.TabIndex = 17
        Me.chkqtls_spje_jd.Text = "每一个商品的金额，当0.09 0.08 时自动取值为0.1元，0.01 0.02时自动舍弃，0.03-0.07保持不变"
        Me.chkqtls_spje_jd.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_input_mode
        '
        Me.chkqtls_hykh_input_mode.AutoSize = True
        Me.chkqtls_hykh_input_mode.Location = New System.Drawing.Point(15, 512)
        Me.chkqtls_hykh_input_mode.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_input_mode.Name = "chkqtls_hykh_input_mode"
        Me.chkqtls_hykh_input_mode.Size = New System.Drawing.Size(444, 16)
        Me.chkqtls_hykh_input_mode.TabIndex = 24
        Me.chkqtls_hykh_input_mode.Text = "会员卡只允许扫描刷卡方式录入，录入速度（毫秒）【速度值越小要求越快】: "
        Me.chkqtls_hykh_input_mode.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(271, 725)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 12)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "折扣范围:0-1   1表示没有折扣"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(94, 754)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 12)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "累计金额的精度:"
        '
        'cmbqtljje_xsd_dp
        '
        Me.cmbqtljje_xsd_dp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbqtljje_xsd_dp.FormattingEnabled = True
        Me.cmbqtljje_xsd_dp.Location = New System.Drawing.Point(198, 747)
        Me.cmbqtljje_xsd_dp.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbqtljje_xsd_dp.Name = "cmbqtljje_xsd_dp"
        Me.cmbqtljje_xsd_dp.Size = New System.Drawing.Size(146, 20)
        Me.cmbqtljje_xsd_dp.TabIndex = 41
        '
        'cmbqtljje_xsd_45
        '
        Me.cmbqtljje_xsd_45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbqtljje_xsd_45.FormattingEnabled = True
        Me.cmbqtljje_xsd_45.Location = New System.Drawing.Point(198, 775)
        Me.cmbqtljje_xsd_45.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbqtljje_xsd_45.Name = "cmbqtljje_xsd_45"
        Me.cmbqtljje_xsd_45.Size = New System.Drawing.Size(448, 20)
        Me.cmbqtljje_xsd_45.TabIndex = 42
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(94, 782)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 12)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "累计金额的取值:"
        '
        'nudqtls_ssje_ss
        '
        Me.nudqtls_ssje_ss.DecimalPlaces = 2
        Me.nudqtls_ssje_ss.Location = New System.Drawing.Point(298, 378)
        Me.nudqtls_ssje_ss.Margin = New System.Windows.Forms.Padding(2)
        Me.nudqtls_ssje_ss.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudqtls_ssje_ss.Name = "nudqtls_ssje_ss"
        Me.nudqtls_ssje_ss.Size = New System.Drawing.Size(70, 21)
        Me.nudqtls_ssje_ss.TabIndex = 19
        Me.nudqtls_ssje_ss.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudqtls_ssje_ss.Value = New Decimal(New Integer() {125, 0, 0, 131072})
        '
        'nudQtls_hykh_input_time
        '
        Me.nudQtls_hykh_input_time.Location = New System.Drawing.Point(460, 508)
        Me.nudQtls_hykh_input_time.Margin = New System.Windows.Forms.Padding(2)
        Me.nudQtls_hykh_input_time.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudQtls_hykh_input_time.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQtls_hykh_input_time.Name = "nudQtls_hykh_input_time"
        Me.nudQtls_hykh_input_time.Size = New System.Drawing.Size(57, 21)
        Me.nudQtls_hykh_input_time.TabIndex = 25
        Me.nudQtls_hykh_input_time.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudQtls_hykh_input_time.Value = New Decimal(New Integer() {800, 0, 0, 0})
        '
        'nudqtls_mrlszk
        '
        Me.nudqtls_mrlszk.DecimalPlaces = 4
        Me.nudqtls_mrlszk.Location = New System.Drawing.Point(198, 719)
        Me.nudqtls_mrlszk.Margin = New System.Windows.Forms.Padding(2)
        Me.nudqtls_mrlszk.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudqtls_mrlszk.Name = "nudqtls_mrlszk"
        Me.nudqtls_mrlszk.Size = New System.Drawing.Size(64, 21)
        Me.nudqtls_mrlszk.TabIndex = 40
        Me.nudqtls_mrlszk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudqtls_mrlszk.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkdisp_hy_knye
        '
        Me.chkdisp_hy_knye.AutoSize = True
        Me.chkdisp_hy_knye.Location = New System.Drawing.Point(414, 588)
        Me.chkdisp_hy_knye.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_knye.Name = "chkdisp_hy_knye"
        Me.chkdisp_hy_knye.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_knye.TabIndex = 29
        Me.chkdisp_hy_knye.Text = "卡内余额"
        Me.chkdisp_hy_knye.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_xfljje
        '
        Me.chkdisp_hy_xfljje.AutoSize = True
        Me.chkdisp_hy_xfljje.Location = New System.Drawing.Point(196, 608)
        Me.chkdisp_hy_xfljje.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_xfljje.Name = "chkdisp_hy_xfljje"
        Me.chkdisp_hy_xfljje.Size = New System.Drawing.Size(96, 16)
        Me.chkdisp_hy_xfljje.TabIndex = 32
        Me.chkdisp_hy_xfljje.Text = "消费累计金额"
        Me.chkdisp_hy_xfljje.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_hylb
        '
        Me.chkdisp_hy_hylb.AutoSize = True
        Me.chkdisp_hy_hylb.Location = New System.Drawing.Point(298, 608)
        Me.chkdisp_hy_hylb.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_hylb.Name = "chkdisp_hy_hylb"
        Me.chkdisp_hy_hylb.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_hylb.TabIndex = 33
        Me.chkdisp_hy_hylb.Text = "会员类别"
        Me.chkdisp_hy_hylb.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_csrq
        '
        Me.chkdisp_hy_csrq.AutoSize = True
        Me.chkdisp_hy_csrq.Location = New System.Drawing.Point(254, 588)
        Me.chkdisp_hy_csrq.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_csrq.Name = "chkdisp_hy_csrq"
        Me.chkdisp_hy_csrq.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_csrq.TabIndex = 27
        Me.chkdisp_hy_csrq.Text = "出生日期"
        Me.chkdisp_hy_csrq.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_lxdh
        '
        Me.chkdisp_hy_lxdh.AutoSize = True
        Me.chkdisp_hy_lxdh.Location = New System.Drawing.Point(574, 588)
        Me.chkdisp_hy_lxdh.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_lxdh.Name = "chkdisp_hy_lxdh"
        Me.chkdisp_hy_lxdh.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_lxdh.TabIndex = 31
        Me.chkdisp_hy_lxdh.Text = "联系电话"
        Me.chkdisp_hy_lxdh.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_sj
        '
        Me.chkdisp_hy_sj.AutoSize = True
        Me.chkdisp_hy_sj.Location = New System.Drawing.Point(494, 588)
        Me.chkdisp_hy_sj.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_sj.Name = "chkdisp_hy_sj"
        Me.chkdisp_hy_sj.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_sj.TabIndex = 30
        Me.chkdisp_hy_sj.Text = "手机号码"
        Me.chkdisp_hy_sj.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_dz
        '
        Me.chkdisp_hy_dz.AutoSize = True
        Me.chkdisp_hy_dz.Location = New System.Drawing.Point(504, 608)
        Me.chkdisp_hy_dz.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_dz.Name = "chkdisp_hy_dz"
        Me.chkdisp_hy_dz.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_dz.TabIndex = 35
        Me.chkdisp_hy_dz.Text = "联系地址"
        Me.chkdisp_hy_dz.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_kyjf
        '
        Me.chkdisp_hy_kyjf.AutoSize = True
        Me.chkdisp_hy_kyjf.Location = New System.Drawing.Point(334, 588)
        Me.chkdisp_hy_kyjf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_kyjf.Name = "chkdisp_hy_kyjf"
        Me.chkdisp_hy_kyjf.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_kyjf.TabIndex = 28
        Me.chkdisp_hy_kyjf.Text = "可用积分"
        Me.chkdisp_hy_kyjf.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_xm
        '
        Me.chkdisp_hy_xm.AutoSize = True
        Me.chkdisp_hy_xm.Location = New System.Drawing.Point(196, 588)
        Me.chkdisp_hy_xm.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_xm.Name = "chkdisp_hy_xm"
        Me.chkdisp_hy_xm.Size = New System.Drawing.Size(48, 16)
        Me.chkdisp_hy_xm.TabIndex = 26
        Me.chkdisp_hy_xm.Text = "姓名"
        Me.chkdisp_hy_xm.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_xsyh
        '
        Me.chkdisp_hy_xsyh.AutoSize = True
        Me.chkdisp_hy_xsyh.Location = New System.Drawing.Point(379, 608)
        Me.chkdisp_hy_xsyh.Name = "chkdisp_hy_xsyh"
        Me.chkdisp_hy_xsyh.Size = New System.Drawing.Size(120, 16)
        Me.chkdisp_hy_xsyh.TabIndex = 34
        Me.chkdisp_hy_xsyh.Text = "是否享受会员优惠"
        Me.chkdisp_hy_xsyh.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(46, 592)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 12)
        Me.Label11.TabIndex = 209
        Me.Label11.Text = "零售窗口显示的会员信息:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 669)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(173, 12)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "当编号/条码框空白时敲回车键:"
        '
        'optBhtm_Enter_Proc_nochang
        '
        Me.optBhtm_Enter_Proc_nochang.AutoSize = True
        Me.optBhtm_Enter_Proc_nochang.Location = New System.Drawing.Point(4, 4)
        Me.optBhtm_Enter_Proc_nochang.Margin = New System.Windows.Forms.Padding(2)
        Me.optBhtm_Enter_Proc_nochang.Name = "optBhtm_Enter_Proc_nochang"
        Me.optBhtm_Enter_Proc_nochang.Size = New System.Drawing.Size(71, 16)
        Me.optBhtm_Enter_Proc_nochang.TabIndex = 0
        Me.optBhtm_Enter_Proc_nochang.TabStop = True
        Me.optBhtm_Enter_Proc_nochang.Text = "保持不变"
        Me.optBhtm_Enter_Proc_nochang.UseVisualStyleBackColor = True
        '
        'optBhtm_Enter_Proc_jsbtn
        '
        Me.optBhtm_Enter_Proc_jsbtn.AutoSize = True
        Me.optBhtm_Enter_Proc_jsbtn.Location = New System.Drawing.Point(94, 4)
        Me.optBhtm_Enter_Proc_jsbtn.Margin = New System.Windows.Forms.Padding(2)
        Me.optBhtm_Enter_Proc_jsbtn.Name = "optBhtm_Enter_Proc_jsbtn"
        Me.optBhtm_Enter_Proc_jsbtn.Size = New System.Drawing.Size(179, 16)
        Me.optBhtm_Enter_Proc_jsbtn.TabIndex = 1
        Me.optBhtm_Enter_Proc_jsbtn.TabStop = True
        Me.optBhtm_Enter_Proc_jsbtn.Text = "自动跳转到【交易结算】按钮"
        Me.optBhtm_Enter_Proc_jsbtn.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(46, 695)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 12)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "零售窗口显示的标题文字:"
        '
        'TxtWindow_Text
        '
        Me.TxtWindow_Text.Location = New System.Drawing.Point(198, 691)
        Me.TxtWindow_Text.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtWindow_Text.Name = "TxtWindow_Text"
        Me.TxtWindow_Text.Size = New System.Drawing.Size(448, 21)
        Me.TxtWindow_Text.TabIndex = 39
        Me.TxtWindow_Text.Text = "零售"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optBhtm_Enter_Proc_jsfrm)
        Me.Panel1.Controls.Add(Me.optBhtm_Enter_Proc_jsbtn)
        Me.Panel1.Controls.Add(Me.optBhtm_Enter_Proc_nochang)
        Me.Panel1.Location = New System.Drawing.Point(196, 661)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(392, 24)
        Me.Panel1.TabIndex = 38
        '
        'optBhtm_Enter_Proc_jsfrm
        '
        Me.optBhtm_Enter_Proc_jsfrm.AutoSize = True
        Me.optBhtm_Enter_Proc_jsfrm.Location = New System.Drawing.Point(288, 4)
        Me.optBhtm_Enter_Proc_jsfrm.Margin = New System.Windows.Forms.Padding(2)
        Me.optBhtm_Enter_Proc_jsfrm.Name = "optBhtm_Enter_Proc_jsfrm"
        Me.optBhtm_Enter_Proc_jsfrm.Size = New System.Drawing.Size(71, 16)
        Me.optBhtm_Enter_Proc_jsfrm.TabIndex = 2
        Me.optBhtm_Enter_Proc_jsfrm.TabStop = True
        Me.optBhtm_Enter_Proc_jsfrm.Text = "进行结算"
        Me.optBhtm_Enter_Proc_jsfrm.UseVisualStyleBackColor = True
        '
        'ChkSampSP_HB
        '
        Me.ChkSampSP_HB.AutoSize = True
        Me.ChkSampSP_HB.Location = New System.Drawing.Point(15, 146)
        Me.ChkSampSP_HB.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkSampSP_HB.Name = "ChkSampSP_HB"
        Me.ChkSampSP_HB.Size = New System.Drawing.Size(222, 16)
        Me.ChkSampSP_HB.TabIndex = 7
        Me.ChkSampSP_HB.Text = "录入商品:相同的商品合并显示在一行"
        Me.ChkSampSP_HB.UseVisualStyleBackColor = True
        '
        'CHK_FDJG_Use
        '
        Me.CHK_FDJG_Use.AutoSize = True
        Me.CHK_FDJG_Use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CHK_FDJG_Use.Location = New System.Drawing.Point(15, 11)
        Me.CHK_FDJG_Use.Margin = New System.Windows.Forms.Padding(2)
        Me.CHK_FDJG_Use.Name = "CHK_FDJG_Use"
        Me.CHK_FDJG_Use.Size = New System.Drawing.Size(102, 16)
        Me.CHK_FDJG_Use.TabIndex = 0
        Me.CHK_FDJG_Use.Text = "启用分店价格"
        Me.CHK_FDJG_Use.UseVisualStyleBackColor = True
        '
        'Btnhelp_FDJG_Use
        '
        Me.Btnhelp_FDJG_Use.Image = My.Resources.问号
        Me.Btnhelp_FDJG_Use.Location = New System.Drawing.Point(120, 9)
        Me.Btnhelp_FDJG_Use.Name = "Btnhelp_FDJG_Use"
        Me.Btnhelp_FDJG_Use.Size = New System.Drawing.Size(20, 18)
        Me.Btnhelp_FDJG_Use.TabIndex = 719
        Me.Btnhelp_FDJG_Use.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhelp_FDJG_Use.UseVisualStyleBackColor = True
        '
        'Btnhelp_HY_QK
        '
        Me.Btnhelp_HY_QK.Image = My.Resources.问号
        Me.Btnhelp_HY_QK.Location = New System.Drawing.Point(139, 439)
        Me.Btnhelp_HY_QK.Name = "Btnhelp_HY_QK"
        Me.Btnhelp_HY_QK.Size = New System.Drawing.Size(20, 19)
        Me.Btnhelp_HY_QK.TabIndex = 721
        Me.Btnhelp_HY_QK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhelp_HY_QK.UseVisualStyleBackColor = True
        '
        'Chk_HY_QK
        '
        Me.Chk_HY_QK.AutoSize = True
        Me.Chk_HY_QK.Location = New System.Drawing.Point(15, 442)
        Me.Chk_HY_QK.Margin = New System.Windows.Forms.Padding(2)
        Me.Chk_HY_QK.Name = "Chk_HY_QK"
        Me.Chk_HY_QK.Size = New System.Drawing.Size(120, 16)
        Me.Chk_HY_QK.TabIndex = 22
        Me.Chk_HY_QK.Text = "允许会员欠款消费"
        Me.Chk_HY_QK.UseVisualStyleBackColor = True
        '
        'ChkDisp_DJBZ
        '
        Me.ChkDisp_DJBZ.AutoSize = True
        Me.ChkDisp_DJBZ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChkDisp_DJBZ.Location = New System.Drawing.Point(15, 100)
        Me.ChkDisp_DJBZ.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkDisp_DJBZ.Name = "ChkDisp_DJBZ"
        Me.ChkDisp_DJBZ.Size = New System.Drawing.Size(192, 16)
        Me.ChkDisp_DJBZ.TabIndex = 4
        Me.ChkDisp_DJBZ.Text = "显示【备注】框，可以录入文字"
        Me.ChkDisp_DJBZ.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(2, 73)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.Size = New System.Drawing.Size(953, 875)
        Me.dgv.TabIndex = 0
        '
        'ChkDisp_GGXX
        '
        Me.ChkDisp_GGXX.AutoSize = True
        Me.ChkDisp_GGXX.Location = New System.Drawing.Point(15, 414)
        Me.ChkDisp_GGXX.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkDisp_GGXX.Name = "ChkDisp_GGXX"
        Me.ChkDisp_GGXX.Size = New System.Drawing.Size(96, 16)
        Me.ChkDisp_GGXX.TabIndex = 20
        Me.ChkDisp_GGXX.Text = "显示公告信息"
        Me.ChkDisp_GGXX.UseVisualStyleBackColor = True
        '
        'TxtGGXX
        '
        Me.TxtGGXX.Location = New System.Drawing.Point(120, 409)
        Me.TxtGGXX.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtGGXX.Name = "TxtGGXX"
        Me.TxtGGXX.Size = New System.Drawing.Size(526, 21)
        Me.TxtGGXX.TabIndex = 21
        Me.TxtGGXX.Text = "零售"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 40)
        Me.TabControl1.Location = New System.Drawing.Point(0, 94)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(965, 998)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_ljjf)
        Me.TabPage1.Controls.Add(Me.chkLOA_Int_Qtls_js_wx_zfb_feng)
        Me.TabPage1.Controls.Add(Me.chkLOA_Int_Qtls_Sysrec_ALL)
        Me.TabPage1.Controls.Add(Me.cmbQtls_inputHYKH_noexist_open_hyxx)
        Me.TabPage1.Controls.Add(Me.chkLOC_int_qtls_hykh_keep)
        Me.TabPage1.Controls.Add(Me.chkLOA_Int_qtls_xsj_low_cbj_prompt)
        Me.TabPage1.Controls.Add(Me.chkQTLS_abort_dj_save_input_remark)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.chkqtls_nodisp_zerokc_cjsp)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.cmbQTLS_Allow_JYTC_Computer)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_bz)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_dz)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_hykh)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_xmpy)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_sj)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_dh)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_xm)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find_zjh)
        Me.TabPage1.Controls.Add(Me.chkQtls_inputHYKH_noexist_creat)
        Me.TabPage1.Controls.Add(Me.chkQtLS_Color_Black)
        Me.TabPage1.Controls.Add(Me.chkqtls_disp_kcsl)
        Me.TabPage1.Controls.Add(Me.nudQtls_hykh_input_time)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.ChkQTLS_RePrn_OnlyCurStoreName)
        Me.TabPage1.Controls.Add(Me.nudqtls_zlTOhyk_Max_Je)
        Me.TabPage1.Controls.Add(Me.ChkQTLS_Prn_SampSp_HB)
        Me.TabPage1.Controls.Add(Me.cmbqtls_zl_input)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.chkqtls_TH_LSD)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtGGXX)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_xsyh)
        Me.TabPage1.Controls.Add(Me.ChkDisp_GGXX)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_xm)
        Me.TabPage1.Controls.Add(Me.TxtWindow_Text)
        Me.TabPage1.Controls.Add(Me.ChkDisp_DJBZ)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_kyjf)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Btnhelp_HY_QK)
        Me.TabPage1.Controls.Add(Me.nudqtls_mrlszk)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_dz)
        Me.TabPage1.Controls.Add(Me.Chk_HY_QK)
        Me.TabPage1.Controls.Add(Me.cmbqtljje_xsd_45)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_sj)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Btnhelp_FDJG_Use)
        Me.TabPage1.Controls.Add(Me.cmbqtljje_xsd_dp)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_lxdh)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.CHK_FDJG_Use)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_csrq)
        Me.TabPage1.Controls.Add(Me.ChkSampSP_HB)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_hylb)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_xfljje)
        Me.TabPage1.Controls.Add(Me.chkdisp_hy_knye)
        Me.TabPage1.Controls.Add(Me.chkqtls_chck)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.chkqtls_nodisp_zerokc)
        Me.TabPage1.Controls.Add(Me.chkqtls_jygq_exit_prompt)
        Me.TabPage1.Controls.Add(Me.nudqtls_ssje_ss)
        Me.TabPage1.Controls.Add(Me.chkqtls_kx_pass)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_find)
        Me.TabPage1.Controls.Add(Me.chkqtls_thtoxs)
        Me.TabPage1.Controls.Add(Me.chkqtls_skip_num)
        Me.TabPage1.Controls.Add(Me.chkqtls_useywy)
        Me.TabPage1.Controls.Add(Me.chkqtls_ssje)
        Me.TabPage1.Controls.Add(Me.chkqtls_spje_jd)
        Me.TabPage1.Controls.Add(Me.chkqtls_hy_backinput)
        Me.TabPage1.Controls.Add(Me.chkqtls_hykh_input_mode)
        Me.TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(957, 950)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "参数设置"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkdisp_hy_ljjf
        '
        Me.chkdisp_hy_ljjf.AutoSize = True
        Me.chkdisp_hy_ljjf.Location = New System.Drawing.Point(580, 608)
        Me.chkdisp_hy_ljjf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_hy_ljjf.Name = "chkdisp_hy_ljjf"
        Me.chkdisp_hy_ljjf.Size = New System.Drawing.Size(72, 16)
        Me.chkdisp_hy_ljjf.TabIndex = 761
        Me.chkdisp_hy_ljjf.Text = "累计积分"
        Me.chkdisp_hy_ljjf.UseVisualStyleBackColor = True
        '
        'chkLOA_Int_Qtls_js_wx_zfb_feng
        '
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.AutoSize = True
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.Location = New System.Drawing.Point(48, 836)
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.Margin = New System.Windows.Forms.Padding(2)
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.Name = "chkLOA_Int_Qtls_js_wx_zfb_feng"
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.Size = New System.Drawing.Size(600, 16)
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.TabIndex = 758
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.Text = "使用【微信】、【支付宝】结算，结算金额的精度到分。  其它结算方式的结算按【累计金额的精度】取值。"
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.UseVisualStyleBackColor = True
        '
        'chkLOA_Int_Qtls_Sysrec_ALL
        '
        Me.chkLOA_Int_Qtls_Sysrec_ALL.AutoSize = True
        Me.chkLOA_Int_Qtls_Sysrec_ALL.Location = New System.Drawing.Point(494, 11)
        Me.chkLOA_Int_Qtls_Sysrec_ALL.Margin = New System.Windows.Forms.Padding(2)
        Me.chkLOA_Int_Qtls_Sysrec_ALL.Name = "chkLOA_Int_Qtls_Sysrec_ALL"
        Me.chkLOA_Int_Qtls_Sysrec_ALL.Size = New System.Drawing.Size(240, 16)
        Me.chkLOA_Int_Qtls_Sysrec_ALL.TabIndex = 757
        Me.chkLOA_Int_Qtls_Sysrec_ALL.Text = "前台零售：操作痕迹记录写入到系统日志"
        Me.chkLOA_Int_Qtls_Sysrec_ALL.UseVisualStyleBackColor = True
        '
        'cmbQtls_inputHYKH_noexist_open_hyxx
        '
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.FormattingEnabled = True
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Location = New System.Drawing.Point(523, 532)
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Name = "cmbQtls_inputHYKH_noexist_open_hyxx"
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Size = New System.Drawing.Size(123, 20)
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.TabIndex = 753
        '
        'chkLOC_int_qtls_hykh_keep
        '
        Me.chkLOC_int_qtls_hykh_keep.AutoSize = True
        Me.chkLOC_int_qtls_hykh_keep.Location = New System.Drawing.Point(15, 306)
        Me.chkLOC_int_qtls_hykh_keep.Margin = New System.Windows.Forms.Padding(2)
        Me.chkLOC_int_qtls_hykh_keep.Name = "chkLOC_int_qtls_hykh_keep"
        Me.chkLOC_int_qtls_hykh_keep.Size = New System.Drawing.Size(438, 16)
        Me.chkLOC_int_qtls_hykh_keep.TabIndex = 752
        Me.chkLOC_int_qtls_hykh_keep.Text = "前台零售_交易完成后，本次消费的会员保持不清空，自动延续给下一笔交易。"
        Me.chkLOC_int_qtls_hykh_keep.UseVisualStyleBackColor = True
        '
        'chkLOA_Int_qtls_xsj_low_cbj_prompt
        '
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.AutoSize = True
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.Location = New System.Drawing.Point(15, 283)
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.Margin = New System.Windows.Forms.Padding(2)
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.Name = "chkLOA_Int_qtls_xsj_low_cbj_prompt"
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.Size = New System.Drawing.Size(498, 16)
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.TabIndex = 751
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.Text = "前台零售_商品的销售金额低于成本，则进行弹窗提醒【参加了零售活动的不做检查提醒】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.UseVisualStyleBackColor = True
        '
        'chkQTLS_abort_dj_save_input_remark
        '
        Me.chkQTLS_abort_dj_save_input_remark.AutoSize = True
        Me.chkQTLS_abort_dj_save_input_remark.Location = New System.Drawing.Point(15, 259)
        Me.chkQTLS_abort_dj_save_input_remark.Margin = New System.Windows.Forms.Padding(2)
        Me.chkQTLS_abort_dj_save_input_remark.Name = "chkQTLS_abort_dj_save_input_remark"
        Me.chkQTLS_abort_dj_save_input_remark.Size = New System.Drawing.Size(330, 16)
        Me.chkQTLS_abort_dj_save_input_remark.TabIndex = 750
        Me.chkQTLS_abort_dj_save_input_remark.Text = "前台零售_保存时_有异常结算商品的_要求输入异常的原因"
        Me.chkQTLS_abort_dj_save_input_remark.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(211, 836)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(11, 12)
        Me.Label38.TabIndex = 749
        Me.Label38.Text = "."
        '
        'chkqtls_nodisp_zerokc_cjsp
        '
        Me.chkqtls_nodisp_zerokc_cjsp.AutoSize = True
        Me.chkqtls_nodisp_zerokc_cjsp.Location = New System.Drawing.Point(167, 215)
        Me.chkqtls_nodisp_zerokc_cjsp.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_nodisp_zerokc_cjsp.Name = "chkqtls_nodisp_zerokc_cjsp"
        Me.chkqtls_nodisp_zerokc_cjsp.Size = New System.Drawing.Size(168, 16)
        Me.chkqtls_nodisp_zerokc_cjsp.TabIndex = 748
        Me.chkqtls_nodisp_zerokc_cjsp.Text = "有拆借的商品零库存也显示"
        Me.chkqtls_nodisp_zerokc_cjsp.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(13, 565)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(269, 12)
        Me.Label37.TabIndex = 747
        Me.Label37.Text = "前台交易挂起的单据，可以再次取出操作的机器："
        '
        'cmbQTLS_Allow_JYTC_Computer
        '
        Me.cmbQTLS_Allow_JYTC_Computer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTLS_Allow_JYTC_Computer.FormattingEnabled = True
        Me.cmbQTLS_Allow_JYTC_Computer.Location = New System.Drawing.Point(290, 557)
        Me.cmbQTLS_Allow_JYTC_Computer.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbQTLS_Allow_JYTC_Computer.Name = "cmbQTLS_Allow_JYTC_Computer"
        Me.cmbQTLS_Allow_JYTC_Computer.Size = New System.Drawing.Size(356, 20)
        Me.cmbQTLS_Allow_JYTC_Computer.TabIndex = 746
        '
        'chkqtls_hykh_find_bz
        '
        Me.chkqtls_hykh_find_bz.AutoSize = True
        Me.chkqtls_hykh_find_bz.Location = New System.Drawing.Point(421, 468)
        Me.chkqtls_hykh_find_bz.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_bz.Name = "chkqtls_hykh_find_bz"
        Me.chkqtls_hykh_find_bz.Size = New System.Drawing.Size(48, 16)
        Me.chkqtls_hykh_find_bz.TabIndex = 744
        Me.chkqtls_hykh_find_bz.Text = "备注"
        Me.chkqtls_hykh_find_bz.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find_dz
        '
        Me.chkqtls_hykh_find_dz.AutoSize = True
        Me.chkqtls_hykh_find_dz.Location = New System.Drawing.Point(487, 468)
        Me.chkqtls_hykh_find_dz.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_dz.Name = "chkqtls_hykh_find_dz"
        Me.chkqtls_hykh_find_dz.Size = New System.Drawing.Size(48, 16)
        Me.chkqtls_hykh_find_dz.TabIndex = 743
        Me.chkqtls_hykh_find_dz.Text = "地址"
        Me.chkqtls_hykh_find_dz.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find_hykh
        '
        Me.chkqtls_hykh_find_hykh.AutoSize = True
        Me.chkqtls_hykh_find_hykh.Checked = True
        Me.chkqtls_hykh_find_hykh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkqtls_hykh_find_hykh.Enabled = False
        Me.chkqtls_hykh_find_hykh.Location = New System.Drawing.Point(251, 468)
        Me.chkqtls_hykh_find_hykh.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_hykh.Name = "chkqtls_hykh_find_hykh"
        Me.chkqtls_hykh_find_hykh.Size = New System.Drawing.Size(48, 16)
        Me.chkqtls_hykh_find_hykh.TabIndex = 737
        Me.chkqtls_hykh_find_hykh.Text = "卡号"
        Me.chkqtls_hykh_find_hykh.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find_xmpy
        '
        Me.chkqtls_hykh_find_xmpy.AutoSize = True
        Me.chkqtls_hykh_find_xmpy.Location = New System.Drawing.Point(487, 488)
        Me.chkqtls_hykh_find_xmpy.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_xmpy.Name = "chkqtls_hykh_find_xmpy"
        Me.chkqtls_hykh_find_xmpy.Size = New System.Drawing.Size(108, 16)
        Me.chkqtls_hykh_find_xmpy.TabIndex = 739
        Me.chkqtls_hykh_find_xmpy.Text = "姓名拼音首字母"
        Me.chkqtls_hykh_find_xmpy.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find_sj
        '
        Me.chkqtls_hykh_find_sj.AutoSize = True
        Me.chkqtls_hykh_find_sj.Location = New System.Drawing.Point(251, 488)
        Me.chkqtls_hykh_find_sj.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_sj.Name = "chkqtls_hykh_find_sj"
        Me.chkqtls_hykh_find_sj.Size = New System.Drawing.Size(72, 16)
        Me.chkqtls_hykh_find_sj.TabIndex = 741
        Me.chkqtls_hykh_find_sj.Text = "手机号码"
        Me.chkqtls_hykh_find_sj.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find_dh
        '
        Me.chkqtls_hykh_find_dh.AutoSize = True
        Me.chkqtls_hykh_find_dh.Location = New System.Drawing.Point(327, 488)
        Me.chkqtls_hykh_find_dh.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_dh.Name = "chkqtls_hykh_find_dh"
        Me.chkqtls_hykh_find_dh.Size = New System.Drawing.Size(72, 16)
        Me.chkqtls_hykh_find_dh.TabIndex = 742
        Me.chkqtls_hykh_find_dh.Text = "联系电话"
        Me.chkqtls_hykh_find_dh.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find_xm
        '
        Me.chkqtls_hykh_find_xm.AutoSize = True
        Me.chkqtls_hykh_find_xm.Location = New System.Drawing.Point(421, 488)
        Me.chkqtls_hykh_find_xm.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_xm.Name = "chkqtls_hykh_find_xm"
        Me.chkqtls_hykh_find_xm.Size = New System.Drawing.Size(48, 16)
        Me.chkqtls_hykh_find_xm.TabIndex = 738
        Me.chkqtls_hykh_find_xm.Text = "姓名"
        Me.chkqtls_hykh_find_xm.UseVisualStyleBackColor = True
        '
        'chkqtls_hykh_find_zjh
        '
        Me.chkqtls_hykh_find_zjh.AutoSize = True
        Me.chkqtls_hykh_find_zjh.Location = New System.Drawing.Point(327, 468)
        Me.chkqtls_hykh_find_zjh.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_hykh_find_zjh.Name = "chkqtls_hykh_find_zjh"
        Me.chkqtls_hykh_find_zjh.Size = New System.Drawing.Size(60, 16)
        Me.chkqtls_hykh_find_zjh.TabIndex = 740
        Me.chkqtls_hykh_find_zjh.Text = "证件号"
        Me.chkqtls_hykh_find_zjh.UseVisualStyleBackColor = True
        '
        'chkQtls_inputHYKH_noexist_creat
        '
        Me.chkQtls_inputHYKH_noexist_creat.AutoSize = True
        Me.chkQtls_inputHYKH_noexist_creat.Location = New System.Drawing.Point(15, 536)
        Me.chkQtls_inputHYKH_noexist_creat.Margin = New System.Windows.Forms.Padding(2)
        Me.chkQtls_inputHYKH_noexist_creat.Name = "chkQtls_inputHYKH_noexist_creat"
        Me.chkQtls_inputHYKH_noexist_creat.Size = New System.Drawing.Size(504, 16)
        Me.chkQtls_inputHYKH_noexist_creat.TabIndex = 736
        Me.chkQtls_inputHYKH_noexist_creat.Text = "前台零售--录入会员卡号,如果卡号不存在,提示创建会员,可实现快速新增会员,录入方式："
        Me.chkQtls_inputHYKH_noexist_creat.UseVisualStyleBackColor = True
        '
        'chkQtLS_Color_Black
        '
        Me.chkQtLS_Color_Black.AutoSize = True
        Me.chkQtLS_Color_Black.Location = New System.Drawing.Point(15, 33)
        Me.chkQtLS_Color_Black.Margin = New System.Windows.Forms.Padding(2)
        Me.chkQtLS_Color_Black.Name = "chkQtLS_Color_Black"
        Me.chkQtLS_Color_Black.Size = New System.Drawing.Size(156, 16)
        Me.chkQtLS_Color_Black.TabIndex = 1
        Me.chkQtLS_Color_Black.Text = "零售窗口以黑色背景显示"
        Me.chkQtLS_Color_Black.UseVisualStyleBackColor = True
        '
        'chkqtls_disp_kcsl
        '
        Me.chkqtls_disp_kcsl.AutoSize = True
        Me.chkqtls_disp_kcsl.Location = New System.Drawing.Point(15, 123)
        Me.chkqtls_disp_kcsl.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_disp_kcsl.Name = "chkqtls_disp_kcsl"
        Me.chkqtls_disp_kcsl.Size = New System.Drawing.Size(96, 16)
        Me.chkqtls_disp_kcsl.TabIndex = 6
        Me.chkqtls_disp_kcsl.Text = "显示库存数量"
        Me.chkqtls_disp_kcsl.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 641)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(179, 12)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "找零存到会员卡，允许最大金额:"
        '
        'ChkQTLS_RePrn_OnlyCurStoreName
        '
        Me.ChkQTLS_RePrn_OnlyCurStoreName.AutoSize = True
        Me.ChkQTLS_RePrn_OnlyCurStoreName.Location = New System.Drawing.Point(494, 51)
        Me.ChkQTLS_RePrn_OnlyCurStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkQTLS_RePrn_OnlyCurStoreName.Name = "ChkQTLS_RePrn_OnlyCurStoreName"
        Me.ChkQTLS_RePrn_OnlyCurStoreName.Size = New System.Drawing.Size(258, 16)
        Me.ChkQTLS_RePrn_OnlyCurStoreName.TabIndex = 15
        Me.ChkQTLS_RePrn_OnlyCurStoreName.Text = "重复打印小票:只可以打印当前门店的零售单"
        Me.ChkQTLS_RePrn_OnlyCurStoreName.UseVisualStyleBackColor = True
        '
        'nudqtls_zlTOhyk_Max_Je
        '
        Me.nudqtls_zlTOhyk_Max_Je.DecimalPlaces = 2
        Me.nudqtls_zlTOhyk_Max_Je.Location = New System.Drawing.Point(196, 633)
        Me.nudqtls_zlTOhyk_Max_Je.Margin = New System.Windows.Forms.Padding(2)
        Me.nudqtls_zlTOhyk_Max_Je.Name = "nudqtls_zlTOhyk_Max_Je"
        Me.nudqtls_zlTOhyk_Max_Je.Size = New System.Drawing.Size(70, 21)
        Me.nudqtls_zlTOhyk_Max_Je.TabIndex = 36
        Me.nudqtls_zlTOhyk_Max_Je.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudqtls_zlTOhyk_Max_Je.Value = New Decimal(New Integer() {125, 0, 0, 131072})
        '
        'ChkQTLS_Prn_SampSp_HB
        '
        Me.ChkQTLS_Prn_SampSp_HB.AutoSize = True
        Me.ChkQTLS_Prn_SampSp_HB.Location = New System.Drawing.Point(494, 31)
        Me.ChkQTLS_Prn_SampSp_HB.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkQTLS_Prn_SampSp_HB.Name = "ChkQTLS_Prn_SampSp_HB"
        Me.ChkQTLS_Prn_SampSp_HB.Size = New System.Drawing.Size(222, 16)
        Me.ChkQTLS_Prn_SampSp_HB.TabIndex = 14
        Me.ChkQTLS_Prn_SampSp_HB.Text = "打印小票:相同的商品合并在一行打印"
        Me.ChkQTLS_Prn_SampSp_HB.UseVisualStyleBackColor = True
        '
        'cmbqtls_zl_input
        '
        Me.cmbqtls_zl_input.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbqtls_zl_input.FormattingEnabled = True
        Me.cmbqtls_zl_input.Location = New System.Drawing.Point(198, 805)
        Me.cmbqtls_zl_input.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbqtls_zl_input.Name = "cmbqtls_zl_input"
        Me.cmbqtls_zl_input.Size = New System.Drawing.Size(448, 20)
        Me.cmbqtls_zl_input.TabIndex = 43
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(46, 811)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(143, 12)
        Me.Label17.TabIndex = 722
        Me.Label17.Text = "在开始录入下一笔交易前:"
        '
        'chkqtls_TH_LSD
        '
        Me.chkqtls_TH_LSD.AutoSize = True
        Me.chkqtls_TH_LSD.Location = New System.Drawing.Point(15, 235)
        Me.chkqtls_TH_LSD.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtls_TH_LSD.Name = "chkqtls_TH_LSD"
        Me.chkqtls_TH_LSD.Size = New System.Drawing.Size(384, 16)
        Me.chkqtls_TH_LSD.TabIndex = 16
        Me.chkqtls_TH_LSD.Text = "必须录入原零售单号才可以退货，只可以使用【按单退货】才能退货"
        Me.chkqtls_TH_LSD.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgv)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Size = New System.Drawing.Size(957, 950)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "按钮与快捷键设置"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.NUDFun_Btn_Heigh)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.NUDFun_Btn_Width)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(2, 2)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(953, 71)
        Me.Panel2.TabIndex = 0
        '
        'NUDFun_Btn_Heigh
        '
        Me.NUDFun_Btn_Heigh.Location = New System.Drawing.Point(158, 39)
        Me.NUDFun_Btn_Heigh.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_Heigh.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUDFun_Btn_Heigh.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDFun_Btn_Heigh.Name = "NUDFun_Btn_Heigh"
        Me.NUDFun_Btn_Heigh.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_Heigh.TabIndex = 3
        Me.NUDFun_Btn_Heigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_Heigh.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(112, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 191
        Me.Label7.Text = "高度:"
        '
        'NUDFun_Btn_Width
        '
        Me.NUDFun_Btn_Width.Location = New System.Drawing.Point(158, 12)
        Me.NUDFun_Btn_Width.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_Width.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUDFun_Btn_Width.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDFun_Btn_Width.Name = "NUDFun_Btn_Width"
        Me.NUDFun_Btn_Width.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_Width.TabIndex = 2
        Me.NUDFun_Btn_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_Width.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(131, 12)
        Me.Label6.TabIndex = 189
        Me.Label6.Text = "功能按钮的大小  宽度:"
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(957, 950)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "结算方式与找零"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Controls.Add(Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all)
        Me.Panel4.Controls.Add(Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0)
        Me.Panel4.Controls.Add(Me.CHKQtls_th_hyk_no_zero_thd_knye)
        Me.Panel4.Controls.Add(Me.CmbJsfs_OpenCash_3)
        Me.Panel4.Controls.Add(Me.CmbJsfs_OpenCash_2)
        Me.Panel4.Controls.Add(Me.CmbJsfs_OpenCash_1)
        Me.Panel4.Controls.Add(Me.Label36)
        Me.Panel4.Controls.Add(Me.chkJsfs_OpenCash_Use)
        Me.Panel4.Controls.Add(Me.NudZL_HySale_ZLJE)
        Me.Panel4.Controls.Add(Me.CHKZL_HySale_Mode_ToHyk)
        Me.Panel4.Controls.Add(Me.CHKQtls_Empty_jywc)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_Hy_Enjoy_3)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_Hy_Enjoy_2)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_Hy_Enjoy_1)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_Hy_NoEnjoy_3)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_Hy_NoEnjoy_2)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_Hy_NoEnjoy_1)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_NoHy_3)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_NoHy_2)
        Me.Panel4.Controls.Add(Me.CmbJsfs_Mode_NoHy_1)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Location = New System.Drawing.Point(10, 16)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(816, 510)
        Me.Panel4.TabIndex = 23
        '
        'CHKQtls_th_hyk_no_zero_thd_knye
        '
        Me.CHKQtls_th_hyk_no_zero_thd_knye.AutoSize = True
        Me.CHKQtls_th_hyk_no_zero_thd_knye.Location = New System.Drawing.Point(36, 208)
        Me.CHKQtls_th_hyk_no_zero_thd_knye.Margin = New System.Windows.Forms.Padding(2)
        Me.CHKQtls_th_hyk_no_zero_thd_knye.Name = "CHKQtls_th_hyk_no_zero_thd_knye"
        Me.CHKQtls_th_hyk_no_zero_thd_knye.Size = New System.Drawing.Size(336, 16)
        Me.CHKQtls_th_hyk_no_zero_thd_knye.TabIndex = 57
        Me.CHKQtls_th_hyk_no_zero_thd_knye.Text = "零售退货【录入了会员卡号】：结算时默认退款到此会员卡"
        Me.CHKQtls_th_hyk_no_zero_thd_knye.UseVisualStyleBackColor = True
        '
        'CmbJsfs_OpenCash_3
        '
        Me.CmbJsfs_OpenCash_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_OpenCash_3.FormattingEnabled = True
        Me.CmbJsfs_OpenCash_3.Location = New System.Drawing.Point(306, 393)
        Me.CmbJsfs_OpenCash_3.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_OpenCash_3.Name = "CmbJsfs_OpenCash_3"
        Me.CmbJsfs_OpenCash_3.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_OpenCash_3.TabIndex = 15
        '
        'CmbJsfs_OpenCash_2
        '
        Me.CmbJsfs_OpenCash_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_OpenCash_2.FormattingEnabled = True
        Me.CmbJsfs_OpenCash_2.Location = New System.Drawing.Point(179, 393)
        Me.CmbJsfs_OpenCash_2.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_OpenCash_2.Name = "CmbJsfs_OpenCash_2"
        Me.CmbJsfs_OpenCash_2.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_OpenCash_2.TabIndex = 14
        '
        'CmbJsfs_OpenCash_1
        '
        Me.CmbJsfs_OpenCash_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_OpenCash_1.FormattingEnabled = True
        Me.CmbJsfs_OpenCash_1.Location = New System.Drawing.Point(52, 393)
        Me.CmbJsfs_OpenCash_1.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_OpenCash_1.Name = "CmbJsfs_OpenCash_1"
        Me.CmbJsfs_OpenCash_1.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_OpenCash_1.TabIndex = 13
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(40, 424)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(389, 12)
        Me.Label36.TabIndex = 56
        Me.Label36.Text = "说明:启用此设置可以针对某种结算(如:微信\支付宝\IC卡)时不开启钱箱"
        '
        'chkJsfs_OpenCash_Use
        '
        Me.chkJsfs_OpenCash_Use.AutoSize = True
        Me.chkJsfs_OpenCash_Use.Location = New System.Drawing.Point(18, 373)
        Me.chkJsfs_OpenCash_Use.Margin = New System.Windows.Forms.Padding(2)
        Me.chkJsfs_OpenCash_Use.Name = "chkJsfs_OpenCash_Use"
        Me.chkJsfs_OpenCash_Use.Size = New System.Drawing.Size(402, 16)
        Me.chkJsfs_OpenCash_Use.TabIndex = 12
        Me.chkJsfs_OpenCash_Use.Text = "当前台零售结算时使用了指定的这些结算方式中任何一种才开启钱箱 : "
        Me.chkJsfs_OpenCash_Use.UseVisualStyleBackColor = True
        '
        'NudZL_HySale_ZLJE
        '
        Me.NudZL_HySale_ZLJE.DecimalPlaces = 2
        Me.NudZL_HySale_ZLJE.Location = New System.Drawing.Point(268, 332)
        Me.NudZL_HySale_ZLJE.Margin = New System.Windows.Forms.Padding(2)
        Me.NudZL_HySale_ZLJE.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NudZL_HySale_ZLJE.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.NudZL_HySale_ZLJE.Name = "NudZL_HySale_ZLJE"
        Me.NudZL_HySale_ZLJE.Size = New System.Drawing.Size(56, 21)
        Me.NudZL_HySale_ZLJE.TabIndex = 11
        Me.NudZL_HySale_ZLJE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NudZL_HySale_ZLJE.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CHKZL_HySale_Mode_ToHyk
        '
        Me.CHKZL_HySale_Mode_ToHyk.AutoSize = True
        Me.CHKZL_HySale_Mode_ToHyk.Location = New System.Drawing.Point(18, 337)
        Me.CHKZL_HySale_Mode_ToHyk.Margin = New System.Windows.Forms.Padding(2)
        Me.CHKZL_HySale_Mode_ToHyk.Name = "CHKZL_HySale_Mode_ToHyk"
        Me.CHKZL_HySale_Mode_ToHyk.Size = New System.Drawing.Size(468, 16)
        Me.CHKZL_HySale_Mode_ToHyk.TabIndex = 10
        Me.CHKZL_HySale_Mode_ToHyk.Text = "找零方式:会员卡消费时，当找零金额小于               元，自动将找零存到卡里"
        Me.CHKZL_HySale_Mode_ToHyk.UseVisualStyleBackColor = True
        '
        'CHKQtls_Empty_jywc
        '
        Me.CHKQtls_Empty_jywc.AutoSize = True
        Me.CHKQtls_Empty_jywc.Location = New System.Drawing.Point(18, 299)
        Me.CHKQtls_Empty_jywc.Margin = New System.Windows.Forms.Padding(2)
        Me.CHKQtls_Empty_jywc.Name = "CHKQtls_Empty_jywc"
        Me.CHKQtls_Empty_jywc.Size = New System.Drawing.Size(456, 16)
        Me.CHKQtls_Empty_jywc.TabIndex = 9
        Me.CHKQtls_Empty_jywc.Text = "当只有一种结算方式，允许不填金额完成结算（默认收款金额=消费金额，找零=0)"
        Me.CHKQtls_Empty_jywc.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(34, 139)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(209, 12)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "会员消费，卡内余额大于等于消费金额"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(34, 88)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(203, 12)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "会员消费，但卡内余额少于消费金额:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 38)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "非会员消费:"
        '
        'CmbJsfs_Mode_Hy_Enjoy_3
        '
        Me.CmbJsfs_Mode_Hy_Enjoy_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_Hy_Enjoy_3.FormattingEnabled = True
        Me.CmbJsfs_Mode_Hy_Enjoy_3.Location = New System.Drawing.Point(310, 158)
        Me.CmbJsfs_Mode_Hy_Enjoy_3.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_Hy_Enjoy_3.Name = "CmbJsfs_Mode_Hy_Enjoy_3"
        Me.CmbJsfs_Mode_Hy_Enjoy_3.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_Hy_Enjoy_3.TabIndex = 8
        '
        'CmbJsfs_Mode_Hy_Enjoy_2
        '
        Me.CmbJsfs_Mode_Hy_Enjoy_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_Hy_Enjoy_2.FormattingEnabled = True
        Me.CmbJsfs_Mode_Hy_Enjoy_2.Location = New System.Drawing.Point(183, 158)
        Me.CmbJsfs_Mode_Hy_Enjoy_2.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_Hy_Enjoy_2.Name = "CmbJsfs_Mode_Hy_Enjoy_2"
        Me.CmbJsfs_Mode_Hy_Enjoy_2.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_Hy_Enjoy_2.TabIndex = 7
        '
        'CmbJsfs_Mode_Hy_Enjoy_1
        '
        Me.CmbJsfs_Mode_Hy_Enjoy_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_Hy_Enjoy_1.FormattingEnabled = True
        Me.CmbJsfs_Mode_Hy_Enjoy_1.Location = New System.Drawing.Point(56, 158)
        Me.CmbJsfs_Mode_Hy_Enjoy_1.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_Hy_Enjoy_1.Name = "CmbJsfs_Mode_Hy_Enjoy_1"
        Me.CmbJsfs_Mode_Hy_Enjoy_1.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_Hy_Enjoy_1.TabIndex = 6
        '
        'CmbJsfs_Mode_Hy_NoEnjoy_3
        '
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.FormattingEnabled = True
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.Location = New System.Drawing.Point(310, 106)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.Name = "CmbJsfs_Mode_Hy_NoEnjoy_3"
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.TabIndex = 5
        '
        'CmbJsfs_Mode_Hy_NoEnjoy_2
        '
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.FormattingEnabled = True
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.Location = New System.Drawing.Point(183, 106)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.Name = "CmbJsfs_Mode_Hy_NoEnjoy_2"
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.TabIndex = 4
        '
        'CmbJsfs_Mode_Hy_NoEnjoy_1
        '
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.FormattingEnabled = True
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.Location = New System.Drawing.Point(56, 106)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.Name = "CmbJsfs_Mode_Hy_NoEnjoy_1"
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.TabIndex = 3
        '
        'CmbJsfs_Mode_NoHy_3
        '
        Me.CmbJsfs_Mode_NoHy_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_NoHy_3.FormattingEnabled = True
        Me.CmbJsfs_Mode_NoHy_3.Location = New System.Drawing.Point(310, 56)
        Me.CmbJsfs_Mode_NoHy_3.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_NoHy_3.Name = "CmbJsfs_Mode_NoHy_3"
        Me.CmbJsfs_Mode_NoHy_3.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_NoHy_3.TabIndex = 2
        '
        'CmbJsfs_Mode_NoHy_2
        '
        Me.CmbJsfs_Mode_NoHy_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_NoHy_2.FormattingEnabled = True
        Me.CmbJsfs_Mode_NoHy_2.Location = New System.Drawing.Point(183, 56)
        Me.CmbJsfs_Mode_NoHy_2.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_NoHy_2.Name = "CmbJsfs_Mode_NoHy_2"
        Me.CmbJsfs_Mode_NoHy_2.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_NoHy_2.TabIndex = 1
        '
        'CmbJsfs_Mode_NoHy_1
        '
        Me.CmbJsfs_Mode_NoHy_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbJsfs_Mode_NoHy_1.FormattingEnabled = True
        Me.CmbJsfs_Mode_NoHy_1.Location = New System.Drawing.Point(56, 56)
        Me.CmbJsfs_Mode_NoHy_1.Margin = New System.Windows.Forms.Padding(2)
        Me.CmbJsfs_Mode_NoHy_1.Name = "CmbJsfs_Mode_NoHy_1"
        Me.CmbJsfs_Mode_NoHy_1.Size = New System.Drawing.Size(108, 20)
        Me.CmbJsfs_Mode_NoHy_1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 14)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "零售时的默认结算方式:"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.btnSoundText_zfbsk)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.txtSoundText_zfbsk)
        Me.TabPage4.Controls.Add(Me.btnSoundText_wxsk)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.txtSoundText_wxsk)
        Me.TabPage4.Controls.Add(Me.chkSound_wxzfbsk_Use)
        Me.TabPage4.Controls.Add(Me.BtnSoundText_Hy_input_pass_err)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.txtSoundText_Hy_input_pass_err)
        Me.TabPage4.Controls.Add(Me.BtnSoundText_Hy_chgpass_success)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.txtSoundText_Hy_chgpass_success)
        Me.TabPage4.Controls.Add(Me.ChkSound_Use)
        Me.TabPage4.Controls.Add(Me.BtnSoundText_Hy_chgpass_2th)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.txtSoundText_Hy_chgpass_2th)
        Me.TabPage4.Controls.Add(Me.BtnSoundText_Hy_chgpass_1th)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.txtSoundText_Hy_chgpass_1th)
        Me.TabPage4.Controls.Add(Me.BtnSoundText_Hy_2th_pass_no_samp)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.txtSoundText_Hy_2th_pass_no_samp)
        Me.TabPage4.Controls.Add(Me.BtnSoundText_Hy_input_pass)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.txtSoundText_Hy_input_pass)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.BtnSoundText_Hy_input_hykh)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.txtSoundText_Hy_input_hykh)
        Me.TabPage4.Controls.Add(Me.btntest_NoFind)
        Me.TabPage4.Controls.Add(Me.btntest_input)
        Me.TabPage4.Controls.Add(Me.btntest_opencash)
        Me.TabPage4.Controls.Add(Me.btntest_jywc)
        Me.TabPage4.Controls.Add(Me.btnselect_NoFind)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.txtSoundFileName_NoFind)
        Me.TabPage4.Controls.Add(Me.btnselect_jywc)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.txtSoundFileName_jywc)
        Me.TabPage4.Controls.Add(Me.btnselect_opencash)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.txtSoundFileName_opencash)
        Me.TabPage4.Controls.Add(Me.btnselect_input)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.txtSoundFileName_input)
        Me.TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage4.Size = New System.Drawing.Size(957, 950)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "提示声音"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(529, 625)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(11, 12)
        Me.Label42.TabIndex = 750
        Me.Label42.Text = "."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(132, 607)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(323, 12)
        Me.Label41.TabIndex = 252
        Me.Label41.Text = "{金额}  :  是一个实际收款的金额,是一个变量,是一个整体"
        '
        'btnSoundText_zfbsk
        '
        Me.btnSoundText_zfbsk.Location = New System.Drawing.Point(493, 564)
        Me.btnSoundText_zfbsk.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSoundText_zfbsk.Name = "btnSoundText_zfbsk"
        Me.btnSoundText_zfbsk.Size = New System.Drawing.Size(47, 22)
        Me.btnSoundText_zfbsk.TabIndex = 250
        Me.btnSoundText_zfbsk.Text = "试听"
        Me.btnSoundText_zfbsk.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(80, 571)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(47, 12)
        Me.Label40.TabIndex = 251
        Me.Label40.Text = "支付宝:"
        '
        'txtSoundText_zfbsk
        '
        Me.txtSoundText_zfbsk.Location = New System.Drawing.Point(134, 566)
        Me.txtSoundText_zfbsk.Name = "txtSoundText_zfbsk"
        Me.txtSoundText_zfbsk.Size = New System.Drawing.Size(354, 21)
        Me.txtSoundText_zfbsk.TabIndex = 249
        Me.txtSoundText_zfbsk.Text = "支付宝收款{金额}元"
        '
        'btnSoundText_wxsk
        '
        Me.btnSoundText_wxsk.Location = New System.Drawing.Point(493, 533)
        Me.btnSoundText_wxsk.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSoundText_wxsk.Name = "btnSoundText_wxsk"
        Me.btnSoundText_wxsk.Size = New System.Drawing.Size(47, 22)
        Me.btnSoundText_wxsk.TabIndex = 247
        Me.btnSoundText_wxsk.Text = "试听"
        Me.btnSoundText_wxsk.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(92, 540)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 12)
        Me.Label39.TabIndex = 248
        Me.Label39.Text = "微信:"
        '
        'txtSoundText_wxsk
        '
        Me.txtSoundText_wxsk.Location = New System.Drawing.Point(134, 535)
        Me.txtSoundText_wxsk.Name = "txtSoundText_wxsk"
        Me.txtSoundText_wxsk.Size = New System.Drawing.Size(354, 21)
        Me.txtSoundText_wxsk.TabIndex = 246
        Me.txtSoundText_wxsk.Text = "微信收款{金额}元"
        '
        'chkSound_wxzfbsk_Use
        '
        Me.chkSound_wxzfbsk_Use.AutoSize = True
        Me.chkSound_wxzfbsk_Use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkSound_wxzfbsk_Use.Location = New System.Drawing.Point(22, 500)
        Me.chkSound_wxzfbsk_Use.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSound_wxzfbsk_Use.Name = "chkSound_wxzfbsk_Use"
        Me.chkSound_wxzfbsk_Use.Size = New System.Drawing.Size(278, 16)
        Me.chkSound_wxzfbsk_Use.TabIndex = 245
        Me.chkSound_wxzfbsk_Use.Text = "微信\支付宝：扫码结算支付成功，语音提示"
        Me.chkSound_wxzfbsk_Use.UseVisualStyleBackColor = True
        '
        'BtnSoundText_Hy_input_pass_err
        '
        Me.BtnSoundText_Hy_input_pass_err.Location = New System.Drawing.Point(493, 313)
        Me.BtnSoundText_Hy_input_pass_err.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSoundText_Hy_input_pass_err.Name = "BtnSoundText_Hy_input_pass_err"
        Me.BtnSoundText_Hy_input_pass_err.Size = New System.Drawing.Size(47, 22)
        Me.BtnSoundText_Hy_input_pass_err.TabIndex = 235
        Me.BtnSoundText_Hy_input_pass_err.Text = "试听"
        Me.BtnSoundText_Hy_input_pass_err.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(51, 324)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(167, 12)
        Me.Label32.TabIndex = 236
        Me.Label32.Text = "提示录入会员卡密码验证失败:"
        '
        'txtSoundText_Hy_input_pass_err
        '
        Me.txtSoundText_Hy_input_pass_err.Location = New System.Drawing.Point(270, 316)
        Me.txtSoundText_Hy_input_pass_err.Name = "txtSoundText_Hy_input_pass_err"
        Me.txtSoundText_Hy_input_pass_err.Size = New System.Drawing.Size(218, 21)
        Me.txtSoundText_Hy_input_pass_err.TabIndex = 234
        Me.txtSoundText_Hy_input_pass_err.Text = "密码验证失败"
        '
        'BtnSoundText_Hy_chgpass_success
        '
        Me.BtnSoundText_Hy_chgpass_success.Location = New System.Drawing.Point(493, 419)
        Me.BtnSoundText_Hy_chgpass_success.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSoundText_Hy_chgpass_success.Name = "BtnSoundText_Hy_chgpass_success"
        Me.BtnSoundText_Hy_chgpass_success.Size = New System.Drawing.Size(47, 22)
        Me.BtnSoundText_Hy_chgpass_success.TabIndex = 232
        Me.BtnSoundText_Hy_chgpass_success.Text = "试听"
        Me.BtnSoundText_Hy_chgpass_success.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(51, 430)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(119, 12)
        Me.Label31.TabIndex = 233
        Me.Label31.Text = "更改会员密码，成功:"
        '
        'txtSoundText_Hy_chgpass_success
        '
        Me.txtSoundText_Hy_chgpass_success.Location = New System.Drawing.Point(270, 422)
        Me.txtSoundText_Hy_chgpass_success.Name = "txtSoundText_Hy_chgpass_success"
        Me.txtSoundText_Hy_chgpass_success.Size = New System.Drawing.Size(218, 21)
        Me.txtSoundText_Hy_chgpass_success.TabIndex = 231
        Me.txtSoundText_Hy_chgpass_success.Text = "密码更改成功"
        '
        'ChkSound_Use
        '
        Me.ChkSound_Use.AutoSize = True
        Me.ChkSound_Use.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ChkSound_Use.Location = New System.Drawing.Point(22, 24)
        Me.ChkSound_Use.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkSound_Use.Name = "ChkSound_Use"
        Me.ChkSound_Use.Size = New System.Drawing.Size(128, 16)
        Me.ChkSound_Use.TabIndex = 230
        Me.ChkSound_Use.Text = "启用声音提醒功能"
        Me.ChkSound_Use.UseVisualStyleBackColor = True
        '
        'BtnSoundText_Hy_chgpass_2th
        '
        Me.BtnSoundText_Hy_chgpass_2th.Location = New System.Drawing.Point(493, 366)
        Me.BtnSoundText_Hy_chgpass_2th.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSoundText_Hy_chgpass_2th.Name = "BtnSoundText_Hy_chgpass_2th"
        Me.BtnSoundText_Hy_chgpass_2th.Size = New System.Drawing.Size(47, 22)
        Me.BtnSoundText_Hy_chgpass_2th.TabIndex = 228
        Me.BtnSoundText_Hy_chgpass_2th.Text = "试听"
        Me.BtnSoundText_Hy_chgpass_2th.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(51, 377)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(215, 12)
        Me.Label29.TabIndex = 229
        Me.Label29.Text = "更改会员密码，提示第二次录入新密码:"
        '
        'txtSoundText_Hy_chgpass_2th
        '
        Me.txtSoundText_Hy_chgpass_2th.Location = New System.Drawing.Point(270, 369)
        Me.txtSoundText_Hy_chgpass_2th.Name = "txtSoundText_Hy_chgpass_2th"
        Me.txtSoundText_Hy_chgpass_2th.Size = New System.Drawing.Size(218, 21)
        Me.txtSoundText_Hy_chgpass_2th.TabIndex = 227
        Me.txtSoundText_Hy_chgpass_2th.Text = "请再次录入新密码"
        '
        'BtnSoundText_Hy_chgpass_1th
        '
        Me.BtnSoundText_Hy_chgpass_1th.Location = New System.Drawing.Point(493, 340)
        Me.BtnSoundText_Hy_chgpass_1th.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSoundText_Hy_chgpass_1th.Name = "BtnSoundText_Hy_chgpass_1th"
        Me.BtnSoundText_Hy_chgpass_1th.Size = New System.Drawing.Size(47, 22)
        Me.BtnSoundText_Hy_chgpass_1th.TabIndex = 225
        Me.BtnSoundText_Hy_chgpass_1th.Text = "试听"
        Me.BtnSoundText_Hy_chgpass_1th.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(51, 351)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(179, 12)
        Me.Label30.TabIndex = 226
        Me.Label30.Text = "更改会员密码，提示录入新密码:"
        '
        'txtSoundText_Hy_chgpass_1th
        '
        Me.txtSoundText_Hy_chgpass_1th.Location = New System.Drawing.Point(270, 343)
        Me.txtSoundText_Hy_chgpass_1th.Name = "txtSoundText_Hy_chgpass_1th"
        Me.txtSoundText_Hy_chgpass_1th.Size = New System.Drawing.Size(218, 21)
        Me.txtSoundText_Hy_chgpass_1th.TabIndex = 224
        Me.txtSoundText_Hy_chgpass_1th.Text = "请录入新密码"
        '
        'BtnSoundText_Hy_2th_pass_no_samp
        '
        Me.BtnSoundText_Hy_2th_pass_no_samp.Location = New System.Drawing.Point(493, 392)
        Me.BtnSoundText_Hy_2th_pass_no_samp.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSoundText_Hy_2th_pass_no_samp.Name = "BtnSoundText_Hy_2th_pass_no_samp"
        Me.BtnSoundText_Hy_2th_pass_no_samp.Size = New System.Drawing.Size(47, 22)
        Me.BtnSoundText_Hy_2th_pass_no_samp.TabIndex = 222
        Me.BtnSoundText_Hy_2th_pass_no_samp.Text = "试听"
        Me.BtnSoundText_Hy_2th_pass_no_samp.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(51, 404)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(203, 12)
        Me.Label28.TabIndex = 223
        Me.Label28.Text = "更改会员密码，两次录入比较不成功:"
        '
        'txtSoundText_Hy_2th_pass_no_samp
        '
        Me.txtSoundText_Hy_2th_pass_no_samp.Location = New System.Drawing.Point(270, 396)
        Me.txtSoundText_Hy_2th_pass_no_samp.Name = "txtSoundText_Hy_2th_pass_no_samp"
        Me.txtSoundText_Hy_2th_pass_no_samp.Size = New System.Drawing.Size(218, 21)
        Me.txtSoundText_Hy_2th_pass_no_samp.TabIndex = 221
        Me.txtSoundText_Hy_2th_pass_no_samp.Text = "两次录入的密码不同 请确认"
        '
        'BtnSoundText_Hy_input_pass
        '
        Me.BtnSoundText_Hy_input_pass.Location = New System.Drawing.Point(493, 287)
        Me.BtnSoundText_Hy_input_pass.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSoundText_Hy_input_pass.Name = "BtnSoundText_Hy_input_pass"
        Me.BtnSoundText_Hy_input_pass.Size = New System.Drawing.Size(47, 22)
        Me.BtnSoundText_Hy_input_pass.TabIndex = 219
        Me.BtnSoundText_Hy_input_pass.Text = "试听"
        Me.BtnSoundText_Hy_input_pass.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(51, 298)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(131, 12)
        Me.Label27.TabIndex = 220
        Me.Label27.Text = "提示录入会员卡的密码:"
        '
        'txtSoundText_Hy_input_pass
        '
        Me.txtSoundText_Hy_input_pass.Location = New System.Drawing.Point(270, 290)
        Me.txtSoundText_Hy_input_pass.Name = "txtSoundText_Hy_input_pass"
        Me.txtSoundText_Hy_input_pass.Size = New System.Drawing.Size(218, 21)
        Me.txtSoundText_Hy_input_pass.TabIndex = 218
        Me.txtSoundText_Hy_input_pass.Text = "请输入密码"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.Location = New System.Drawing.Point(51, 239)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 12)
        Me.Label26.TabIndex = 217
        Me.Label26.Text = "录入声音文字:"
        Me.Label26.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.Location = New System.Drawing.Point(51, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 12)
        Me.Label25.TabIndex = 216
        Me.Label25.Text = "选择声音文件:"
        Me.Label25.Visible = False
        '
        'BtnSoundText_Hy_input_hykh
        '
        Me.BtnSoundText_Hy_input_hykh.Location = New System.Drawing.Point(493, 260)
        Me.BtnSoundText_Hy_input_hykh.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSoundText_Hy_input_hykh.Name = "BtnSoundText_Hy_input_hykh"
        Me.BtnSoundText_Hy_input_hykh.Size = New System.Drawing.Size(47, 22)
        Me.BtnSoundText_Hy_input_hykh.TabIndex = 214
        Me.BtnSoundText_Hy_input_hykh.Text = "试听"
        Me.BtnSoundText_Hy_input_hykh.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(51, 272)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(95, 12)
        Me.Label24.TabIndex = 215
        Me.Label24.Text = "提示录入会员卡:"
        '
        'txtSoundText_Hy_input_hykh
        '
        Me.txtSoundText_Hy_input_hykh.Location = New System.Drawing.Point(270, 264)
        Me.txtSoundText_Hy_input_hykh.Name = "txtSoundText_Hy_input_hykh"
        Me.txtSoundText_Hy_input_hykh.Size = New System.Drawing.Size(218, 21)
        Me.txtSoundText_Hy_input_hykh.TabIndex = 213
        Me.txtSoundText_Hy_input_hykh.Text = "请输入会员卡号"
        '
        'btntest_NoFind
        '
        Me.btntest_NoFind.Location = New System.Drawing.Point(608, 174)
        Me.btntest_NoFind.Margin = New System.Windows.Forms.Padding(2)
        Me.btntest_NoFind.Name = "btntest_NoFind"
        Me.btntest_NoFind.Size = New System.Drawing.Size(47, 22)
        Me.btntest_NoFind.TabIndex = 5
        Me.btntest_NoFind.Text = "试听"
        Me.btntest_NoFind.UseVisualStyleBackColor = True
        '
        'btntest_input
        '
        Me.btntest_input.Location = New System.Drawing.Point(608, 72)
        Me.btntest_input.Margin = New System.Windows.Forms.Padding(2)
        Me.btntest_input.Name = "btntest_input"
        Me.btntest_input.Size = New System.Drawing.Size(47, 22)
        Me.btntest_input.TabIndex = 2
        Me.btntest_input.Text = "试听"
        Me.btntest_input.UseVisualStyleBackColor = True
        '
        'btntest_opencash
        '
        Me.btntest_opencash.Location = New System.Drawing.Point(608, 106)
        Me.btntest_opencash.Margin = New System.Windows.Forms.Padding(2)
        Me.btntest_opencash.Name = "btntest_opencash"
        Me.btntest_opencash.Size = New System.Drawing.Size(47, 22)
        Me.btntest_opencash.TabIndex = 8
        Me.btntest_opencash.Text = "试听"
        Me.btntest_opencash.UseVisualStyleBackColor = True
        '
        'btntest_jywc
        '
        Me.btntest_jywc.Location = New System.Drawing.Point(608, 140)
        Me.btntest_jywc.Margin = New System.Windows.Forms.Padding(2)
        Me.btntest_jywc.Name = "btntest_jywc"
        Me.btntest_jywc.Size = New System.Drawing.Size(47, 22)
        Me.btntest_jywc.TabIndex = 11
        Me.btntest_jywc.Text = "试听"
        Me.btntest_jywc.UseVisualStyleBackColor = True
        '
        'btnselect_NoFind
        '
        Me.btnselect_NoFind.Image = My.Resources.文件夹
        Me.btnselect_NoFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_NoFind.Location = New System.Drawing.Point(487, 174)
        Me.btnselect_NoFind.Name = "btnselect_NoFind"
        Me.btnselect_NoFind.Size = New System.Drawing.Size(116, 22)
        Me.btnselect_NoFind.TabIndex = 4
        Me.btnselect_NoFind.Text = "   选择声音文件"
        Me.btnselect_NoFind.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(51, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 12)
        Me.Label18.TabIndex = 212
        Me.Label18.Text = "录入商品失败:"
        '
        'txtSoundFileName_NoFind
        '
        Me.txtSoundFileName_NoFind.Location = New System.Drawing.Point(152, 176)
        Me.txtSoundFileName_NoFind.Name = "txtSoundFileName_NoFind"
        Me.txtSoundFileName_NoFind.Size = New System.Drawing.Size(330, 21)
        Me.txtSoundFileName_NoFind.TabIndex = 3
        '
        'btnselect_jywc
        '
        Me.btnselect_jywc.Image = My.Resources.文件夹
        Me.btnselect_jywc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_jywc.Location = New System.Drawing.Point(487, 140)
        Me.btnselect_jywc.Name = "btnselect_jywc"
        Me.btnselect_jywc.Size = New System.Drawing.Size(116, 22)
        Me.btnselect_jywc.TabIndex = 10
        Me.btnselect_jywc.Text = "   选择声音文件"
        Me.btnselect_jywc.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(51, 151)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 211
        Me.Label19.Text = "交易完成:"
        '
        'txtSoundFileName_jywc
        '
        Me.txtSoundFileName_jywc.Location = New System.Drawing.Point(152, 143)
        Me.txtSoundFileName_jywc.Name = "txtSoundFileName_jywc"
        Me.txtSoundFileName_jywc.Size = New System.Drawing.Size(330, 21)
        Me.txtSoundFileName_jywc.TabIndex = 9
        '
        'btnselect_opencash
        '
        Me.btnselect_opencash.Image = My.Resources.文件夹
        Me.btnselect_opencash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_opencash.Location = New System.Drawing.Point(487, 106)
        Me.btnselect_opencash.Name = "btnselect_opencash"
        Me.btnselect_opencash.Size = New System.Drawing.Size(116, 22)
        Me.btnselect_opencash.TabIndex = 7
        Me.btnselect_opencash.Text = "   选择声音文件"
        Me.btnselect_opencash.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(51, 118)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 12)
        Me.Label20.TabIndex = 210
        Me.Label20.Text = "开钱箱:"
        '
        'txtSoundFileName_opencash
        '
        Me.txtSoundFileName_opencash.Location = New System.Drawing.Point(152, 110)
        Me.txtSoundFileName_opencash.Name = "txtSoundFileName_opencash"
        Me.txtSoundFileName_opencash.Size = New System.Drawing.Size(330, 21)
        Me.txtSoundFileName_opencash.TabIndex = 6
        '
        'btnselect_input
        '
        Me.btnselect_input.Image = My.Resources.文件夹
        Me.btnselect_input.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_input.Location = New System.Drawing.Point(487, 72)
        Me.btnselect_input.Name = "btnselect_input"
        Me.btnselect_input.Size = New System.Drawing.Size(116, 22)
        Me.btnselect_input.TabIndex = 1
        Me.btnselect_input.Text = "   选择声音文件"
        Me.btnselect_input.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(51, 83)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 12)
        Me.Label21.TabIndex = 209
        Me.Label21.Text = "录入商品成功:"
        '
        'txtSoundFileName_input
        '
        Me.txtSoundFileName_input.Location = New System.Drawing.Point(152, 75)
        Me.txtSoundFileName_input.Name = "txtSoundFileName_input"
        Me.txtSoundFileName_input.Size = New System.Drawing.Size(330, 21)
        Me.txtSoundFileName_input.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.NUDFun_Btn_TouchScreen_sp_Heigh)
        Me.TabPage5.Controls.Add(Me.NUDFun_Btn_TouchScreen_sp_Width)
        Me.TabPage5.Controls.Add(Me.NUDFun_Btn_TouchScreen_sp_fontsize)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.NUDFun_Btn_TouchScreen_fontsize)
        Me.TabPage5.Controls.Add(Me.Label49)
        Me.TabPage5.Controls.Add(Me.Label45)
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.Label44)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Controls.Add(Me.CHKTouchScreen_Disp_Spmc_ADD_Dj)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.Panel6)
        Me.TabPage5.Controls.Add(Me.NUDFun_Btn_TouchScreen_Heigh)
        Me.TabPage5.Controls.Add(Me.NUDFun_Btn_TouchScreen_Width)
        Me.TabPage5.Controls.Add(Me.TxtTouchScreen_Max_Disp_RecNum)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 44)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage5.Size = New System.Drawing.Size(957, 950)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "触摸屏设置"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'NUDFun_Btn_TouchScreen_sp_Heigh
        '
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Location = New System.Drawing.Point(252, 205)
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Name = "NUDFun_Btn_TouchScreen_sp_Heigh"
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.TabIndex = 741
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'NUDFun_Btn_TouchScreen_sp_Width
        '
        Me.NUDFun_Btn_TouchScreen_sp_Width.Location = New System.Drawing.Point(252, 180)
        Me.NUDFun_Btn_TouchScreen_sp_Width.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_TouchScreen_sp_Width.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_sp_Width.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_sp_Width.Name = "NUDFun_Btn_TouchScreen_sp_Width"
        Me.NUDFun_Btn_TouchScreen_sp_Width.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_TouchScreen_sp_Width.TabIndex = 740
        Me.NUDFun_Btn_TouchScreen_sp_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_TouchScreen_sp_Width.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'NUDFun_Btn_TouchScreen_sp_fontsize
        '
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Location = New System.Drawing.Point(205, 149)
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Minimum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Name = "NUDFun_Btn_TouchScreen_sp_fontsize"
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.TabIndex = 738
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(24, 155)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(149, 12)
        Me.Label48.TabIndex = 739
        Me.Label48.Text = "【单个商品】按钮字体大小"
        '
        'NUDFun_Btn_TouchScreen_fontsize
        '
        Me.NUDFun_Btn_TouchScreen_fontsize.Location = New System.Drawing.Point(205, 27)
        Me.NUDFun_Btn_TouchScreen_fontsize.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_TouchScreen_fontsize.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_fontsize.Minimum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_fontsize.Name = "NUDFun_Btn_TouchScreen_fontsize"
        Me.NUDFun_Btn_TouchScreen_fontsize.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_TouchScreen_fontsize.TabIndex = 736
        Me.NUDFun_Btn_TouchScreen_fontsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_TouchScreen_fontsize.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(24, 33)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(149, 12)
        Me.Label49.TabIndex = 737
        Me.Label49.Text = "【商品分类】按钮字体大小"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(203, 182)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(35, 12)
        Me.Label45.TabIndex = 735
        Me.Label45.Text = "宽度:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(203, 212)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(35, 12)
        Me.Label46.TabIndex = 734
        Me.Label46.Text = "高度:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(24, 182)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(173, 12)
        Me.Label47.TabIndex = 733
        Me.Label47.Text = "【单个商品】按钮的尺寸大小  "
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(203, 62)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(35, 12)
        Me.Label44.TabIndex = 732
        Me.Label44.Text = "宽度:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(203, 92)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 12)
        Me.Label23.TabIndex = 731
        Me.Label23.Text = "高度:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(24, 62)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(167, 12)
        Me.Label43.TabIndex = 730
        Me.Label43.Text = "【商品分类】按钮的尺寸大小 "
        '
        'CHKTouchScreen_Disp_Spmc_ADD_Dj
        '
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.AutoSize = True
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.Location = New System.Drawing.Point(290, 431)
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.Margin = New System.Windows.Forms.Padding(2)
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.Name = "CHKTouchScreen_Disp_Spmc_ADD_Dj"
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.Size = New System.Drawing.Size(234, 16)
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.TabIndex = 200
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.Text = "在商品名称后面 , 增加显示商品的单价"
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.UseVisualStyleBackColor = True
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(66, 433)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(143, 12)
        Me.Label33.TabIndex = 729
        Me.Label33.Text = "零售触屏--商品显示方式:"
        Me.Label33.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.optUcDoc_Disp_Mode_1)
        Me.Panel6.Controls.Add(Me.optUcDoc_Disp_Mode_0)
        Me.Panel6.Location = New System.Drawing.Point(216, 426)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(67, 50)
        Me.Panel6.TabIndex = 37
        Me.Panel6.Visible = False
        '
        'optUcDoc_Disp_Mode_1
        '
        Me.optUcDoc_Disp_Mode_1.AutoSize = True
        Me.optUcDoc_Disp_Mode_1.Location = New System.Drawing.Point(5, 28)
        Me.optUcDoc_Disp_Mode_1.Margin = New System.Windows.Forms.Padding(2)
        Me.optUcDoc_Disp_Mode_1.Name = "optUcDoc_Disp_Mode_1"
        Me.optUcDoc_Disp_Mode_1.Size = New System.Drawing.Size(47, 16)
        Me.optUcDoc_Disp_Mode_1.TabIndex = 1
        Me.optUcDoc_Disp_Mode_1.TabStop = True
        Me.optUcDoc_Disp_Mode_1.Text = "图文"
        Me.optUcDoc_Disp_Mode_1.UseVisualStyleBackColor = True
        '
        'optUcDoc_Disp_Mode_0
        '
        Me.optUcDoc_Disp_Mode_0.AutoSize = True
        Me.optUcDoc_Disp_Mode_0.Location = New System.Drawing.Point(5, 4)
        Me.optUcDoc_Disp_Mode_0.Margin = New System.Windows.Forms.Padding(2)
        Me.optUcDoc_Disp_Mode_0.Name = "optUcDoc_Disp_Mode_0"
        Me.optUcDoc_Disp_Mode_0.Size = New System.Drawing.Size(47, 16)
        Me.optUcDoc_Disp_Mode_0.TabIndex = 0
        Me.optUcDoc_Disp_Mode_0.TabStop = True
        Me.optUcDoc_Disp_Mode_0.Text = "文字"
        Me.optUcDoc_Disp_Mode_0.UseVisualStyleBackColor = True
        '
        'NUDFun_Btn_TouchScreen_Heigh
        '
        Me.NUDFun_Btn_TouchScreen_Heigh.Location = New System.Drawing.Point(252, 86)
        Me.NUDFun_Btn_TouchScreen_Heigh.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_TouchScreen_Heigh.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_Heigh.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_Heigh.Name = "NUDFun_Btn_TouchScreen_Heigh"
        Me.NUDFun_Btn_TouchScreen_Heigh.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_TouchScreen_Heigh.TabIndex = 197
        Me.NUDFun_Btn_TouchScreen_Heigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_TouchScreen_Heigh.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'NUDFun_Btn_TouchScreen_Width
        '
        Me.NUDFun_Btn_TouchScreen_Width.Location = New System.Drawing.Point(252, 61)
        Me.NUDFun_Btn_TouchScreen_Width.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDFun_Btn_TouchScreen_Width.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_Width.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDFun_Btn_TouchScreen_Width.Name = "NUDFun_Btn_TouchScreen_Width"
        Me.NUDFun_Btn_TouchScreen_Width.Size = New System.Drawing.Size(64, 21)
        Me.NUDFun_Btn_TouchScreen_Width.TabIndex = 196
        Me.NUDFun_Btn_TouchScreen_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDFun_Btn_TouchScreen_Width.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'TxtTouchScreen_Max_Disp_RecNum
        '
        Me.TxtTouchScreen_Max_Disp_RecNum.Location = New System.Drawing.Point(318, 276)
        Me.TxtTouchScreen_Max_Disp_RecNum.Margin = New System.Windows.Forms.Padding(2)
        Me.TxtTouchScreen_Max_Disp_RecNum.Name = "TxtTouchScreen_Max_Disp_RecNum"
        Me.TxtTouchScreen_Max_Disp_RecNum.Size = New System.Drawing.Size(54, 21)
        Me.TxtTouchScreen_Max_Disp_RecNum.TabIndex = 47
        Me.TxtTouchScreen_Max_Disp_RecNum.Text = "100"
        Me.TxtTouchScreen_Max_Disp_RecNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(29, 282)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(287, 12)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "筛选匹配到的商品最多显示的数量（超出的不显示）:"
        '
        'optQtls_th_hyk_no_zero_thd_knye_check_knye_no0
        '
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.AutoSize = True
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.Location = New System.Drawing.Point(256, 229)
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.Name = "optQtls_th_hyk_no_zero_thd_knye_check_knye_no0"
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.Size = New System.Drawing.Size(437, 16)
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.TabIndex = 58
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.TabStop = True
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.Text = "当会员卡内余额不为0【系统认为此卡为充值卡】，结算时默认退款到此会员卡"
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.UseVisualStyleBackColor = True
        '
        'optQtls_th_hyk_no_zero_thd_knye_check_knye_all
        '
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.AutoSize = True
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.Location = New System.Drawing.Point(256, 252)
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.Name = "optQtls_th_hyk_no_zero_thd_knye_check_knye_all"
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.Size = New System.Drawing.Size(239, 16)
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.TabIndex = 59
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.TabStop = True
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.Text = "所有会员卡，结算时默认退款到此会员卡"
        Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(54, 232)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(197, 12)
        Me.Label34.TabIndex = 61
        Me.Label34.Text = "判定是否退款到录入的会员的依据："
        '
        'frmset_LS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(965, 1092)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmset_LS"
        Me.Text = "Form3"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.nudqtls_ssje_ss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudQtls_hykh_input_time, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudqtls_mrlszk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.nudqtls_zlTOhyk_Max_Je, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NUDFun_Btn_Heigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDFun_Btn_Width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NudZL_HySale_ZLJE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.NUDFun_Btn_TouchScreen_sp_Heigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDFun_Btn_TouchScreen_sp_Width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDFun_Btn_TouchScreen_sp_fontsize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDFun_Btn_TouchScreen_fontsize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.NUDFun_Btn_TouchScreen_Heigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDFun_Btn_TouchScreen_Width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
