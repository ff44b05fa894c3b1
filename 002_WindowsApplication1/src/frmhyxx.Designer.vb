Partial Class frmhyxx
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmhyxx))
        Me.Panbtn = New System.Windows.Forms.Panel()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnChg = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.BtnCls = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.btnhyset = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.optrqlx_yinl = New System.Windows.Forms.RadioButton()
        Me.optrqlx_yangl = New System.Windows.Forms.RadioButton()
        Me.lbsysset_hy_fl = New System.Windows.Forms.LinkLabel()
        Me.btnget_tjr = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txttjr = New System.Windows.Forms.TextBox()
        Me.cmbstorename = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtzk = New System.Windows.Forms.TextBox()
        Me.txtqq = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.chknoyh = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chkstop = New System.Windows.Forms.CheckBox()
        Me.NUDsr_day = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.NUDsr_month = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.NUDsr_year = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.btnAdd_Set = New System.Windows.Forms.Button()
        Me.BtnSelect_hykh = New System.Windows.Forms.Button()
        Me.txtzjh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.CmbLb = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxTxm = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtdz = New System.Windows.Forms.TextBox()
        Me.txtdh = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtsj = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtpass = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LbSou_hykh = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.txtknye = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lkbyetjb = New System.Windows.Forms.LinkLabel()
        Me.lkblsjr_Qk_Find = New System.Windows.Forms.LinkLabel()
        Me.lkbczmxb = New System.Windows.Forms.LinkLabel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.txtJE_SyKyed = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtJE_SjYe = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.btncz = New System.Windows.Forms.Button()
        Me.txtJE_LsWfQk = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtJE_Allow_TzXf_Sx = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtbz = New System.Windows.Forms.RichTextBox()
        Me.chknochg = New System.Windows.Forms.CheckBox()
        Me.txtsaletotalje = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtMaxJe = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtnewsale_rq = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtXfcs_AlreadyUse1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.bh_Add_1_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.点击获取新的会员卡号ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage_set = New System.Windows.Forms.TabPage()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.nudqtdjsje_zf_bfb_val = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkqtjsje_zf_xz = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DTPXfsj_End = New System.Windows.Forms.DateTimePicker()
        Me.DTPXfsj_Start = New System.Windows.Forms.DateTimePicker()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.chkxfsj = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtxfcs_sy = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtXfcs_AlreadyUse2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtxfcs = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkxfcs = New System.Windows.Forms.CheckBox()
        Me.DGV = New WindowsApplication1.DataGridViewX()
        Me.Chkxgsp = New System.Windows.Forms.CheckBox()
        Me.TabPage_jf = New System.Windows.Forms.TabPage()
        Me.DGVhyjfmx = New System.Windows.Forms.DataGridView()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtljjf = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lkbjfmxb = New System.Windows.Forms.LinkLabel()
        Me.lkbjfhzb = New System.Windows.Forms.LinkLabel()
        Me.btnjf_canceluse = New System.Windows.Forms.Button()
        Me.btnjf_add = New System.Windows.Forms.Button()
        Me.btnjf_use = New System.Windows.Forms.Button()
        Me.txtjfds = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage_xf = New System.Windows.Forms.TabPage()
        Me.lkbgwmx = New System.Windows.Forms.LinkLabel()
        Me.lkbgwhz_sp = New System.Windows.Forms.LinkLabel()
        Me.lkbgwhz_hy = New System.Windows.Forms.LinkLabel()
        Me.DTPcreat_rq = New System.Windows.Forms.DateTimePicker()
        Me.tab = New System.Windows.Forms.TabControl()
        Me.TabPage_xgsp = New System.Windows.Forms.TabPage()
        Me.panxgsp_win = New System.Windows.Forms.Panel()
        Me.Panxgsp_lb = New System.Windows.Forms.Panel()
        Me.dgvxgsp_lb = New System.Windows.Forms.DataGridView()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnxgsp_lb_select_allrow = New System.Windows.Forms.Button()
        Me.btnxgsp_lb_select_fx = New System.Windows.Forms.Button()
        Me.btnxgsp_lb_select_cancel = New System.Windows.Forms.Button()
        Me.Panxgsp_sp = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btmxgsp_add = New System.Windows.Forms.Button()
        Me.btnxgsp_del = New System.Windows.Forms.Button()
        Me.btnxgsp_cls = New System.Windows.Forms.Button()
        Me.Panxgsp_type = New System.Windows.Forms.Panel()
        Me.Optxgsp_lb = New System.Windows.Forms.RadioButton()
        Me.Optxgsp_sp = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TabPage_wxhy = New System.Windows.Forms.TabPage()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtfwh_openid = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtwxsession_key = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkwxhy = New System.Windows.Forms.CheckBox()
        Me.txtwxopenid = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Paninfo = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.cmbbj = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbxx = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.cmbnj = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.optpass_input = New System.Windows.Forms.RadioButton()
        Me.optpass_dx = New System.Windows.Forms.RadioButton()
        Me.btnhy_xfsz_bfb_js_xsd = New System.Windows.Forms.Button()
        Me.Panbtn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.NUDsr_day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDsr_month, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDsr_year, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage_set.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.nudqtdjsje_zf_bfb_val, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_jf.SuspendLayout()
        CType(Me.DGVhyjfmx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.TabPage_xf.SuspendLayout()
        Me.tab.SuspendLayout()
        Me.TabPage_xgsp.SuspendLayout()
        Me.panxgsp_win.SuspendLayout()
        Me.Panxgsp_lb.SuspendLayout()
        CType(Me.dgvxgsp_lb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panxgsp_sp.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panxgsp_type.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.TabPage_wxhy.SuspendLayout()
        Me.Paninfo.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panbtn
        '
        Me.Panbtn.Controls.Add(Me.BtnAdd)
        Me.Panbtn.Controls.Add(Me.BtnChg)
        Me.Panbtn.Controls.Add(Me.BtnDel)
        Me.Panbtn.Controls.Add(Me.BtnCls)
        Me.Panbtn.Controls.Add(Me.Btnclose)
        Me.Panbtn.Controls.Add(Me.btnhyset)
        Me.Panbtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panbtn.Location = New System.Drawing.Point(0, 573)
        Me.Panbtn.Name = "Panbtn"
        Me.Panbtn.Padding = New System.Windows.Forms.Padding(6, 3, 6, 6)
        Me.Panbtn.Size = New System.Drawing.Size(632, 42)
        Me.Panbtn.TabIndex = 1
        '
        'BtnAdd
        '
        Me.BtnAdd.AutoSize = True
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(227, 3)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(99, 33)
        Me.BtnAdd.TabIndex = 0
        Me.BtnAdd.Text = "&A 保存为新会员"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnChg
        '
        Me.BtnChg.AutoSize = True
        Me.BtnChg.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnChg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChg.Location = New System.Drawing.Point(326, 3)
        Me.BtnChg.Name = "BtnChg"
        Me.BtnChg.Size = New System.Drawing.Size(75, 33)
        Me.BtnChg.TabIndex = 1
        Me.BtnChg.Text = "&S 保存更改"
        Me.BtnChg.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.AutoSize = True
        Me.BtnDel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(401, 3)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(75, 33)
        Me.BtnDel.TabIndex = 2
        Me.BtnDel.Text = "&D 删除"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'BtnCls
        '
        Me.BtnCls.AutoSize = True
        Me.BtnCls.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnCls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCls.Location = New System.Drawing.Point(476, 3)
        Me.BtnCls.Name = "BtnCls"
        Me.BtnCls.Size = New System.Drawing.Size(75, 33)
        Me.BtnCls.TabIndex = 3
        Me.BtnCls.Text = "&C 清空内容"
        Me.BtnCls.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(551, 3)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 33)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnhyset
        '
        Me.btnhyset.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnhyset.Location = New System.Drawing.Point(6, 3)
        Me.btnhyset.Name = "btnhyset"
        Me.btnhyset.Size = New System.Drawing.Size(69, 33)
        Me.btnhyset.TabIndex = 5
        Me.btnhyset.Text = "&T会员设置"
        Me.btnhyset.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel13)
        Me.Panel1.Controls.Add(Me.lbsysset_hy_fl)
        Me.Panel1.Controls.Add(Me.btnget_tjr)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txttjr)
        Me.Panel1.Controls.Add(Me.cmbstorename)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.txtzk)
        Me.Panel1.Controls.Add(Me.txtqq)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.txtemail)
        Me.Panel1.Controls.Add(Me.chknoyh)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.chkstop)
        Me.Panel1.Controls.Add(Me.NUDsr_day)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.NUDsr_month)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.NUDsr_year)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.btnAdd_Set)
        Me.Panel1.Controls.Add(Me.BtnSelect_hykh)
        Me.Panel1.Controls.Add(Me.txtzjh)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txthykh)
        Me.Panel1.Controls.Add(Me.CmbLb)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.TxTxm)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtdz)
        Me.Panel1.Controls.Add(Me.txtdh)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtsj)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(8, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(313, 356)
        Me.Panel1.TabIndex = 0
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.optrqlx_yinl)
        Me.Panel13.Controls.Add(Me.optrqlx_yangl)
        Me.Panel13.Location = New System.Drawing.Point(89, 108)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(117, 24)
        Me.Panel13.TabIndex = 692
        '
        'optrqlx_yinl
        '
        Me.optrqlx_yinl.AutoSize = True
        Me.optrqlx_yinl.Location = New System.Drawing.Point(60, 4)
        Me.optrqlx_yinl.Name = "optrqlx_yinl"
        Me.optrqlx_yinl.Size = New System.Drawing.Size(47, 16)
        Me.optrqlx_yinl.TabIndex = 691
        Me.optrqlx_yinl.Text = "农历"
        Me.optrqlx_yinl.UseVisualStyleBackColor = True
        '
        'optrqlx_yangl
        '
        Me.optrqlx_yangl.AutoSize = True
        Me.optrqlx_yangl.Checked = True
        Me.optrqlx_yangl.Location = New System.Drawing.Point(5, 4)
        Me.optrqlx_yangl.Name = "optrqlx_yangl"
        Me.optrqlx_yangl.Size = New System.Drawing.Size(47, 16)
        Me.optrqlx_yangl.TabIndex = 690
        Me.optrqlx_yangl.TabStop = True
        Me.optrqlx_yangl.Text = "阳历"
        Me.optrqlx_yangl.UseVisualStyleBackColor = True
        '
        'lbsysset_hy_fl
        '
        Me.lbsysset_hy_fl.AutoSize = True
        Me.lbsysset_hy_fl.Location = New System.Drawing.Point(269, 307)
        Me.lbsysset_hy_fl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbsysset_hy_fl.Name = "lbsysset_hy_fl"
        Me.lbsysset_hy_fl.Size = New System.Drawing.Size(29, 12)
        Me.lbsysset_hy_fl.TabIndex = 689
        Me.lbsysset_hy_fl.TabStop = True
        Me.lbsysset_hy_fl.Text = "返利"
        '
        'btnget_tjr
        '
        Me.btnget_tjr.Image = My.Resources.Resources.放大镜
        Me.btnget_tjr.Location = New System.Drawing.Point(232, 298)
        Me.btnget_tjr.Name = "btnget_tjr"
        Me.btnget_tjr.Size = New System.Drawing.Size(32, 21)
        Me.btnget_tjr.TabIndex = 17
        Me.btnget_tjr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnget_tjr.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 307)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 688
        Me.Label2.Text = "推荐人卡号:"
        '
        'txttjr
        '
        Me.txttjr.Location = New System.Drawing.Point(85, 298)
        Me.txttjr.Name = "txttjr"
        Me.txttjr.Size = New System.Drawing.Size(138, 21)
        Me.txttjr.TabIndex = 16
        '
        'cmbstorename
        '
        Me.cmbstorename.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstorename.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstorename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstorename.FormattingEnabled = True
        Me.cmbstorename.Location = New System.Drawing.Point(86, 272)
        Me.cmbstorename.Name = "cmbstorename"
        Me.cmbstorename.Size = New System.Drawing.Size(212, 20)
        Me.cmbstorename.TabIndex = 15
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(20, 278)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(59, 12)
        Me.Label45.TabIndex = 686
        Me.Label45.Text = "归属门店:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(218, 18)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(17, 12)
        Me.Label39.TabIndex = 1
        Me.Label39.Text = "F1"
        '
        'txtzk
        '
        Me.txtzk.Location = New System.Drawing.Point(86, 59)
        Me.txtzk.Name = "txtzk"
        Me.txtzk.Size = New System.Drawing.Size(127, 21)
        Me.txtzk.TabIndex = 4
        '
        'txtqq
        '
        Me.txtqq.Location = New System.Drawing.Point(219, 188)
        Me.txtqq.Name = "txtqq"
        Me.txtqq.Size = New System.Drawing.Size(80, 21)
        Me.txtqq.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(189, 197)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 12)
        Me.Label29.TabIndex = 683
        Me.Label29.Text = "QQ:"
        '
        'txtemail
        '
        Me.txtemail.Location = New System.Drawing.Point(86, 188)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(80, 21)
        Me.txtemail.TabIndex = 11
        '
        'chknoyh
        '
        Me.chknoyh.AutoSize = True
        Me.chknoyh.Location = New System.Drawing.Point(144, 330)
        Me.chknoyh.Name = "chknoyh"
        Me.chknoyh.Size = New System.Drawing.Size(108, 16)
        Me.chknoyh.TabIndex = 19
        Me.chknoyh.Text = "不享受会员优惠"
        Me.chknoyh.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(35, 197)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 12)
        Me.Label35.TabIndex = 682
        Me.Label35.Text = "Email:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(278, 140)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 12)
        Me.Label37.TabIndex = 679
        Me.Label37.Text = "日"
        '
        'chkstop
        '
        Me.chkstop.AutoSize = True
        Me.chkstop.Location = New System.Drawing.Point(86, 330)
        Me.chkstop.Name = "chkstop"
        Me.chkstop.Size = New System.Drawing.Size(48, 16)
        Me.chkstop.TabIndex = 18
        Me.chkstop.Text = "停用"
        Me.chkstop.UseVisualStyleBackColor = True
        '
        'NUDsr_day
        '
        Me.NUDsr_day.Location = New System.Drawing.Point(233, 135)
        Me.NUDsr_day.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NUDsr_day.Name = "NUDsr_day"
        Me.NUDsr_day.Size = New System.Drawing.Size(39, 21)
        Me.NUDsr_day.TabIndex = 8
        Me.NUDsr_day.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(214, 140)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 12)
        Me.Label36.TabIndex = 677
        Me.Label36.Text = "月"
        '
        'NUDsr_month
        '
        Me.NUDsr_month.Location = New System.Drawing.Point(169, 135)
        Me.NUDsr_month.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NUDsr_month.Name = "NUDsr_month"
        Me.NUDsr_month.Size = New System.Drawing.Size(39, 21)
        Me.NUDsr_month.TabIndex = 7
        Me.NUDsr_month.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(150, 140)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(17, 12)
        Me.Label34.TabIndex = 675
        Me.Label34.Text = "年"
        '
        'NUDsr_year
        '
        Me.NUDsr_year.Location = New System.Drawing.Point(86, 135)
        Me.NUDsr_year.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.NUDsr_year.Name = "NUDsr_year"
        Me.NUDsr_year.Size = New System.Drawing.Size(58, 21)
        Me.NUDsr_year.TabIndex = 6
        Me.NUDsr_year.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(220, 64)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 12)
        Me.Label31.TabIndex = 673
        Me.Label31.Text = "0.00 - 1.00"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAdd_Set
        '
        Me.btnAdd_Set.Font = New System.Drawing.Font("宋体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnAdd_Set.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd_Set.Location = New System.Drawing.Point(283, 10)
        Me.btnAdd_Set.Name = "btnAdd_Set"
        Me.btnAdd_Set.Size = New System.Drawing.Size(20, 21)
        Me.btnAdd_Set.TabIndex = 2
        Me.btnAdd_Set.Text = "▼"
        Me.btnAdd_Set.UseVisualStyleBackColor = True
        '
        'BtnSelect_hykh
        '
        Me.BtnSelect_hykh.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_hykh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_hykh.Location = New System.Drawing.Point(238, 10)
        Me.BtnSelect_hykh.Name = "BtnSelect_hykh"
        Me.BtnSelect_hykh.Size = New System.Drawing.Size(41, 21)
        Me.BtnSelect_hykh.TabIndex = 1
        Me.BtnSelect_hykh.Text = "F2"
        Me.BtnSelect_hykh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelect_hykh.UseVisualStyleBackColor = True
        '
        'txtzjh
        '
        Me.txtzjh.Location = New System.Drawing.Point(86, 84)
        Me.txtzjh.Name = "txtzjh"
        Me.txtzjh.Size = New System.Drawing.Size(212, 21)
        Me.txtzjh.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*会员卡号:"
        '
        'txthykh
        '
        Me.txthykh.Location = New System.Drawing.Point(86, 10)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(127, 21)
        Me.txthykh.TabIndex = 0
        '
        'CmbLb
        '
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(86, 245)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(212, 20)
        Me.CmbLb.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(43, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 600
        Me.Label4.Text = "折扣:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "会员类别:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(43, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "姓名:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 143)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "出生日期:"
        '
        'TxTxm
        '
        Me.TxTxm.Location = New System.Drawing.Point(86, 34)
        Me.TxTxm.Name = "TxTxm"
        Me.TxTxm.Size = New System.Drawing.Size(127, 21)
        Me.TxTxm.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "证件号码:"
        '
        'txtdz
        '
        Me.txtdz.Location = New System.Drawing.Point(86, 215)
        Me.txtdz.Name = "txtdz"
        Me.txtdz.Size = New System.Drawing.Size(212, 21)
        Me.txtdz.TabIndex = 13
        '
        'txtdh
        '
        Me.txtdh.Location = New System.Drawing.Point(86, 162)
        Me.txtdh.Name = "txtdh"
        Me.txtdh.Size = New System.Drawing.Size(80, 21)
        Me.txtdh.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 223)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "联系地址:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "联系电话:"
        '
        'txtsj
        '
        Me.txtsj.Location = New System.Drawing.Point(219, 163)
        Me.txtsj.Name = "txtsj"
        Me.txtsj.Size = New System.Drawing.Size(80, 21)
        Me.txtsj.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(178, 171)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "手机:"
        '
        'txtpass
        '
        Me.txtpass.Location = New System.Drawing.Point(170, 8)
        Me.txtpass.Name = "txtpass"
        Me.txtpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpass.Size = New System.Drawing.Size(75, 21)
        Me.txtpass.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LbSou_hykh)
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(632, 8)
        Me.Panel5.TabIndex = 111
        Me.Panel5.Visible = False
        '
        'LbSou_hykh
        '
        Me.LbSou_hykh.AutoSize = True
        Me.LbSou_hykh.Location = New System.Drawing.Point(185, 13)
        Me.LbSou_hykh.Name = "LbSou_hykh"
        Me.LbSou_hykh.Size = New System.Drawing.Size(71, 12)
        Me.LbSou_hykh.TabIndex = 1
        Me.LbSou_hykh.Text = "原会员编号:"
        Me.LbSou_hykh.Visible = False
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "增加会员"
        '
        'txtknye
        '
        Me.txtknye.BackColor = System.Drawing.SystemColors.Control
        Me.txtknye.Location = New System.Drawing.Point(109, 9)
        Me.txtknye.Name = "txtknye"
        Me.txtknye.ReadOnly = True
        Me.txtknye.Size = New System.Drawing.Size(71, 21)
        Me.txtknye.TabIndex = 0
        Me.txtknye.Text = "10.00"
        Me.txtknye.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "卡内余额:"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lkbyetjb)
        Me.Panel3.Controls.Add(Me.lkblsjr_Qk_Find)
        Me.Panel3.Controls.Add(Me.lkbczmxb)
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Controls.Add(Me.txtJE_SyKyed)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.txtJE_SjYe)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.btncz)
        Me.Panel3.Controls.Add(Me.txtJE_LsWfQk)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.txtJE_Allow_TzXf_Sx)
        Me.Panel3.Controls.Add(Me.txtknye)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Location = New System.Drawing.Point(325, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(294, 205)
        Me.Panel3.TabIndex = 1
        '
        'lkbyetjb
        '
        Me.lkbyetjb.AutoSize = True
        Me.lkbyetjb.Location = New System.Drawing.Point(190, 179)
        Me.lkbyetjb.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkbyetjb.Name = "lkbyetjb"
        Me.lkbyetjb.Size = New System.Drawing.Size(53, 12)
        Me.lkbyetjb.TabIndex = 53
        Me.lkbyetjb.TabStop = True
        Me.lkbyetjb.Text = "余额统计"
        '
        'lkblsjr_Qk_Find
        '
        Me.lkblsjr_Qk_Find.AutoSize = True
        Me.lkblsjr_Qk_Find.Location = New System.Drawing.Point(187, 41)
        Me.lkblsjr_Qk_Find.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkblsjr_Qk_Find.Name = "lkblsjr_Qk_Find"
        Me.lkblsjr_Qk_Find.Size = New System.Drawing.Size(53, 12)
        Me.lkblsjr_Qk_Find.TabIndex = 52
        Me.lkblsjr_Qk_Find.TabStop = True
        Me.lkblsjr_Qk_Find.Text = "欠款明细"
        '
        'lkbczmxb
        '
        Me.lkbczmxb.AutoSize = True
        Me.lkbczmxb.Location = New System.Drawing.Point(126, 179)
        Me.lkbczmxb.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkbczmxb.Name = "lkbczmxb"
        Me.lkbczmxb.Size = New System.Drawing.Size(53, 12)
        Me.lkbczmxb.TabIndex = 51
        Me.lkbczmxb.TabStop = True
        Me.lkbczmxb.Text = "款项变化"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel8.Location = New System.Drawing.Point(7, 116)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(236, 2)
        Me.Panel8.TabIndex = 47
        '
        'txtJE_SyKyed
        '
        Me.txtJE_SyKyed.BackColor = System.Drawing.SystemColors.Control
        Me.txtJE_SyKyed.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtJE_SyKyed.Location = New System.Drawing.Point(109, 125)
        Me.txtJE_SyKyed.Name = "txtJE_SyKyed"
        Me.txtJE_SyKyed.ReadOnly = True
        Me.txtJE_SyKyed.Size = New System.Drawing.Size(71, 21)
        Me.txtJE_SyKyed.TabIndex = 44
        Me.txtJE_SyKyed.Text = "104.00"
        Me.txtJE_SyKyed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.Location = New System.Drawing.Point(12, 130)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(90, 12)
        Me.Label41.TabIndex = 46
        Me.Label41.Text = "剩余可用额度:"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(7, 57)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(236, 2)
        Me.Panel7.TabIndex = 43
        '
        'txtJE_SjYe
        '
        Me.txtJE_SjYe.BackColor = System.Drawing.SystemColors.Control
        Me.txtJE_SjYe.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtJE_SjYe.Location = New System.Drawing.Point(109, 66)
        Me.txtJE_SjYe.Name = "txtJE_SjYe"
        Me.txtJE_SjYe.ReadOnly = True
        Me.txtJE_SjYe.Size = New System.Drawing.Size(71, 21)
        Me.txtJE_SjYe.TabIndex = 40
        Me.txtJE_SjYe.Text = "4.00"
        Me.txtJE_SjYe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label38.Location = New System.Drawing.Point(12, 73)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 12)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "实际余额:"
        '
        'btncz
        '
        Me.btncz.AutoSize = True
        Me.btncz.Location = New System.Drawing.Point(13, 161)
        Me.btncz.Name = "btncz"
        Me.btncz.Size = New System.Drawing.Size(63, 33)
        Me.btncz.TabIndex = 2
        Me.btncz.Text = "充 值"
        Me.btncz.UseVisualStyleBackColor = True
        '
        'txtJE_LsWfQk
        '
        Me.txtJE_LsWfQk.BackColor = System.Drawing.SystemColors.Control
        Me.txtJE_LsWfQk.Location = New System.Drawing.Point(109, 33)
        Me.txtJE_LsWfQk.Name = "txtJE_LsWfQk"
        Me.txtJE_LsWfQk.ReadOnly = True
        Me.txtJE_LsWfQk.Size = New System.Drawing.Size(71, 21)
        Me.txtJE_LsWfQk.TabIndex = 37
        Me.txtJE_LsWfQk.Text = "6.00"
        Me.txtJE_LsWfQk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(12, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 12)
        Me.Label25.TabIndex = 39
        Me.Label25.Text = "零售欠款未付:"
        '
        'txtJE_Allow_TzXf_Sx
        '
        Me.txtJE_Allow_TzXf_Sx.Location = New System.Drawing.Point(109, 91)
        Me.txtJE_Allow_TzXf_Sx.Name = "txtJE_Allow_TzXf_Sx"
        Me.txtJE_Allow_TzXf_Sx.Size = New System.Drawing.Size(71, 21)
        Me.txtJE_Allow_TzXf_Sx.TabIndex = 0
        Me.txtJE_Allow_TzXf_Sx.Text = "100.00"
        Me.txtJE_Allow_TzXf_Sx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 98)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "允许透支上限:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "其它说明:"
        '
        'txtbz
        '
        Me.txtbz.Location = New System.Drawing.Point(73, 41)
        Me.txtbz.Name = "txtbz"
        Me.txtbz.Size = New System.Drawing.Size(211, 46)
        Me.txtbz.TabIndex = 2
        Me.txtbz.Text = ""
        '
        'chknochg
        '
        Me.chknochg.AutoSize = True
        Me.chknochg.Checked = True
        Me.chknochg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chknochg.Location = New System.Drawing.Point(271, 130)
        Me.chknochg.Name = "chknochg"
        Me.chknochg.Size = New System.Drawing.Size(288, 16)
        Me.chknochg.TabIndex = 7
        Me.chknochg.Text = "更改会员时这些信息保持不变，在零售时自动生成"
        Me.chknochg.UseVisualStyleBackColor = True
        '
        'txtsaletotalje
        '
        Me.txtsaletotalje.Location = New System.Drawing.Point(102, 121)
        Me.txtsaletotalje.Name = "txtsaletotalje"
        Me.txtsaletotalje.Size = New System.Drawing.Size(156, 21)
        Me.txtsaletotalje.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 12)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "消费累计金额:"
        '
        'txtMaxJe
        '
        Me.txtMaxJe.Location = New System.Drawing.Point(102, 94)
        Me.txtMaxJe.Name = "txtMaxJe"
        Me.txtMaxJe.Size = New System.Drawing.Size(156, 21)
        Me.txtMaxJe.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(14, 102)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 12)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "最高消费金额:"
        '
        'txtnewsale_rq
        '
        Me.txtnewsale_rq.Location = New System.Drawing.Point(102, 68)
        Me.txtnewsale_rq.Name = "txtnewsale_rq"
        Me.txtnewsale_rq.Size = New System.Drawing.Size(156, 21)
        Me.txtnewsale_rq.TabIndex = 2
        Me.txtnewsale_rq.Text = "2012-12-22 22325325dd"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 12)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "最新消费日期:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(38, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "建卡日期:"
        '
        'txtXfcs_AlreadyUse1
        '
        Me.txtXfcs_AlreadyUse1.Location = New System.Drawing.Point(102, 42)
        Me.txtXfcs_AlreadyUse1.Name = "txtXfcs_AlreadyUse1"
        Me.txtXfcs_AlreadyUse1.Size = New System.Drawing.Size(156, 21)
        Me.txtXfcs_AlreadyUse1.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "消费次数:"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bh_Add_1_ToolStripMenuItem, Me.点击获取新的会员卡号ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(228, 48)
        '
        'bh_Add_1_ToolStripMenuItem
        '
        Me.bh_Add_1_ToolStripMenuItem.Name = "bh_Add_1_ToolStripMenuItem"
        Me.bh_Add_1_ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.bh_Add_1_ToolStripMenuItem.Text = "增加会员后，卡号自动增加1"
        '
        '点击获取新的会员卡号ToolStripMenuItem
        '
        Me.点击获取新的会员卡号ToolStripMenuItem.Name = "点击获取新的会员卡号ToolStripMenuItem"
        Me.点击获取新的会员卡号ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.点击获取新的会员卡号ToolStripMenuItem.Text = "点击:获取新的会员卡号"
        '
        'TabPage_set
        '
        Me.TabPage_set.Controls.Add(Me.Panel12)
        Me.TabPage_set.Controls.Add(Me.chkqtjsje_zf_xz)
        Me.TabPage_set.Controls.Add(Me.Panel4)
        Me.TabPage_set.Controls.Add(Me.chkxfsj)
        Me.TabPage_set.Controls.Add(Me.Panel2)
        Me.TabPage_set.Controls.Add(Me.chkxfcs)
        Me.TabPage_set.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_set.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_set.Name = "TabPage_set"
        Me.TabPage_set.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage_set.Size = New System.Drawing.Size(624, 167)
        Me.TabPage_set.TabIndex = 2
        Me.TabPage_set.Text = "消费设置"
        Me.TabPage_set.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.btnhy_xfsz_bfb_js_xsd)
        Me.Panel12.Controls.Add(Me.Label40)
        Me.Panel12.Controls.Add(Me.Label23)
        Me.Panel12.Controls.Add(Me.Label22)
        Me.Panel12.Controls.Add(Me.nudqtdjsje_zf_bfb_val)
        Me.Panel12.Controls.Add(Me.Label26)
        Me.Panel12.Location = New System.Drawing.Point(382, 32)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(224, 121)
        Me.Panel12.TabIndex = 39
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(14, 64)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(167, 12)
        Me.Label40.TabIndex = 38
        Me.Label40.Text = "表示此卡一次最多只可扣款10%"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(14, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "例值:10 "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 25)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(131, 12)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "零售结算金额的百分比:"
        '
        'nudqtdjsje_zf_bfb_val
        '
        Me.nudqtdjsje_zf_bfb_val.Location = New System.Drawing.Point(151, 18)
        Me.nudqtdjsje_zf_bfb_val.Name = "nudqtdjsje_zf_bfb_val"
        Me.nudqtdjsje_zf_bfb_val.Size = New System.Drawing.Size(58, 21)
        Me.nudqtdjsje_zf_bfb_val.TabIndex = 34
        Me.nudqtdjsje_zf_bfb_val.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 12)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "每次仅能支付"
        '
        'chkqtjsje_zf_xz
        '
        Me.chkqtjsje_zf_xz.AutoSize = True
        Me.chkqtjsje_zf_xz.Location = New System.Drawing.Point(382, 15)
        Me.chkqtjsje_zf_xz.Name = "chkqtjsje_zf_xz"
        Me.chkqtjsje_zf_xz.Size = New System.Drawing.Size(144, 16)
        Me.chkqtjsje_zf_xz.TabIndex = 4
        Me.chkqtjsje_zf_xz.Text = "零售结算限制支付金额"
        Me.chkqtjsje_zf_xz.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.DTPXfsj_End)
        Me.Panel4.Controls.Add(Me.DTPXfsj_Start)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Location = New System.Drawing.Point(193, 32)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(185, 121)
        Me.Panel4.TabIndex = 3
        '
        'DTPXfsj_End
        '
        Me.DTPXfsj_End.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPXfsj_End.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPXfsj_End.Location = New System.Drawing.Point(18, 81)
        Me.DTPXfsj_End.Name = "DTPXfsj_End"
        Me.DTPXfsj_End.Size = New System.Drawing.Size(158, 21)
        Me.DTPXfsj_End.TabIndex = 1
        '
        'DTPXfsj_Start
        '
        Me.DTPXfsj_Start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPXfsj_Start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPXfsj_Start.Location = New System.Drawing.Point(18, 32)
        Me.DTPXfsj_Start.Name = "DTPXfsj_Start"
        Me.DTPXfsj_Start.Size = New System.Drawing.Size(158, 21)
        Me.DTPXfsj_Start.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(7, 64)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 12)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "终止时间:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(7, 14)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 12)
        Me.Label33.TabIndex = 33
        Me.Label33.Text = "起始时间:"
        '
        'chkxfsj
        '
        Me.chkxfsj.AutoSize = True
        Me.chkxfsj.Location = New System.Drawing.Point(193, 15)
        Me.chkxfsj.Name = "chkxfsj"
        Me.chkxfsj.Size = New System.Drawing.Size(156, 16)
        Me.chkxfsj.TabIndex = 2
        Me.chkxfsj.Text = "此卡有固定消费时间限制"
        Me.chkxfsj.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtxfcs_sy)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.txtXfcs_AlreadyUse2)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.txtxfcs)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Location = New System.Drawing.Point(13, 32)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(176, 121)
        Me.Panel2.TabIndex = 1
        '
        'txtxfcs_sy
        '
        Me.txtxfcs_sy.Enabled = False
        Me.txtxfcs_sy.Location = New System.Drawing.Point(100, 69)
        Me.txtxfcs_sy.Name = "txtxfcs_sy"
        Me.txtxfcs_sy.Size = New System.Drawing.Size(62, 21)
        Me.txtxfcs_sy.TabIndex = 2
        Me.txtxfcs_sy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 77)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 12)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "剩余消费次数:"
        '
        'txtXfcs_AlreadyUse2
        '
        Me.txtXfcs_AlreadyUse2.Enabled = False
        Me.txtXfcs_AlreadyUse2.Location = New System.Drawing.Point(100, 40)
        Me.txtXfcs_AlreadyUse2.Name = "txtXfcs_AlreadyUse2"
        Me.txtXfcs_AlreadyUse2.Size = New System.Drawing.Size(62, 21)
        Me.txtXfcs_AlreadyUse2.TabIndex = 1
        Me.txtXfcs_AlreadyUse2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(23, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 12)
        Me.Label28.TabIndex = 36
        Me.Label28.Text = "已消费次数:"
        '
        'txtxfcs
        '
        Me.txtxfcs.Location = New System.Drawing.Point(100, 12)
        Me.txtxfcs.Name = "txtxfcs"
        Me.txtxfcs.Size = New System.Drawing.Size(62, 21)
        Me.txtxfcs.TabIndex = 0
        Me.txtxfcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 12)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "允许消费次数:"
        '
        'chkxfcs
        '
        Me.chkxfcs.AutoSize = True
        Me.chkxfcs.Location = New System.Drawing.Point(13, 15)
        Me.chkxfcs.Name = "chkxfcs"
        Me.chkxfcs.Size = New System.Drawing.Size(132, 16)
        Me.chkxfcs.TabIndex = 0
        Me.chkxfcs.Text = "此卡有消费次数限制"
        Me.chkxfcs.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(165, 95)
        Me.DGV.TabIndex = 1
        '
        'Chkxgsp
        '
        Me.Chkxgsp.AutoSize = True
        Me.Chkxgsp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Chkxgsp.Location = New System.Drawing.Point(12, 6)
        Me.Chkxgsp.Name = "Chkxgsp"
        Me.Chkxgsp.Size = New System.Drawing.Size(154, 16)
        Me.Chkxgsp.TabIndex = 4
        Me.Chkxgsp.Text = "此卡只限购买以下商品"
        Me.Chkxgsp.UseVisualStyleBackColor = True
        '
        'TabPage_jf
        '
        Me.TabPage_jf.Controls.Add(Me.DGVhyjfmx)
        Me.TabPage_jf.Controls.Add(Me.Panel10)
        Me.TabPage_jf.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_jf.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_jf.Name = "TabPage_jf"
        Me.TabPage_jf.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage_jf.Size = New System.Drawing.Size(624, 167)
        Me.TabPage_jf.TabIndex = 1
        Me.TabPage_jf.Text = "积分情况"
        Me.TabPage_jf.UseVisualStyleBackColor = True
        '
        'DGVhyjfmx
        '
        Me.DGVhyjfmx.AllowDrop = True
        Me.DGVhyjfmx.AllowUserToAddRows = False
        Me.DGVhyjfmx.AllowUserToDeleteRows = False
        Me.DGVhyjfmx.AllowUserToOrderColumns = True
        Me.DGVhyjfmx.AllowUserToResizeRows = False
        Me.DGVhyjfmx.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGVhyjfmx.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVhyjfmx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVhyjfmx.Location = New System.Drawing.Point(2, 60)
        Me.DGVhyjfmx.Name = "DGVhyjfmx"
        Me.DGVhyjfmx.ReadOnly = True
        Me.DGVhyjfmx.RowTemplate.Height = 23
        Me.DGVhyjfmx.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVhyjfmx.Size = New System.Drawing.Size(620, 105)
        Me.DGVhyjfmx.TabIndex = 604
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.txtljjf)
        Me.Panel10.Controls.Add(Me.Label51)
        Me.Panel10.Controls.Add(Me.lkbjfmxb)
        Me.Panel10.Controls.Add(Me.lkbjfhzb)
        Me.Panel10.Controls.Add(Me.btnjf_canceluse)
        Me.Panel10.Controls.Add(Me.btnjf_add)
        Me.Panel10.Controls.Add(Me.btnjf_use)
        Me.Panel10.Controls.Add(Me.txtjfds)
        Me.Panel10.Controls.Add(Me.Label24)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(2, 2)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(620, 58)
        Me.Panel10.TabIndex = 603
        '
        'txtljjf
        '
        Me.txtljjf.BackColor = System.Drawing.SystemColors.Control
        Me.txtljjf.Location = New System.Drawing.Point(87, 11)
        Me.txtljjf.Name = "txtljjf"
        Me.txtljjf.ReadOnly = True
        Me.txtljjf.Size = New System.Drawing.Size(82, 21)
        Me.txtljjf.TabIndex = 608
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(22, 18)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(59, 12)
        Me.Label51.TabIndex = 609
        Me.Label51.Text = "累计积分:"
        '
        'lkbjfmxb
        '
        Me.lkbjfmxb.AutoSize = True
        Me.lkbjfmxb.Location = New System.Drawing.Point(529, 40)
        Me.lkbjfmxb.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkbjfmxb.Name = "lkbjfmxb"
        Me.lkbjfmxb.Size = New System.Drawing.Size(65, 12)
        Me.lkbjfmxb.TabIndex = 607
        Me.lkbjfmxb.TabStop = True
        Me.lkbjfmxb.Text = "积分明细表"
        '
        'lkbjfhzb
        '
        Me.lkbjfhzb.AutoSize = True
        Me.lkbjfhzb.Location = New System.Drawing.Point(455, 40)
        Me.lkbjfhzb.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkbjfhzb.Name = "lkbjfhzb"
        Me.lkbjfhzb.Size = New System.Drawing.Size(65, 12)
        Me.lkbjfhzb.TabIndex = 606
        Me.lkbjfhzb.TabStop = True
        Me.lkbjfhzb.Text = "积分汇总表"
        '
        'btnjf_canceluse
        '
        Me.btnjf_canceluse.AutoSize = True
        Me.btnjf_canceluse.Location = New System.Drawing.Point(522, 8)
        Me.btnjf_canceluse.Name = "btnjf_canceluse"
        Me.btnjf_canceluse.Size = New System.Drawing.Size(75, 26)
        Me.btnjf_canceluse.TabIndex = 3
        Me.btnjf_canceluse.Text = "撤消使用"
        Me.btnjf_canceluse.UseVisualStyleBackColor = True
        '
        'btnjf_add
        '
        Me.btnjf_add.AutoSize = True
        Me.btnjf_add.Location = New System.Drawing.Point(360, 8)
        Me.btnjf_add.Name = "btnjf_add"
        Me.btnjf_add.Size = New System.Drawing.Size(75, 26)
        Me.btnjf_add.TabIndex = 1
        Me.btnjf_add.Text = "增加积分"
        Me.btnjf_add.UseVisualStyleBackColor = True
        '
        'btnjf_use
        '
        Me.btnjf_use.AutoSize = True
        Me.btnjf_use.Location = New System.Drawing.Point(441, 8)
        Me.btnjf_use.Name = "btnjf_use"
        Me.btnjf_use.Size = New System.Drawing.Size(75, 26)
        Me.btnjf_use.TabIndex = 2
        Me.btnjf_use.Text = "使用积分"
        Me.btnjf_use.UseVisualStyleBackColor = True
        '
        'txtjfds
        '
        Me.txtjfds.BackColor = System.Drawing.SystemColors.Control
        Me.txtjfds.Location = New System.Drawing.Point(264, 11)
        Me.txtjfds.Name = "txtjfds"
        Me.txtjfds.ReadOnly = True
        Me.txtjfds.Size = New System.Drawing.Size(82, 21)
        Me.txtjfds.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(199, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 602
        Me.Label24.Text = "可用积分:"
        '
        'TabPage_xf
        '
        Me.TabPage_xf.Controls.Add(Me.lkbgwmx)
        Me.TabPage_xf.Controls.Add(Me.lkbgwhz_sp)
        Me.TabPage_xf.Controls.Add(Me.lkbgwhz_hy)
        Me.TabPage_xf.Controls.Add(Me.DTPcreat_rq)
        Me.TabPage_xf.Controls.Add(Me.chknochg)
        Me.TabPage_xf.Controls.Add(Me.txtsaletotalje)
        Me.TabPage_xf.Controls.Add(Me.Label11)
        Me.TabPage_xf.Controls.Add(Me.txtMaxJe)
        Me.TabPage_xf.Controls.Add(Me.Label20)
        Me.TabPage_xf.Controls.Add(Me.txtnewsale_rq)
        Me.TabPage_xf.Controls.Add(Me.Label6)
        Me.TabPage_xf.Controls.Add(Me.Label8)
        Me.TabPage_xf.Controls.Add(Me.txtXfcs_AlreadyUse1)
        Me.TabPage_xf.Controls.Add(Me.Label9)
        Me.TabPage_xf.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_xf.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_xf.Name = "TabPage_xf"
        Me.TabPage_xf.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage_xf.Size = New System.Drawing.Size(624, 167)
        Me.TabPage_xf.TabIndex = 0
        Me.TabPage_xf.Text = "消费情况"
        Me.TabPage_xf.UseVisualStyleBackColor = True
        '
        'lkbgwmx
        '
        Me.lkbgwmx.AutoSize = True
        Me.lkbgwmx.Location = New System.Drawing.Point(498, 24)
        Me.lkbgwmx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkbgwmx.Name = "lkbgwmx"
        Me.lkbgwmx.Size = New System.Drawing.Size(65, 12)
        Me.lkbgwmx.TabIndex = 59
        Me.lkbgwmx.TabStop = True
        Me.lkbgwmx.Text = "购物明细表"
        '
        'lkbgwhz_sp
        '
        Me.lkbgwhz_sp.AutoSize = True
        Me.lkbgwhz_sp.Location = New System.Drawing.Point(386, 24)
        Me.lkbgwhz_sp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkbgwhz_sp.Name = "lkbgwhz_sp"
        Me.lkbgwhz_sp.Size = New System.Drawing.Size(107, 12)
        Me.lkbgwhz_sp.TabIndex = 58
        Me.lkbgwhz_sp.TabStop = True
        Me.lkbgwhz_sp.Text = "购物汇总_商品统计"
        '
        'lkbgwhz_hy
        '
        Me.lkbgwhz_hy.AutoSize = True
        Me.lkbgwhz_hy.Location = New System.Drawing.Point(274, 24)
        Me.lkbgwhz_hy.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lkbgwhz_hy.Name = "lkbgwhz_hy"
        Me.lkbgwhz_hy.Size = New System.Drawing.Size(107, 12)
        Me.lkbgwhz_hy.TabIndex = 57
        Me.lkbgwhz_hy.TabStop = True
        Me.lkbgwhz_hy.Text = "购物汇总_会员统计"
        '
        'DTPcreat_rq
        '
        Me.DTPcreat_rq.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPcreat_rq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPcreat_rq.Location = New System.Drawing.Point(103, 15)
        Me.DTPcreat_rq.Name = "DTPcreat_rq"
        Me.DTPcreat_rq.Size = New System.Drawing.Size(156, 21)
        Me.DTPcreat_rq.TabIndex = 0
        '
        'tab
        '
        Me.tab.Controls.Add(Me.TabPage_xf)
        Me.tab.Controls.Add(Me.TabPage_jf)
        Me.tab.Controls.Add(Me.TabPage_set)
        Me.tab.Controls.Add(Me.TabPage_xgsp)
        Me.tab.Controls.Add(Me.TabPage_wxhy)
        Me.tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab.Location = New System.Drawing.Point(0, 380)
        Me.tab.Margin = New System.Windows.Forms.Padding(2)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(632, 193)
        Me.tab.TabIndex = 7
        '
        'TabPage_xgsp
        '
        Me.TabPage_xgsp.Controls.Add(Me.panxgsp_win)
        Me.TabPage_xgsp.Controls.Add(Me.Panel11)
        Me.TabPage_xgsp.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_xgsp.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_xgsp.Name = "TabPage_xgsp"
        Me.TabPage_xgsp.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage_xgsp.Size = New System.Drawing.Size(624, 167)
        Me.TabPage_xgsp.TabIndex = 3
        Me.TabPage_xgsp.Text = "商品限购"
        Me.TabPage_xgsp.UseVisualStyleBackColor = True
        '
        'panxgsp_win
        '
        Me.panxgsp_win.Controls.Add(Me.Panxgsp_lb)
        Me.panxgsp_win.Controls.Add(Me.Panxgsp_sp)
        Me.panxgsp_win.Controls.Add(Me.Panxgsp_type)
        Me.panxgsp_win.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panxgsp_win.Location = New System.Drawing.Point(2, 28)
        Me.panxgsp_win.Name = "panxgsp_win"
        Me.panxgsp_win.Size = New System.Drawing.Size(620, 137)
        Me.panxgsp_win.TabIndex = 780
        '
        'Panxgsp_lb
        '
        Me.Panxgsp_lb.Controls.Add(Me.dgvxgsp_lb)
        Me.Panxgsp_lb.Controls.Add(Me.Panel14)
        Me.Panxgsp_lb.Location = New System.Drawing.Point(274, 35)
        Me.Panxgsp_lb.Name = "Panxgsp_lb"
        Me.Panxgsp_lb.Size = New System.Drawing.Size(271, 91)
        Me.Panxgsp_lb.TabIndex = 782
        '
        'dgvxgsp_lb
        '
        Me.dgvxgsp_lb.AllowUserToAddRows = False
        Me.dgvxgsp_lb.AllowUserToDeleteRows = False
        Me.dgvxgsp_lb.AllowUserToResizeRows = False
        Me.dgvxgsp_lb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvxgsp_lb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvxgsp_lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvxgsp_lb.Location = New System.Drawing.Point(0, 0)
        Me.dgvxgsp_lb.Name = "dgvxgsp_lb"
        Me.dgvxgsp_lb.ReadOnly = True
        Me.dgvxgsp_lb.RowHeadersVisible = False
        Me.dgvxgsp_lb.RowTemplate.Height = 23
        Me.dgvxgsp_lb.Size = New System.Drawing.Size(178, 91)
        Me.dgvxgsp_lb.TabIndex = 776
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.btnxgsp_lb_select_allrow)
        Me.Panel14.Controls.Add(Me.btnxgsp_lb_select_fx)
        Me.Panel14.Controls.Add(Me.btnxgsp_lb_select_cancel)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(178, 0)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(93, 91)
        Me.Panel14.TabIndex = 777
        '
        'btnxgsp_lb_select_allrow
        '
        Me.btnxgsp_lb_select_allrow.AutoSize = True
        Me.btnxgsp_lb_select_allrow.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnxgsp_lb_select_allrow.Location = New System.Drawing.Point(0, 4)
        Me.btnxgsp_lb_select_allrow.Name = "btnxgsp_lb_select_allrow"
        Me.btnxgsp_lb_select_allrow.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_lb_select_allrow.TabIndex = 0
        Me.btnxgsp_lb_select_allrow.Text = "选取所有行"
        Me.btnxgsp_lb_select_allrow.UseVisualStyleBackColor = True
        '
        'btnxgsp_lb_select_fx
        '
        Me.btnxgsp_lb_select_fx.AutoSize = True
        Me.btnxgsp_lb_select_fx.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnxgsp_lb_select_fx.Location = New System.Drawing.Point(0, 33)
        Me.btnxgsp_lb_select_fx.Name = "btnxgsp_lb_select_fx"
        Me.btnxgsp_lb_select_fx.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_lb_select_fx.TabIndex = 1
        Me.btnxgsp_lb_select_fx.Text = "反向选取"
        Me.btnxgsp_lb_select_fx.UseVisualStyleBackColor = True
        '
        'btnxgsp_lb_select_cancel
        '
        Me.btnxgsp_lb_select_cancel.AutoSize = True
        Me.btnxgsp_lb_select_cancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnxgsp_lb_select_cancel.Location = New System.Drawing.Point(0, 62)
        Me.btnxgsp_lb_select_cancel.Name = "btnxgsp_lb_select_cancel"
        Me.btnxgsp_lb_select_cancel.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_lb_select_cancel.TabIndex = 2
        Me.btnxgsp_lb_select_cancel.Text = "取消所有选取"
        Me.btnxgsp_lb_select_cancel.UseVisualStyleBackColor = True
        '
        'Panxgsp_sp
        '
        Me.Panxgsp_sp.Controls.Add(Me.DGV)
        Me.Panxgsp_sp.Controls.Add(Me.Panel6)
        Me.Panxgsp_sp.Location = New System.Drawing.Point(9, 33)
        Me.Panxgsp_sp.Name = "Panxgsp_sp"
        Me.Panxgsp_sp.Size = New System.Drawing.Size(258, 95)
        Me.Panxgsp_sp.TabIndex = 781
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btmxgsp_add)
        Me.Panel6.Controls.Add(Me.btnxgsp_del)
        Me.Panel6.Controls.Add(Me.btnxgsp_cls)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(165, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(93, 95)
        Me.Panel6.TabIndex = 2
        '
        'btmxgsp_add
        '
        Me.btmxgsp_add.AutoSize = True
        Me.btmxgsp_add.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btmxgsp_add.Location = New System.Drawing.Point(0, 8)
        Me.btmxgsp_add.Name = "btmxgsp_add"
        Me.btmxgsp_add.Size = New System.Drawing.Size(93, 29)
        Me.btmxgsp_add.TabIndex = 0
        Me.btmxgsp_add.Text = "增加限购商品"
        Me.btmxgsp_add.UseVisualStyleBackColor = True
        '
        'btnxgsp_del
        '
        Me.btnxgsp_del.AutoSize = True
        Me.btnxgsp_del.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnxgsp_del.Location = New System.Drawing.Point(0, 37)
        Me.btnxgsp_del.Name = "btnxgsp_del"
        Me.btnxgsp_del.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_del.TabIndex = 1
        Me.btnxgsp_del.Text = "删除限购商品"
        Me.btnxgsp_del.UseVisualStyleBackColor = True
        '
        'btnxgsp_cls
        '
        Me.btnxgsp_cls.AutoSize = True
        Me.btnxgsp_cls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnxgsp_cls.Location = New System.Drawing.Point(0, 66)
        Me.btnxgsp_cls.Name = "btnxgsp_cls"
        Me.btnxgsp_cls.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_cls.TabIndex = 2
        Me.btnxgsp_cls.Text = "表格清空"
        Me.btnxgsp_cls.UseVisualStyleBackColor = True
        '
        'Panxgsp_type
        '
        Me.Panxgsp_type.Controls.Add(Me.Optxgsp_lb)
        Me.Panxgsp_type.Controls.Add(Me.Optxgsp_sp)
        Me.Panxgsp_type.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panxgsp_type.Location = New System.Drawing.Point(0, 0)
        Me.Panxgsp_type.Name = "Panxgsp_type"
        Me.Panxgsp_type.Size = New System.Drawing.Size(620, 27)
        Me.Panxgsp_type.TabIndex = 780
        '
        'Optxgsp_lb
        '
        Me.Optxgsp_lb.AutoSize = True
        Me.Optxgsp_lb.Location = New System.Drawing.Point(139, 6)
        Me.Optxgsp_lb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxgsp_lb.Name = "Optxgsp_lb"
        Me.Optxgsp_lb.Size = New System.Drawing.Size(95, 16)
        Me.Optxgsp_lb.TabIndex = 779
        Me.Optxgsp_lb.Text = "指定商品类别"
        Me.Optxgsp_lb.UseVisualStyleBackColor = True
        '
        'Optxgsp_sp
        '
        Me.Optxgsp_sp.AutoSize = True
        Me.Optxgsp_sp.Checked = True
        Me.Optxgsp_sp.Location = New System.Drawing.Point(31, 6)
        Me.Optxgsp_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxgsp_sp.Name = "Optxgsp_sp"
        Me.Optxgsp_sp.Size = New System.Drawing.Size(95, 16)
        Me.Optxgsp_sp.TabIndex = 778
        Me.Optxgsp_sp.TabStop = True
        Me.Optxgsp_sp.Text = "指定商品明细"
        Me.Optxgsp_sp.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.Chkxgsp)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(2, 2)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(620, 26)
        Me.Panel11.TabIndex = 0
        '
        'TabPage_wxhy
        '
        Me.TabPage_wxhy.Controls.Add(Me.Label50)
        Me.TabPage_wxhy.Controls.Add(Me.txtfwh_openid)
        Me.TabPage_wxhy.Controls.Add(Me.Label49)
        Me.TabPage_wxhy.Controls.Add(Me.txtwxsession_key)
        Me.TabPage_wxhy.Controls.Add(Me.Label15)
        Me.TabPage_wxhy.Controls.Add(Me.Label21)
        Me.TabPage_wxhy.Controls.Add(Me.chkwxhy)
        Me.TabPage_wxhy.Controls.Add(Me.txtwxopenid)
        Me.TabPage_wxhy.Controls.Add(Me.Label18)
        Me.TabPage_wxhy.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_wxhy.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_wxhy.Name = "TabPage_wxhy"
        Me.TabPage_wxhy.Size = New System.Drawing.Size(624, 167)
        Me.TabPage_wxhy.TabIndex = 4
        Me.TabPage_wxhy.Text = "微信会员"
        Me.TabPage_wxhy.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(294, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(257, 12)
        Me.Label50.TabIndex = 702
        Me.Label50.Text = "这是会员关注商家公众号，推送消息、自动查询"
        '
        'txtfwh_openid
        '
        Me.txtfwh_openid.Location = New System.Drawing.Point(92, 9)
        Me.txtfwh_openid.Name = "txtfwh_openid"
        Me.txtfwh_openid.Size = New System.Drawing.Size(196, 21)
        Me.txtfwh_openid.TabIndex = 700
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(13, 16)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(71, 12)
        Me.Label49.TabIndex = 701
        Me.Label49.Text = "fwh_openid:"
        '
        'txtwxsession_key
        '
        Me.txtwxsession_key.Location = New System.Drawing.Point(92, 97)
        Me.txtwxsession_key.Name = "txtwxsession_key"
        Me.txtwxsession_key.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtwxsession_key.Size = New System.Drawing.Size(234, 21)
        Me.txtwxsession_key.TabIndex = 697
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 12)
        Me.Label15.TabIndex = 698
        Me.Label15.Text = "微信key:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(10, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(251, 12)
        Me.Label21.TabIndex = 690
        Me.Label21.Text = "一般情况不需要维护此项信息,由系统自动更新"
        '
        'chkwxhy
        '
        Me.chkwxhy.AutoSize = True
        Me.chkwxhy.Location = New System.Drawing.Point(15, 44)
        Me.chkwxhy.Name = "chkwxhy"
        Me.chkwxhy.Size = New System.Drawing.Size(72, 16)
        Me.chkwxhy.TabIndex = 687
        Me.chkwxhy.Text = "微信会员"
        Me.chkwxhy.UseVisualStyleBackColor = True
        '
        'txtwxopenid
        '
        Me.txtwxopenid.Location = New System.Drawing.Point(92, 67)
        Me.txtwxopenid.Name = "txtwxopenid"
        Me.txtwxopenid.Size = New System.Drawing.Size(234, 21)
        Me.txtwxopenid.TabIndex = 688
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 12)
        Me.Label18.TabIndex = 689
        Me.Label18.Text = "微信openid:"
        '
        'Paninfo
        '
        Me.Paninfo.Controls.Add(Me.Panel15)
        Me.Paninfo.Controls.Add(Me.Panel9)
        Me.Paninfo.Controls.Add(Me.Panel1)
        Me.Paninfo.Controls.Add(Me.Panel3)
        Me.Paninfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.Paninfo.Location = New System.Drawing.Point(0, 8)
        Me.Paninfo.Margin = New System.Windows.Forms.Padding(2)
        Me.Paninfo.Name = "Paninfo"
        Me.Paninfo.Size = New System.Drawing.Size(632, 372)
        Me.Paninfo.TabIndex = 0
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.cmbbj)
        Me.Panel15.Controls.Add(Me.Label47)
        Me.Panel15.Controls.Add(Me.cmbxx)
        Me.Panel15.Controls.Add(Me.Label44)
        Me.Panel15.Controls.Add(Me.cmbnj)
        Me.Panel15.Controls.Add(Me.Label46)
        Me.Panel15.Location = New System.Drawing.Point(325, 313)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(294, 49)
        Me.Panel15.TabIndex = 683
        '
        'cmbbj
        '
        Me.cmbbj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbbj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbj.FormattingEnabled = True
        Me.cmbbj.Location = New System.Drawing.Point(194, 24)
        Me.cmbbj.Name = "cmbbj"
        Me.cmbbj.Size = New System.Drawing.Size(86, 20)
        Me.cmbbj.TabIndex = 2
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(192, 6)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(35, 12)
        Me.Label47.TabIndex = 688
        Me.Label47.Text = "班级:"
        '
        'cmbxx
        '
        Me.cmbxx.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbxx.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbxx.FormattingEnabled = True
        Me.cmbxx.Location = New System.Drawing.Point(5, 24)
        Me.cmbxx.Name = "cmbxx"
        Me.cmbxx.Size = New System.Drawing.Size(86, 20)
        Me.cmbxx.TabIndex = 0
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(5, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(35, 12)
        Me.Label44.TabIndex = 684
        Me.Label44.Text = "学校:"
        '
        'cmbnj
        '
        Me.cmbnj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbnj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbnj.FormattingEnabled = True
        Me.cmbnj.Location = New System.Drawing.Point(99, 24)
        Me.cmbnj.Name = "cmbnj"
        Me.cmbnj.Size = New System.Drawing.Size(86, 20)
        Me.cmbnj.TabIndex = 1
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(97, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(35, 12)
        Me.Label46.TabIndex = 686
        Me.Label46.Text = "年级:"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.optpass_input)
        Me.Panel9.Controls.Add(Me.optpass_dx)
        Me.Panel9.Controls.Add(Me.txtbz)
        Me.Panel9.Controls.Add(Me.Label17)
        Me.Panel9.Controls.Add(Me.txtpass)
        Me.Panel9.Location = New System.Drawing.Point(325, 214)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(293, 95)
        Me.Panel9.TabIndex = 682
        '
        'optpass_input
        '
        Me.optpass_input.AutoSize = True
        Me.optpass_input.Checked = True
        Me.optpass_input.Location = New System.Drawing.Point(95, 13)
        Me.optpass_input.Margin = New System.Windows.Forms.Padding(2)
        Me.optpass_input.Name = "optpass_input"
        Me.optpass_input.Size = New System.Drawing.Size(71, 16)
        Me.optpass_input.TabIndex = 683
        Me.optpass_input.TabStop = True
        Me.optpass_input.Text = "密码验证"
        Me.optpass_input.UseVisualStyleBackColor = True
        '
        'optpass_dx
        '
        Me.optpass_dx.AutoSize = True
        Me.optpass_dx.Enabled = False
        Me.optpass_dx.Location = New System.Drawing.Point(13, 13)
        Me.optpass_dx.Margin = New System.Windows.Forms.Padding(2)
        Me.optpass_dx.Name = "optpass_dx"
        Me.optpass_dx.Size = New System.Drawing.Size(71, 16)
        Me.optpass_dx.TabIndex = 0
        Me.optpass_dx.Text = "短信验证"
        Me.optpass_dx.UseVisualStyleBackColor = True
        '
        'btnhy_xfsz_bfb_js_xsd
        '
        Me.btnhy_xfsz_bfb_js_xsd.AutoSize = True
        Me.btnhy_xfsz_bfb_js_xsd.Location = New System.Drawing.Point(16, 83)
        Me.btnhy_xfsz_bfb_js_xsd.Name = "btnhy_xfsz_bfb_js_xsd"
        Me.btnhy_xfsz_bfb_js_xsd.Size = New System.Drawing.Size(111, 33)
        Me.btnhy_xfsz_bfb_js_xsd.TabIndex = 40
        Me.btnhy_xfsz_bfb_js_xsd.Text = "设置结算取值精度"
        Me.btnhy_xfsz_bfb_js_xsd.UseVisualStyleBackColor = True
        '
        'frmhyxx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(632, 615)
        Me.Controls.Add(Me.tab)
        Me.Controls.Add(Me.Panbtn)
        Me.Controls.Add(Me.Paninfo)
        Me.Controls.Add(Me.Panel5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmhyxx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panbtn.ResumeLayout(False)
        Me.Panbtn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.NUDsr_day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDsr_month, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDsr_year, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage_set.ResumeLayout(False)
        Me.TabPage_set.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.nudqtdjsje_zf_bfb_val, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_jf.ResumeLayout(False)
        CType(Me.DGVhyjfmx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage_xf.ResumeLayout(False)
        Me.TabPage_xf.PerformLayout()
        Me.tab.ResumeLayout(False)
        Me.TabPage_xgsp.ResumeLayout(False)
        Me.panxgsp_win.ResumeLayout(False)
        Me.Panxgsp_lb.ResumeLayout(False)
        CType(Me.dgvxgsp_lb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panxgsp_sp.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panxgsp_type.ResumeLayout(False)
        Me.Panxgsp_type.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.TabPage_wxhy.ResumeLayout(False)
        Me.TabPage_wxhy.PerformLayout()
        Me.Paninfo.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
