Partial Class frmqt
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmqt))
        Me.txthjsl = New System.Windows.Forms.TextBox()
        Me.txthjyhje = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txthjMy = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txthjspzl = New System.Windows.Forms.TextBox()
        Me.txthjje = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbjsfs_mc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnJs_Cash = New System.Windows.Forms.Button()
        Me.pantop = New System.Windows.Forms.Panel()
        Me.PanHeader2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lbhy_info = New System.Windows.Forms.Label()
        Me.lbUp_Dj_info_And_Jygq = New System.Windows.Forms.Label()
        Me.lbhykh = New System.Windows.Forms.Label()
        Me.LBHY = New System.Windows.Forms.Label()
        Me.PanHeader3 = New System.Windows.Forms.Panel()
        Me.lbggxx = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanHeader4 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel_Btn = New System.Windows.Forms.FlowLayoutPanel()
        Me.btndoc_find = New System.Windows.Forms.Button()
        Me.BtnChg_ZD_Je = New System.Windows.Forms.Button()
        Me.btnhjje_del_xsd = New System.Windows.Forms.Button()
        Me.btnjyzk = New System.Windows.Forms.Button()
        Me.btnqxjy = New System.Windows.Forms.Button()
        Me.btndpzk = New System.Windows.Forms.Button()
        Me.btnchgSL = New System.Windows.Forms.Button()
        Me.btndel = New System.Windows.Forms.Button()
        Me.btnhyk = New System.Windows.Forms.Button()
        Me.BtnZsSp = New System.Windows.Forms.Button()
        Me.BtnTh_SOu_Djbh = New System.Windows.Forms.Button()
        Me.btnOpenCash = New System.Windows.Forms.Button()
        Me.btnjygq = New System.Windows.Forms.Button()
        Me.btnjytc = New System.Windows.Forms.Button()
        Me.BtnCj = New System.Windows.Forms.Button()
        Me.BtnRj = New System.Windows.Forms.Button()
        Me.BtnChg_Gh = New System.Windows.Forms.Button()
        Me.BtnRe_Prn = New System.Windows.Forms.Button()
        Me.btnLock_Screen = New System.Windows.Forms.Button()
        Me.BtnHy_Lsqk_Js = New System.Windows.Forms.Button()
        Me.BtnSjyd_new = New System.Windows.Forms.Button()
        Me.BtnSjyd_Qbook = New System.Windows.Forms.Button()
        Me.BtnSelectHD = New System.Windows.Forms.Button()
        Me.BtnUseHyJf = New System.Windows.Forms.Button()
        Me.BtnAddHy = New System.Windows.Forms.Button()
        Me.Btnaddsp = New System.Windows.Forms.Button()
        Me.BtnComputer = New System.Windows.Forms.Button()
        Me.BtnIn_Sp = New System.Windows.Forms.Button()
        Me.BtnLsjr_Find = New System.Windows.Forms.Button()
        Me.BtnCrjjr_Find = New System.Windows.Forms.Button()
        Me.BtnJbbb = New System.Windows.Forms.Button()
        Me.BtnSet_Wjsb = New System.Windows.Forms.Button()
        Me.BtnSet_Para = New System.Windows.Forms.Button()
        Me.BtnHy_CZ = New System.Windows.Forms.Button()
        Me.BtnHy_Chg_pass = New System.Windows.Forms.Button()
        Me.BtnSet_Table = New System.Windows.Forms.Button()
        Me.btnother = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.Panselect = New System.Windows.Forms.Panel()
        Me.PanBz = New System.Windows.Forms.Panel()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.LBDJBZ = New System.Windows.Forms.Label()
        Me.PanYwy = New System.Windows.Forms.Panel()
        Me.cmbywy = New System.Windows.Forms.ComboBox()
        Me.LBYWY = New System.Windows.Forms.Label()
        Me.PanCk = New System.Windows.Forms.Panel()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.LBCK = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkTouchScreen = New System.Windows.Forms.CheckBox()
        Me.txtsl = New System.Windows.Forms.TextBox()
        Me.chkprn = New System.Windows.Forms.CheckBox()
        Me.chkdefault_sl = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PanInput_hjqt = New System.Windows.Forms.Panel()
        Me.PanInput_hjje = New System.Windows.Forms.Panel()
        Me.Panywlx = New System.Windows.Forms.Panel()
        Me.optth = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.optxs = New System.Windows.Forms.RadioButton()
        Me.lbjqbh = New System.Windows.Forms.Label()
        Me.txtdjbh = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtgh = New System.Windows.Forms.Label()
        Me.txtStoreName = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txthjtcje = New System.Windows.Forms.TextBox()
        Me.txthjcbje = New System.Windows.Forms.TextBox()
        Me.txthjje_sou = New System.Windows.Forms.TextBox()
        Me.txtjyzk = New System.Windows.Forms.TextBox()
        Me.dgvprn = New System.Windows.Forms.DataGridView()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtbhtm = New System.Windows.Forms.TextBox()
        Me.LBBHTM = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuJs_Cash = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuDoc_Find = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuChg_ZD_Je = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnuhjje_del_xsd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnujyzk = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuqxjy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnudpzk = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuChgSL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnudel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuHyk = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuZsSp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNUTh_SOu_Djbh = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOpenCash = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuJygq = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnujytc = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCj = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRj = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSjyd_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSjyd_Qbook = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuChg_GH = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuRe_Prn = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLock_Screen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuHy_Lsqk_Js = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuUseHyJf = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuAddHy = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuHy_CZ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuHy_Chg_Pass = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnuaddsp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSelectHd = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuComputer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuIn_SP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuLsjr_Find = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuCrjjr_Find = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuJbbb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuset_gsxx = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSet_Wjsb = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSet_Para = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSet_Table = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrnSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSet_Offlinesale = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOfflineSale_Upload = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOfflineSale_Down = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSys_Rec = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSoft_Update = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanInput_sp = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbkcsl = New System.Windows.Forms.Label()
        Me.LBBHTM_Get_Focus = New System.Windows.Forms.Label()
        Me.PanInput = New System.Windows.Forms.Panel()
        Me.btnwmsp = New System.Windows.Forms.Button()
        Me.PanMain = New System.Windows.Forms.Panel()
        Me.lbmain = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_In_Sp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.从txt文件导入ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.从Excel文件导入ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.从txt文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从Excel文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_time = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_OfflineSale = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer_Sp = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutDoc = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutDocSPLBmin = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutDocSPLBmax = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtcpbh = New System.Windows.Forms.TextBox()
        Me.chklike = New System.Windows.Forms.CheckBox()
        Me.btnminlb_left = New System.Windows.Forms.Button()
        Me.btnmaxlb_left = New System.Windows.Forms.Button()
        Me.btndoc_down = New System.Windows.Forms.Button()
        Me.btndoc_up = New System.Windows.Forms.Button()
        Me.btnminlb_right = New System.Windows.Forms.Button()
        Me.btnmaxlb_right = New System.Windows.Forms.Button()
        Me.BtnFindSp = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timerqt2_disp_GG = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer_GD_disp = New System.Windows.Forms.Timer(Me.components)
        Me.pantop.SuspendLayout()
        Me.PanHeader2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanHeader3.SuspendLayout()
        Me.PanHeader4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.FlowLayoutPanel_Btn.SuspendLayout()
        Me.Panselect.SuspendLayout()
        Me.PanBz.SuspendLayout()
        Me.PanYwy.SuspendLayout()
        Me.PanCk.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PanInput_hjqt.SuspendLayout()
        Me.PanInput_hjje.SuspendLayout()
        Me.Panywlx.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvprn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PanInput_sp.SuspendLayout()
        Me.PanInput.SuspendLayout()
        Me.PanMain.SuspendLayout()
        Me.ContextMenuStrip_In_Sp.SuspendLayout()
        CType(Me.SplitContainer_Sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_Sp.Panel1.SuspendLayout()
        Me.SplitContainer_Sp.Panel2.SuspendLayout()
        Me.SplitContainer_Sp.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txthjsl
        '
        Me.txthjsl.BackColor = System.Drawing.Color.LightGray
        Me.txthjsl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthjsl.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold)
        Me.txthjsl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txthjsl.Location = New System.Drawing.Point(64, 9)
        Me.txthjsl.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjsl.Name = "txthjsl"
        Me.txthjsl.ReadOnly = True
        Me.txthjsl.Size = New System.Drawing.Size(61, 22)
        Me.txthjsl.TabIndex = 29
        Me.txthjsl.Text = "120"
        '
        'txthjyhje
        '
        Me.txthjyhje.BackColor = System.Drawing.Color.LightGray
        Me.txthjyhje.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthjyhje.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold)
        Me.txthjyhje.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txthjyhje.Location = New System.Drawing.Point(203, 35)
        Me.txthjyhje.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjyhje.Name = "txthjyhje"
        Me.txthjyhje.ReadOnly = True
        Me.txthjyhje.Size = New System.Drawing.Size(92, 22)
        Me.txthjyhje.TabIndex = 726
        Me.txthjyhje.Text = "12356.00"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 11.0!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(139, 38)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 725
        Me.Label7.Text = "优惠:￥"
        '
        'txthjMy
        '
        Me.txthjMy.BackColor = System.Drawing.Color.LightGray
        Me.txthjMy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthjMy.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold)
        Me.txthjMy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txthjMy.Location = New System.Drawing.Point(203, 9)
        Me.txthjMy.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjMy.Name = "txthjMy"
        Me.txthjMy.ReadOnly = True
        Me.txthjMy.Size = New System.Drawing.Size(92, 22)
        Me.txthjMy.TabIndex = 724
        Me.txthjMy.Text = "12356.00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 11.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(139, 13)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 723
        Me.Label3.Text = "码洋:￥"
        '
        'txthjspzl
        '
        Me.txthjspzl.BackColor = System.Drawing.Color.LightGray
        Me.txthjspzl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthjspzl.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold)
        Me.txthjspzl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txthjspzl.Location = New System.Drawing.Point(64, 35)
        Me.txthjspzl.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjspzl.Name = "txthjspzl"
        Me.txthjspzl.ReadOnly = True
        Me.txthjspzl.Size = New System.Drawing.Size(61, 22)
        Me.txthjspzl.TabIndex = 720
        Me.txthjspzl.Text = "3"
        '
        'txthjje
        '
        Me.txthjje.BackColor = System.Drawing.Color.Black
        Me.txthjje.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthjje.Font = New System.Drawing.Font("宋体", 22.0!, System.Drawing.FontStyle.Bold)
        Me.txthjje.ForeColor = System.Drawing.Color.White
        Me.txthjje.Location = New System.Drawing.Point(132, 17)
        Me.txthjje.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjje.Name = "txthjje"
        Me.txthjje.ReadOnly = True
        Me.txthjje.Size = New System.Drawing.Size(146, 34)
        Me.txthjje.TabIndex = 23
        Me.txthjje.Text = "123456.45"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 22.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(12, 18)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 30)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "合计:￥"
        '
        'lbjsfs_mc
        '
        Me.lbjsfs_mc.AutoSize = True
        Me.lbjsfs_mc.Font = New System.Drawing.Font("宋体", 11.0!)
        Me.lbjsfs_mc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbjsfs_mc.Location = New System.Drawing.Point(15, 13)
        Me.lbjsfs_mc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbjsfs_mc.Name = "lbjsfs_mc"
        Me.lbjsfs_mc.Size = New System.Drawing.Size(45, 15)
        Me.lbjsfs_mc.TabIndex = 28
        Me.lbjsfs_mc.Text = "数量:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 11.0!)
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(15, 38)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 719
        Me.Label1.Text = "种类:"
        '
        'BtnJs_Cash
        '
        Me.BtnJs_Cash.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnJs_Cash.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnJs_Cash.Location = New System.Drawing.Point(0, 0)
        Me.BtnJs_Cash.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnJs_Cash.Name = "BtnJs_Cash"
        Me.BtnJs_Cash.Size = New System.Drawing.Size(75, 50)
        Me.BtnJs_Cash.TabIndex = 0
        Me.BtnJs_Cash.Text = "交易结算 F2"
        Me.BtnJs_Cash.UseVisualStyleBackColor = True
        '
        'pantop
        '
        Me.pantop.BackColor = System.Drawing.Color.LightGray
        Me.pantop.Controls.Add(Me.PanHeader2)
        Me.pantop.Controls.Add(Me.PanHeader3)
        Me.pantop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pantop.Location = New System.Drawing.Point(0, 51)
        Me.pantop.Margin = New System.Windows.Forms.Padding(2)
        Me.pantop.Name = "pantop"
        Me.pantop.Size = New System.Drawing.Size(1008, 50)
        Me.pantop.TabIndex = 1
        '
        'PanHeader2
        '
        Me.PanHeader2.BackColor = System.Drawing.Color.LightGray
        Me.PanHeader2.Controls.Add(Me.Panel5)
        Me.PanHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanHeader2.Location = New System.Drawing.Point(0, 25)
        Me.PanHeader2.Margin = New System.Windows.Forms.Padding(2)
        Me.PanHeader2.Name = "PanHeader2"
        Me.PanHeader2.Size = New System.Drawing.Size(1008, 24)
        Me.PanHeader2.TabIndex = 30
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbhy_info)
        Me.Panel5.Controls.Add(Me.lbUp_Dj_info_And_Jygq)
        Me.Panel5.Controls.Add(Me.lbhykh)
        Me.Panel5.Controls.Add(Me.LBHY)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(15, 6, 8, 0)
        Me.Panel5.Size = New System.Drawing.Size(1008, 24)
        Me.Panel5.TabIndex = 732
        '
        'lbhy_info
        '
        Me.lbhy_info.AutoSize = True
        Me.lbhy_info.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbhy_info.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhy_info.Location = New System.Drawing.Point(124, 6)
        Me.lbhy_info.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhy_info.Name = "lbhy_info"
        Me.lbhy_info.Size = New System.Drawing.Size(61, 15)
        Me.lbhy_info.TabIndex = 726
        Me.lbhy_info.Text = "000001"
        '
        'lbUp_Dj_info_And_Jygq
        '
        Me.lbUp_Dj_info_And_Jygq.AutoSize = True
        Me.lbUp_Dj_info_And_Jygq.Dock = System.Windows.Forms.DockStyle.Right
        Me.lbUp_Dj_info_And_Jygq.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbUp_Dj_info_And_Jygq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbUp_Dj_info_And_Jygq.Location = New System.Drawing.Point(775, 6)
        Me.lbUp_Dj_info_And_Jygq.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbUp_Dj_info_And_Jygq.Name = "lbUp_Dj_info_And_Jygq"
        Me.lbUp_Dj_info_And_Jygq.Size = New System.Drawing.Size(225, 12)
        Me.lbUp_Dj_info_And_Jygq.TabIndex = 730
        Me.lbUp_Dj_info_And_Jygq.Text = "上单数量:5，金额:123.25,有3笔挂单"
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbhykh.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh.Location = New System.Drawing.Point(63, 6)
        Me.lbhykh.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(61, 15)
        Me.lbhykh.TabIndex = 725
        Me.lbhykh.Text = "000001"
        '
        'LBHY
        '
        Me.LBHY.AutoSize = True
        Me.LBHY.Dock = System.Windows.Forms.DockStyle.Left
        Me.LBHY.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBHY.Location = New System.Drawing.Point(15, 6)
        Me.LBHY.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBHY.Name = "LBHY"
        Me.LBHY.Size = New System.Drawing.Size(48, 15)
        Me.LBHY.TabIndex = 721
        Me.LBHY.Text = "会员:"
        '
        'PanHeader3
        '
        Me.PanHeader3.BackColor = System.Drawing.Color.LightGray
        Me.PanHeader3.Controls.Add(Me.lbggxx)
        Me.PanHeader3.Controls.Add(Me.Label2)
        Me.PanHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanHeader3.Location = New System.Drawing.Point(0, 0)
        Me.PanHeader3.Margin = New System.Windows.Forms.Padding(2)
        Me.PanHeader3.Name = "PanHeader3"
        Me.PanHeader3.Padding = New System.Windows.Forms.Padding(15, 6, 0, 0)
        Me.PanHeader3.Size = New System.Drawing.Size(1008, 25)
        Me.PanHeader3.TabIndex = 723
        '
        'lbggxx
        '
        Me.lbggxx.AutoSize = True
        Me.lbggxx.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbggxx.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbggxx.Location = New System.Drawing.Point(63, 6)
        Me.lbggxx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbggxx.Name = "lbggxx"
        Me.lbggxx.Size = New System.Drawing.Size(48, 15)
        Me.lbggxx.TabIndex = 1
        Me.lbggxx.Text = "公告:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "公告:"
        '
        'PanHeader4
        '
        Me.PanHeader4.BackColor = System.Drawing.Color.LightGray
        Me.PanHeader4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanHeader4.Controls.Add(Me.Panel4)
        Me.PanHeader4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanHeader4.Location = New System.Drawing.Point(0, 0)
        Me.PanHeader4.Margin = New System.Windows.Forms.Padding(2)
        Me.PanHeader4.Name = "PanHeader4"
        Me.PanHeader4.Size = New System.Drawing.Size(1006, 192)
        Me.PanHeader4.TabIndex = 728
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.FlowLayoutPanel_Btn)
        Me.Panel4.Controls.Add(Me.Panselect)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1002, 188)
        Me.Panel4.TabIndex = 4
        '
        'FlowLayoutPanel_Btn
        '
        Me.FlowLayoutPanel_Btn.AutoScroll = True
        Me.FlowLayoutPanel_Btn.AutoSize = True
        Me.FlowLayoutPanel_Btn.BackColor = System.Drawing.Color.Teal
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnJs_Cash)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btndoc_find)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnChg_ZD_Je)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnhjje_del_xsd)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnjyzk)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnqxjy)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btndpzk)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnchgSL)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btndel)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnhyk)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnZsSp)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnTh_SOu_Djbh)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnOpenCash)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnjygq)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnjytc)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnCj)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnRj)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnChg_Gh)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnRe_Prn)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnLock_Screen)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnHy_Lsqk_Js)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnSjyd_new)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnSjyd_Qbook)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnSelectHD)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnUseHyJf)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnAddHy)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.Btnaddsp)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnComputer)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnIn_Sp)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnLsjr_Find)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnCrjjr_Find)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnJbbb)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnSet_Wjsb)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnSet_Para)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnHy_CZ)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnHy_Chg_pass)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.BtnSet_Table)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnother)
        Me.FlowLayoutPanel_Btn.Controls.Add(Me.btnexit)
        Me.FlowLayoutPanel_Btn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_Btn.Location = New System.Drawing.Point(300, 73)
        Me.FlowLayoutPanel_Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.FlowLayoutPanel_Btn.Name = "FlowLayoutPanel_Btn"
        Me.FlowLayoutPanel_Btn.Size = New System.Drawing.Size(702, 115)
        Me.FlowLayoutPanel_Btn.TabIndex = 0
        '
        'btndoc_find
        '
        Me.btndoc_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.btndoc_find.Location = New System.Drawing.Point(75, 0)
        Me.btndoc_find.Margin = New System.Windows.Forms.Padding(0)
        Me.btndoc_find.Name = "btndoc_find"
        Me.btndoc_find.Size = New System.Drawing.Size(75, 50)
        Me.btndoc_find.TabIndex = 1
        Me.btndoc_find.Text = "商品查询 F6"
        Me.btndoc_find.UseVisualStyleBackColor = True
        '
        'BtnChg_ZD_Je
        '
        Me.BtnChg_ZD_Je.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnChg_ZD_Je.Location = New System.Drawing.Point(150, 0)
        Me.BtnChg_ZD_Je.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnChg_ZD_Je.Name = "BtnChg_ZD_Je"
        Me.BtnChg_ZD_Je.Size = New System.Drawing.Size(75, 50)
        Me.BtnChg_ZD_Je.TabIndex = 2
        Me.BtnChg_ZD_Je.Text = "改整单金额 F9"
        Me.BtnChg_ZD_Je.UseVisualStyleBackColor = True
        '
        'btnhjje_del_xsd
        '
        Me.btnhjje_del_xsd.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnhjje_del_xsd.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhjje_del_xsd.Location = New System.Drawing.Point(225, 0)
        Me.btnhjje_del_xsd.Margin = New System.Windows.Forms.Padding(0)
        Me.btnhjje_del_xsd.Name = "btnhjje_del_xsd"
        Me.btnhjje_del_xsd.Size = New System.Drawing.Size(75, 50)
        Me.btnhjje_del_xsd.TabIndex = 3
        Me.btnhjje_del_xsd.Text = "合计抹零 alt + D"
        Me.btnhjje_del_xsd.UseVisualStyleBackColor = True
        '
        'btnjyzk
        '
        Me.btnjyzk.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjyzk.Location = New System.Drawing.Point(300, 0)
        Me.btnjyzk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnjyzk.Name = "btnjyzk"
        Me.btnjyzk.Size = New System.Drawing.Size(75, 50)
        Me.btnjyzk.TabIndex = 4
        Me.btnjyzk.Text = "整单打折 F11"
        Me.btnjyzk.UseVisualStyleBackColor = True
        '
        'btnqxjy
        '
        Me.btnqxjy.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnqxjy.Location = New System.Drawing.Point(375, 0)
        Me.btnqxjy.Margin = New System.Windows.Forms.Padding(0)
        Me.btnqxjy.Name = "btnqxjy"
        Me.btnqxjy.Size = New System.Drawing.Size(75, 50)
        Me.btnqxjy.TabIndex = 5
        Me.btnqxjy.Text = "取消交易F4"
        Me.btnqxjy.UseVisualStyleBackColor = True
        '
        'btndpzk
        '
        Me.btndpzk.Dock = System.Windows.Forms.DockStyle.Top
        Me.btndpzk.Location = New System.Drawing.Point(450, 0)
        Me.btndpzk.Margin = New System.Windows.Forms.Padding(0)
        Me.btndpzk.Name = "btndpzk"
        Me.btndpzk.Size = New System.Drawing.Size(75, 50)
        Me.btndpzk.TabIndex = 6
        Me.btndpzk.Text = "单品折扣F10"
        Me.btndpzk.UseVisualStyleBackColor = True
        '
        'btnchgSL
        '
        Me.btnchgSL.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnchgSL.Location = New System.Drawing.Point(525, 0)
        Me.btnchgSL.Margin = New System.Windows.Forms.Padding(0)
        Me.btnchgSL.Name = "btnchgSL"
        Me.btnchgSL.Size = New System.Drawing.Size(75, 50)
        Me.btnchgSL.TabIndex = 7
        Me.btnchgSL.Text = "更改数量 +"
        Me.btnchgSL.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.Dock = System.Windows.Forms.DockStyle.Top
        Me.btndel.Location = New System.Drawing.Point(600, 0)
        Me.btndel.Margin = New System.Windows.Forms.Padding(0)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(75, 50)
        Me.btndel.TabIndex = 8
        Me.btndel.Text = "删除商品 F3"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'btnhyk
        '
        Me.btnhyk.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnhyk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhyk.Location = New System.Drawing.Point(0, 50)
        Me.btnhyk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnhyk.Name = "btnhyk"
        Me.btnhyk.Size = New System.Drawing.Size(75, 50)
        Me.btnhyk.TabIndex = 9
        Me.btnhyk.Text = "会员消费 F12"
        Me.btnhyk.UseVisualStyleBackColor = True
        '
        'BtnZsSp
        '
        Me.BtnZsSp.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnZsSp.Location = New System.Drawing.Point(75, 50)
        Me.BtnZsSp.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnZsSp.Name = "BtnZsSp"
        Me.BtnZsSp.Size = New System.Drawing.Size(75, 50)
        Me.BtnZsSp.TabIndex = 10
        Me.BtnZsSp.Text = "赠送商品 Ctrl + E"
        Me.BtnZsSp.UseVisualStyleBackColor = True
        '
        'BtnTh_SOu_Djbh
        '
        Me.BtnTh_SOu_Djbh.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnTh_SOu_Djbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnTh_SOu_Djbh.Location = New System.Drawing.Point(150, 50)
        Me.BtnTh_SOu_Djbh.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnTh_SOu_Djbh.Name = "BtnTh_SOu_Djbh"
        Me.BtnTh_SOu_Djbh.Size = New System.Drawing.Size(75, 50)
        Me.BtnTh_SOu_Djbh.TabIndex = 11
        Me.BtnTh_SOu_Djbh.Text = "按单退货"
        Me.BtnTh_SOu_Djbh.UseVisualStyleBackColor = True
        '
        'btnOpenCash
        '
        Me.btnOpenCash.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnOpenCash.Location = New System.Drawing.Point(225, 50)
        Me.btnOpenCash.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenCash.Name = "btnOpenCash"
        Me.btnOpenCash.Size = New System.Drawing.Size(75, 50)
        Me.btnOpenCash.TabIndex = 12
        Me.btnOpenCash.Text = "打开钱箱 F5"
        Me.btnOpenCash.UseVisualStyleBackColor = True
        '
        'btnjygq
        '
        Me.btnjygq.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjygq.Location = New System.Drawing.Point(300, 50)
        Me.btnjygq.Margin = New System.Windows.Forms.Padding(0)
        Me.btnjygq.Name = "btnjygq"
        Me.btnjygq.Size = New System.Drawing.Size(75, 50)
        Me.btnjygq.TabIndex = 13
        Me.btnjygq.Text = "挂单 F7"
        Me.btnjygq.UseVisualStyleBackColor = True
        '
        'btnjytc
        '
        Me.btnjytc.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjytc.Location = New System.Drawing.Point(375, 50)
        Me.btnjytc.Margin = New System.Windows.Forms.Padding(0)
        Me.btnjytc.Name = "btnjytc"
        Me.btnjytc.Size = New System.Drawing.Size(75, 50)
        Me.btnjytc.TabIndex = 14
        Me.btnjytc.Text = "取单 F8"
        Me.btnjytc.UseVisualStyleBackColor = True
        '
        'BtnCj
        '
        Me.BtnCj.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnCj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnCj.Location = New System.Drawing.Point(450, 50)
        Me.BtnCj.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnCj.Name = "BtnCj"
        Me.BtnCj.Size = New System.Drawing.Size(75, 50)
        Me.BtnCj.TabIndex = 15
        Me.BtnCj.Text = "出金"
        Me.BtnCj.UseVisualStyleBackColor = True
        '
        'BtnRj
        '
        Me.BtnRj.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnRj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnRj.Location = New System.Drawing.Point(525, 50)
        Me.BtnRj.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnRj.Name = "BtnRj"
        Me.BtnRj.Size = New System.Drawing.Size(75, 50)
        Me.BtnRj.TabIndex = 16
        Me.BtnRj.Text = "入金"
        Me.BtnRj.UseVisualStyleBackColor = True
        '
        'BtnChg_Gh
        '
        Me.BtnChg_Gh.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnChg_Gh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnChg_Gh.Location = New System.Drawing.Point(600, 50)
        Me.BtnChg_Gh.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnChg_Gh.Name = "BtnChg_Gh"
        Me.BtnChg_Gh.Size = New System.Drawing.Size(75, 50)
        Me.BtnChg_Gh.TabIndex = 17
        Me.BtnChg_Gh.Text = "更换操作员"
        Me.BtnChg_Gh.UseVisualStyleBackColor = True
        '
        'BtnRe_Prn
        '
        Me.BtnRe_Prn.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnRe_Prn.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnRe_Prn.Location = New System.Drawing.Point(0, 100)
        Me.BtnRe_Prn.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnRe_Prn.Name = "BtnRe_Prn"
        Me.BtnRe_Prn.Size = New System.Drawing.Size(75, 50)
        Me.BtnRe_Prn.TabIndex = 18
        Me.BtnRe_Prn.Text = "重复打印小票"
        Me.BtnRe_Prn.UseVisualStyleBackColor = True
        '
        'btnLock_Screen
        '
        Me.btnLock_Screen.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnLock_Screen.Location = New System.Drawing.Point(75, 100)
        Me.btnLock_Screen.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLock_Screen.Name = "btnLock_Screen"
        Me.btnLock_Screen.Size = New System.Drawing.Size(75, 50)
        Me.btnLock_Screen.TabIndex = 19
        Me.btnLock_Screen.Text = "锁住屏幕 Ctrl + L"
        Me.btnLock_Screen.UseVisualStyleBackColor = True
        '
        'BtnHy_Lsqk_Js
        '
        Me.BtnHy_Lsqk_Js.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnHy_Lsqk_Js.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnHy_Lsqk_Js.Location = New System.Drawing.Point(150, 100)
        Me.BtnHy_Lsqk_Js.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnHy_Lsqk_Js.Name = "BtnHy_Lsqk_Js"
        Me.BtnHy_Lsqk_Js.Size = New System.Drawing.Size(75, 50)
        Me.BtnHy_Lsqk_Js.TabIndex = 20
        Me.BtnHy_Lsqk_Js.Text = "会员欠款结算"
        Me.BtnHy_Lsqk_Js.UseVisualStyleBackColor = True
        '
        'BtnSjyd_new
        '
        Me.BtnSjyd_new.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSjyd_new.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSjyd_new.Location = New System.Drawing.Point(225, 100)
        Me.BtnSjyd_new.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSjyd_new.Name = "BtnSjyd_new"
        Me.BtnSjyd_new.Size = New System.Drawing.Size(75, 50)
        Me.BtnSjyd_new.TabIndex = 21
        Me.BtnSjyd_new.Text = "预订书籍"
        Me.BtnSjyd_new.UseVisualStyleBackColor = True
        '
        'BtnSjyd_Qbook
        '
        Me.BtnSjyd_Qbook.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSjyd_Qbook.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSjyd_Qbook.Location = New System.Drawing.Point(300, 100)
        Me.BtnSjyd_Qbook.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSjyd_Qbook.Name = "BtnSjyd_Qbook"
        Me.BtnSjyd_Qbook.Size = New System.Drawing.Size(75, 50)
        Me.BtnSjyd_Qbook.TabIndex = 22
        Me.BtnSjyd_Qbook.Text = "预订取书"
        Me.BtnSjyd_Qbook.UseVisualStyleBackColor = True
        '
        'BtnSelectHD
        '
        Me.BtnSelectHD.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSelectHD.Location = New System.Drawing.Point(375, 100)
        Me.BtnSelectHD.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSelectHD.Name = "BtnSelectHD"
        Me.BtnSelectHD.Size = New System.Drawing.Size(75, 50)
        Me.BtnSelectHD.TabIndex = 23
        Me.BtnSelectHD.Text = "查看活动 Ctrl + H"
        Me.BtnSelectHD.UseVisualStyleBackColor = True
        '
        'BtnUseHyJf
        '
        Me.BtnUseHyJf.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnUseHyJf.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnUseHyJf.Location = New System.Drawing.Point(450, 100)
        Me.BtnUseHyJf.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnUseHyJf.Name = "BtnUseHyJf"
        Me.BtnUseHyJf.Size = New System.Drawing.Size(75, 50)
        Me.BtnUseHyJf.TabIndex = 24
        Me.BtnUseHyJf.Text = "积分换购"
        Me.BtnUseHyJf.UseVisualStyleBackColor = True
        '
        'BtnAddHy
        '
        Me.BtnAddHy.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnAddHy.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnAddHy.Location = New System.Drawing.Point(525, 100)
        Me.BtnAddHy.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnAddHy.Name = "BtnAddHy"
        Me.BtnAddHy.Size = New System.Drawing.Size(75, 50)
        Me.BtnAddHy.TabIndex = 25
        Me.BtnAddHy.Text = "新增会员"
        Me.BtnAddHy.UseVisualStyleBackColor = True
        '
        'Btnaddsp
        '
        Me.Btnaddsp.Dock = System.Windows.Forms.DockStyle.Top
        Me.Btnaddsp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnaddsp.Location = New System.Drawing.Point(600, 100)
        Me.Btnaddsp.Margin = New System.Windows.Forms.Padding(0)
        Me.Btnaddsp.Name = "Btnaddsp"
        Me.Btnaddsp.Size = New System.Drawing.Size(75, 50)
        Me.Btnaddsp.TabIndex = 26
        Me.Btnaddsp.Text = "新增商品"
        Me.Btnaddsp.UseVisualStyleBackColor = True
        '
        'BtnComputer
        '
        Me.BtnComputer.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnComputer.Location = New System.Drawing.Point(0, 150)
        Me.BtnComputer.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnComputer.Name = "BtnComputer"
        Me.BtnComputer.Size = New System.Drawing.Size(75, 50)
        Me.BtnComputer.TabIndex = 27
        Me.BtnComputer.Text = "计算器 Ctrl + K"
        Me.BtnComputer.UseVisualStyleBackColor = True
        '
        'BtnIn_Sp
        '
        Me.BtnIn_Sp.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnIn_Sp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnIn_Sp.Location = New System.Drawing.Point(75, 150)
        Me.BtnIn_Sp.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnIn_Sp.Name = "BtnIn_Sp"
        Me.BtnIn_Sp.Size = New System.Drawing.Size(75, 50)
        Me.BtnIn_Sp.TabIndex = 28
        Me.BtnIn_Sp.Text = "导入商品清单"
        Me.BtnIn_Sp.UseVisualStyleBackColor = True
        '
        'BtnLsjr_Find
        '
        Me.BtnLsjr_Find.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnLsjr_Find.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnLsjr_Find.Location = New System.Drawing.Point(150, 150)
        Me.BtnLsjr_Find.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnLsjr_Find.Name = "BtnLsjr_Find"
        Me.BtnLsjr_Find.Size = New System.Drawing.Size(75, 50)
        Me.BtnLsjr_Find.TabIndex = 29
        Me.BtnLsjr_Find.Text = "查询零售记录"
        Me.BtnLsjr_Find.UseVisualStyleBackColor = True
        '
        'BtnCrjjr_Find
        '
        Me.BtnCrjjr_Find.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnCrjjr_Find.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnCrjjr_Find.Location = New System.Drawing.Point(225, 150)
        Me.BtnCrjjr_Find.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnCrjjr_Find.Name = "BtnCrjjr_Find"
        Me.BtnCrjjr_Find.Size = New System.Drawing.Size(75, 50)
        Me.BtnCrjjr_Find.TabIndex = 30
        Me.BtnCrjjr_Find.Text = "查询出入金记录"
        Me.BtnCrjjr_Find.UseVisualStyleBackColor = True
        '
        'BtnJbbb
        '
        Me.BtnJbbb.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnJbbb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnJbbb.Location = New System.Drawing.Point(300, 150)
        Me.BtnJbbb.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnJbbb.Name = "BtnJbbb"
        Me.BtnJbbb.Size = New System.Drawing.Size(75, 50)
        Me.BtnJbbb.TabIndex = 31
        Me.BtnJbbb.Text = "交班报表"
        Me.BtnJbbb.UseVisualStyleBackColor = True
        '
        'BtnSet_Wjsb
        '
        Me.BtnSet_Wjsb.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSet_Wjsb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSet_Wjsb.Location = New System.Drawing.Point(375, 150)
        Me.BtnSet_Wjsb.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSet_Wjsb.Name = "BtnSet_Wjsb"
        Me.BtnSet_Wjsb.Size = New System.Drawing.Size(75, 50)
        Me.BtnSet_Wjsb.TabIndex = 32
        Me.BtnSet_Wjsb.Text = "设置外接设备"
        Me.BtnSet_Wjsb.UseVisualStyleBackColor = True
        '
        'BtnSet_Para
        '
        Me.BtnSet_Para.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSet_Para.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSet_Para.Location = New System.Drawing.Point(450, 150)
        Me.BtnSet_Para.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSet_Para.Name = "BtnSet_Para"
        Me.BtnSet_Para.Size = New System.Drawing.Size(75, 50)
        Me.BtnSet_Para.TabIndex = 33
        Me.BtnSet_Para.Text = "设置零售参数"
        Me.BtnSet_Para.UseVisualStyleBackColor = True
        '
        'BtnHy_CZ
        '
        Me.BtnHy_CZ.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnHy_CZ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnHy_CZ.Location = New System.Drawing.Point(525, 150)
        Me.BtnHy_CZ.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnHy_CZ.Name = "BtnHy_CZ"
        Me.BtnHy_CZ.Size = New System.Drawing.Size(75, 50)
        Me.BtnHy_CZ.TabIndex = 38
        Me.BtnHy_CZ.Text = "会员充值"
        Me.BtnHy_CZ.UseVisualStyleBackColor = True
        '
        'BtnHy_Chg_pass
        '
        Me.BtnHy_Chg_pass.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnHy_Chg_pass.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnHy_Chg_pass.Location = New System.Drawing.Point(600, 150)
        Me.BtnHy_Chg_pass.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnHy_Chg_pass.Name = "BtnHy_Chg_pass"
        Me.BtnHy_Chg_pass.Size = New System.Drawing.Size(75, 50)
        Me.BtnHy_Chg_pass.TabIndex = 34
        Me.BtnHy_Chg_pass.Text = "更改会员密码"
        Me.BtnHy_Chg_pass.UseVisualStyleBackColor = True
        '
        'BtnSet_Table
        '
        Me.BtnSet_Table.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnSet_Table.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSet_Table.Location = New System.Drawing.Point(0, 200)
        Me.BtnSet_Table.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSet_Table.Name = "BtnSet_Table"
        Me.BtnSet_Table.Size = New System.Drawing.Size(75, 50)
        Me.BtnSet_Table.TabIndex = 35
        Me.BtnSet_Table.Text = "表格设置"
        Me.BtnSet_Table.UseVisualStyleBackColor = True
        '
        'btnother
        '
        Me.btnother.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnother.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnother.Location = New System.Drawing.Point(75, 200)
        Me.btnother.Margin = New System.Windows.Forms.Padding(0)
        Me.btnother.Name = "btnother"
        Me.btnother.Size = New System.Drawing.Size(75, 50)
        Me.btnother.TabIndex = 36
        Me.btnother.Text = "功能列表 Ctrl + T"
        Me.btnother.UseVisualStyleBackColor = True
        '
        'btnexit
        '
        Me.btnexit.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnexit.Location = New System.Drawing.Point(150, 200)
        Me.btnexit.Margin = New System.Windows.Forms.Padding(0)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(75, 50)
        Me.btnexit.TabIndex = 37
        Me.btnexit.Text = "退出零售 Ctrl + X"
        Me.btnexit.UseVisualStyleBackColor = True
        '
        'Panselect
        '
        Me.Panselect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panselect.Controls.Add(Me.PanBz)
        Me.Panselect.Controls.Add(Me.PanYwy)
        Me.Panselect.Controls.Add(Me.PanCk)
        Me.Panselect.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panselect.Location = New System.Drawing.Point(300, 36)
        Me.Panselect.Margin = New System.Windows.Forms.Padding(2)
        Me.Panselect.Name = "Panselect"
        Me.Panselect.Size = New System.Drawing.Size(702, 37)
        Me.Panselect.TabIndex = 735
        '
        'PanBz
        '
        Me.PanBz.Controls.Add(Me.cmbdjbz)
        Me.PanBz.Controls.Add(Me.LBDJBZ)
        Me.PanBz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanBz.Location = New System.Drawing.Point(379, 0)
        Me.PanBz.Margin = New System.Windows.Forms.Padding(2)
        Me.PanBz.Name = "PanBz"
        Me.PanBz.Size = New System.Drawing.Size(321, 35)
        Me.PanBz.TabIndex = 725
        '
        'cmbdjbz
        '
        Me.cmbdjbz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbdjbz.BackColor = System.Drawing.Color.White
        Me.cmbdjbz.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(65, 5)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.MaxLength = 100
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(240, 22)
        Me.cmbdjbz.TabIndex = 6
        '
        'LBDJBZ
        '
        Me.LBDJBZ.AutoSize = True
        Me.LBDJBZ.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBDJBZ.Location = New System.Drawing.Point(13, 10)
        Me.LBDJBZ.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBDJBZ.Name = "LBDJBZ"
        Me.LBDJBZ.Size = New System.Drawing.Size(45, 15)
        Me.LBDJBZ.TabIndex = 27
        Me.LBDJBZ.Text = "备注:"
        '
        'PanYwy
        '
        Me.PanYwy.Controls.Add(Me.cmbywy)
        Me.PanYwy.Controls.Add(Me.LBYWY)
        Me.PanYwy.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanYwy.Location = New System.Drawing.Point(186, 0)
        Me.PanYwy.Margin = New System.Windows.Forms.Padding(2)
        Me.PanYwy.Name = "PanYwy"
        Me.PanYwy.Size = New System.Drawing.Size(193, 35)
        Me.PanYwy.TabIndex = 727
        '
        'cmbywy
        '
        Me.cmbywy.BackColor = System.Drawing.Color.White
        Me.cmbywy.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbywy.FormattingEnabled = True
        Me.cmbywy.Location = New System.Drawing.Point(74, 5)
        Me.cmbywy.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbywy.MaxLength = 100
        Me.cmbywy.Name = "cmbywy"
        Me.cmbywy.Size = New System.Drawing.Size(112, 22)
        Me.cmbywy.TabIndex = 5
        '
        'LBYWY
        '
        Me.LBYWY.AutoSize = True
        Me.LBYWY.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBYWY.Location = New System.Drawing.Point(8, 9)
        Me.LBYWY.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBYWY.Name = "LBYWY"
        Me.LBYWY.Size = New System.Drawing.Size(60, 15)
        Me.LBYWY.TabIndex = 722
        Me.LBYWY.Text = "业务员:"
        '
        'PanCk
        '
        Me.PanCk.Controls.Add(Me.cmbck)
        Me.PanCk.Controls.Add(Me.LBCK)
        Me.PanCk.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanCk.Location = New System.Drawing.Point(0, 0)
        Me.PanCk.Margin = New System.Windows.Forms.Padding(2)
        Me.PanCk.Name = "PanCk"
        Me.PanCk.Size = New System.Drawing.Size(186, 35)
        Me.PanCk.TabIndex = 726
        '
        'cmbck
        '
        Me.cmbck.BackColor = System.Drawing.Color.White
        Me.cmbck.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(65, 5)
        Me.cmbck.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(112, 22)
        Me.cmbck.TabIndex = 2
        '
        'LBCK
        '
        Me.LBCK.AutoSize = True
        Me.LBCK.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBCK.Location = New System.Drawing.Point(13, 9)
        Me.LBCK.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBCK.Name = "LBCK"
        Me.LBCK.Size = New System.Drawing.Size(45, 15)
        Me.LBCK.TabIndex = 23
        Me.LBCK.Text = "仓库:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.chkTouchScreen)
        Me.Panel2.Controls.Add(Me.txtsl)
        Me.Panel2.Controls.Add(Me.chkprn)
        Me.Panel2.Controls.Add(Me.chkdefault_sl)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(300, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(702, 36)
        Me.Panel2.TabIndex = 730
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 12)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 722
        Me.Label8.Text = "参数:"
        '
        'chkTouchScreen
        '
        Me.chkTouchScreen.AutoSize = True
        Me.chkTouchScreen.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkTouchScreen.Location = New System.Drawing.Point(166, 11)
        Me.chkTouchScreen.Margin = New System.Windows.Forms.Padding(2)
        Me.chkTouchScreen.Name = "chkTouchScreen"
        Me.chkTouchScreen.Size = New System.Drawing.Size(84, 16)
        Me.chkTouchScreen.TabIndex = 721
        Me.chkTouchScreen.Text = "触屏模式 &R"
        Me.chkTouchScreen.UseVisualStyleBackColor = True
        '
        'txtsl
        '
        Me.txtsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtsl.Location = New System.Drawing.Point(363, 6)
        Me.txtsl.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsl.Name = "txtsl"
        Me.txtsl.Size = New System.Drawing.Size(46, 21)
        Me.txtsl.TabIndex = 1
        Me.txtsl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkprn
        '
        Me.chkprn.AutoSize = True
        Me.chkprn.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkprn.Location = New System.Drawing.Point(68, 11)
        Me.chkprn.Margin = New System.Windows.Forms.Padding(2)
        Me.chkprn.Name = "chkprn"
        Me.chkprn.Size = New System.Drawing.Size(84, 16)
        Me.chkprn.TabIndex = 3
        Me.chkprn.Text = "打印小票 &P"
        Me.chkprn.UseVisualStyleBackColor = True
        '
        'chkdefault_sl
        '
        Me.chkdefault_sl.AutoSize = True
        Me.chkdefault_sl.Checked = True
        Me.chkdefault_sl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkdefault_sl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkdefault_sl.Location = New System.Drawing.Point(260, 11)
        Me.chkdefault_sl.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdefault_sl.Name = "chkdefault_sl"
        Me.chkdefault_sl.Size = New System.Drawing.Size(90, 16)
        Me.chkdefault_sl.TabIndex = 2
        Me.chkdefault_sl.Text = "默认数量 F2"
        Me.chkdefault_sl.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PanInput_hjqt)
        Me.Panel6.Controls.Add(Me.PanInput_hjje)
        Me.Panel6.Controls.Add(Me.Panywlx)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(300, 188)
        Me.Panel6.TabIndex = 734
        '
        'PanInput_hjqt
        '
        Me.PanInput_hjqt.BackColor = System.Drawing.Color.LightGray
        Me.PanInput_hjqt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanInput_hjqt.Controls.Add(Me.txthjyhje)
        Me.PanInput_hjqt.Controls.Add(Me.txthjMy)
        Me.PanInput_hjqt.Controls.Add(Me.txthjspzl)
        Me.PanInput_hjqt.Controls.Add(Me.txthjsl)
        Me.PanInput_hjqt.Controls.Add(Me.Label1)
        Me.PanInput_hjqt.Controls.Add(Me.Label7)
        Me.PanInput_hjqt.Controls.Add(Me.lbjsfs_mc)
        Me.PanInput_hjqt.Controls.Add(Me.Label3)
        Me.PanInput_hjqt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanInput_hjqt.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold)
        Me.PanInput_hjqt.Location = New System.Drawing.Point(0, 114)
        Me.PanInput_hjqt.Margin = New System.Windows.Forms.Padding(2)
        Me.PanInput_hjqt.Name = "PanInput_hjqt"
        Me.PanInput_hjqt.Padding = New System.Windows.Forms.Padding(8, 5, 4, 5)
        Me.PanInput_hjqt.Size = New System.Drawing.Size(300, 74)
        Me.PanInput_hjqt.TabIndex = 3
        '
        'PanInput_hjje
        '
        Me.PanInput_hjje.BackColor = System.Drawing.Color.Black
        Me.PanInput_hjje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanInput_hjje.Controls.Add(Me.txthjje)
        Me.PanInput_hjje.Controls.Add(Me.Label13)
        Me.PanInput_hjje.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanInput_hjje.Location = New System.Drawing.Point(0, 48)
        Me.PanInput_hjje.Margin = New System.Windows.Forms.Padding(2)
        Me.PanInput_hjje.Name = "PanInput_hjje"
        Me.PanInput_hjje.Size = New System.Drawing.Size(300, 66)
        Me.PanInput_hjje.TabIndex = 732
        '
        'Panywlx
        '
        Me.Panywlx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panywlx.Controls.Add(Me.optth)
        Me.Panywlx.Controls.Add(Me.Label5)
        Me.Panywlx.Controls.Add(Me.optxs)
        Me.Panywlx.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panywlx.Location = New System.Drawing.Point(0, 0)
        Me.Panywlx.Margin = New System.Windows.Forms.Padding(2)
        Me.Panywlx.Name = "Panywlx"
        Me.Panywlx.Size = New System.Drawing.Size(300, 48)
        Me.Panywlx.TabIndex = 729
        '
        'optth
        '
        Me.optth.AutoSize = True
        Me.optth.BackColor = System.Drawing.Color.Transparent
        Me.optth.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optth.Location = New System.Drawing.Point(161, 15)
        Me.optth.Margin = New System.Windows.Forms.Padding(2)
        Me.optth.Name = "optth"
        Me.optth.Size = New System.Drawing.Size(69, 20)
        Me.optth.TabIndex = 1
        Me.optth.Text = "退货&E"
        Me.optth.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 18)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "业务:"
        '
        'optxs
        '
        Me.optxs.AutoSize = True
        Me.optxs.BackColor = System.Drawing.Color.Transparent
        Me.optxs.Checked = True
        Me.optxs.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optxs.Location = New System.Drawing.Point(78, 15)
        Me.optxs.Margin = New System.Windows.Forms.Padding(2)
        Me.optxs.Name = "optxs"
        Me.optxs.Size = New System.Drawing.Size(69, 20)
        Me.optxs.TabIndex = 0
        Me.optxs.TabStop = True
        Me.optxs.Text = "销售&S"
        Me.optxs.UseVisualStyleBackColor = False
        '
        'lbjqbh
        '
        Me.lbjqbh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbjqbh.AutoSize = True
        Me.lbjqbh.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjqbh.ForeColor = System.Drawing.Color.White
        Me.lbjqbh.Location = New System.Drawing.Point(639, 30)
        Me.lbjqbh.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbjqbh.Name = "lbjqbh"
        Me.lbjqbh.Size = New System.Drawing.Size(55, 15)
        Me.lbjqbh.TabIndex = 728
        Me.lbjqbh.Text = "管理员"
        '
        'txtdjbh
        '
        Me.txtdjbh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtdjbh.AutoSize = True
        Me.txtdjbh.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtdjbh.ForeColor = System.Drawing.Color.White
        Me.txtdjbh.Location = New System.Drawing.Point(792, 30)
        Me.txtdjbh.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtdjbh.Name = "txtdjbh"
        Me.txtdjbh.Size = New System.Drawing.Size(61, 15)
        Me.txtdjbh.TabIndex = 19
        Me.txtdjbh.Text = "000001"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(589, 30)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 15)
        Me.Label12.TabIndex = 727
        Me.Label12.Text = "机号:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(742, 30)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 15)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "单号:"
        '
        'txtgh
        '
        Me.txtgh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtgh.AutoSize = True
        Me.txtgh.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtgh.ForeColor = System.Drawing.Color.White
        Me.txtgh.Location = New System.Drawing.Point(639, 9)
        Me.txtgh.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtgh.Name = "txtgh"
        Me.txtgh.Size = New System.Drawing.Size(55, 15)
        Me.txtgh.TabIndex = 17
        Me.txtgh.Text = "管理员"
        '
        'txtStoreName
        '
        Me.txtStoreName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStoreName.AutoSize = True
        Me.txtStoreName.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtStoreName.ForeColor = System.Drawing.Color.White
        Me.txtStoreName.Location = New System.Drawing.Point(792, 9)
        Me.txtStoreName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtStoreName.Name = "txtStoreName"
        Me.txtStoreName.Size = New System.Drawing.Size(39, 15)
        Me.txtStoreName.TabIndex = 728
        Me.txtStoreName.Text = "总店"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(589, 9)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 15)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "工号:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(742, 9)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 727
        Me.Label10.Text = "门店:"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.txthjtcje)
        Me.Panel7.Controls.Add(Me.txthjcbje)
        Me.Panel7.Controls.Add(Me.txthjje_sou)
        Me.Panel7.Controls.Add(Me.txtjyzk)
        Me.Panel7.Controls.Add(Me.dgvprn)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Location = New System.Drawing.Point(280, 11)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(278, 75)
        Me.Panel7.TabIndex = 741
        Me.Panel7.Visible = False
        '
        'txthjtcje
        '
        Me.txthjtcje.Font = New System.Drawing.Font("宋体", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txthjtcje.Location = New System.Drawing.Point(34, 24)
        Me.txthjtcje.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjtcje.Name = "txthjtcje"
        Me.txthjtcje.ReadOnly = True
        Me.txthjtcje.Size = New System.Drawing.Size(212, 28)
        Me.txthjtcje.TabIndex = 733
        Me.txthjtcje.Text = "合计提成金额"
        Me.txthjtcje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txthjtcje.Visible = False
        '
        'txthjcbje
        '
        Me.txthjcbje.Font = New System.Drawing.Font("宋体", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txthjcbje.Location = New System.Drawing.Point(13, 37)
        Me.txthjcbje.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjcbje.Name = "txthjcbje"
        Me.txthjcbje.ReadOnly = True
        Me.txthjcbje.Size = New System.Drawing.Size(212, 28)
        Me.txthjcbje.TabIndex = 732
        Me.txthjcbje.Text = "合计成本金额"
        Me.txthjcbje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txthjcbje.Visible = False
        '
        'txthjje_sou
        '
        Me.txthjje_sou.Font = New System.Drawing.Font("宋体", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txthjje_sou.Location = New System.Drawing.Point(13, 76)
        Me.txthjje_sou.Margin = New System.Windows.Forms.Padding(2)
        Me.txthjje_sou.Name = "txthjje_sou"
        Me.txthjje_sou.ReadOnly = True
        Me.txthjje_sou.Size = New System.Drawing.Size(212, 28)
        Me.txthjje_sou.TabIndex = 729
        Me.txthjje_sou.Text = "四舍五入前的金额合计"
        Me.txthjje_sou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txthjje_sou.Visible = False
        '
        'txtjyzk
        '
        Me.txtjyzk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtjyzk.Location = New System.Drawing.Point(80, 9)
        Me.txtjyzk.Margin = New System.Windows.Forms.Padding(2)
        Me.txtjyzk.Name = "txtjyzk"
        Me.txtjyzk.ReadOnly = True
        Me.txtjyzk.Size = New System.Drawing.Size(62, 21)
        Me.txtjyzk.TabIndex = 686
        Me.txtjyzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvprn
        '
        Me.dgvprn.AllowUserToAddRows = False
        Me.dgvprn.AllowUserToDeleteRows = False
        Me.dgvprn.AllowUserToOrderColumns = True
        Me.dgvprn.AllowUserToResizeRows = False
        Me.dgvprn.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvprn.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvprn.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvprn.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvprn.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvprn.Location = New System.Drawing.Point(157, 3)
        Me.dgvprn.Name = "dgvprn"
        Me.dgvprn.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvprn.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvprn.RowHeadersVisible = False
        Me.dgvprn.RowTemplate.Height = 23
        Me.dgvprn.Size = New System.Drawing.Size(121, 34)
        Me.dgvprn.StandardTab = True
        Me.dgvprn.TabIndex = 725
        Me.dgvprn.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.Location = New System.Drawing.Point(14, 17)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 12)
        Me.Label25.TabIndex = 685
        Me.Label25.Text = "交易折扣:"
        '
        'txtbhtm
        '
        Me.txtbhtm.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtbhtm.Location = New System.Drawing.Point(103, 5)
        Me.txtbhtm.Margin = New System.Windows.Forms.Padding(2)
        Me.txtbhtm.Name = "txtbhtm"
        Me.txtbhtm.Size = New System.Drawing.Size(234, 44)
        Me.txtbhtm.TabIndex = 0
        '
        'LBBHTM
        '
        Me.LBBHTM.AutoSize = True
        Me.LBBHTM.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBBHTM.Location = New System.Drawing.Point(7, 14)
        Me.LBBHTM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBBHTM.Name = "LBBHTM"
        Me.LBBHTM.Size = New System.Drawing.Size(98, 33)
        Me.LBBHTM.TabIndex = 21
        Me.LBBHTM.Text = "商品:"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV.BackgroundColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(508, 379)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuJs_Cash, Me.MnuDoc_Find, Me.MnuChg_ZD_Je, Me.Mnuhjje_del_xsd, Me.mnujyzk, Me.mnuqxjy, Me.mnudpzk, Me.MnuChgSL, Me.mnudel, Me.MnuHyk, Me.MnuZsSp, Me.MNUTh_SOu_Djbh, Me.MnuOpenCash, Me.MnuJygq, Me.Mnujytc, Me.MnuCj, Me.MnuRj, Me.MnuSjyd_new, Me.MnuSjyd_Qbook, Me.MnuChg_GH, Me.MnuRe_Prn, Me.MnuLock_Screen, Me.MnuHy_Lsqk_Js, Me.MnuUseHyJf, Me.MnuAddHy, Me.MnuHy_CZ, Me.MnuHy_Chg_Pass, Me.Mnuaddsp, Me.MnuSelectHd, Me.MnuComputer, Me.MnuIn_SP, Me.MnuLsjr_Find, Me.MnuCrjjr_Find, Me.MnuJbbb, Me.mnuset_gsxx, Me.MnuSet_Wjsb, Me.MnuSet_Para, Me.MnuSet_Table, Me.MnuPrnSet, Me.MnuSet_Offlinesale, Me.MnuOfflineSale_Upload, Me.MnuOfflineSale_Down, Me.MnuSys_Rec, Me.MnuSoft_Update, Me.MnuAbout, Me.MnuHelp, Me.MnuExit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(269, 1030)
        '
        'MnuJs_Cash
        '
        Me.MnuJs_Cash.Name = "MnuJs_Cash"
        Me.MnuJs_Cash.Size = New System.Drawing.Size(268, 22)
        Me.MnuJs_Cash.Text = "交易结算"
        '
        'MnuDoc_Find
        '
        Me.MnuDoc_Find.Name = "MnuDoc_Find"
        Me.MnuDoc_Find.Size = New System.Drawing.Size(268, 22)
        Me.MnuDoc_Find.Text = "商品查询"
        '
        'MnuChg_ZD_Je
        '
        Me.MnuChg_ZD_Je.Name = "MnuChg_ZD_Je"
        Me.MnuChg_ZD_Je.Size = New System.Drawing.Size(268, 22)
        Me.MnuChg_ZD_Je.Text = "改整单金额"
        '
        'Mnuhjje_del_xsd
        '
        Me.Mnuhjje_del_xsd.Name = "Mnuhjje_del_xsd"
        Me.Mnuhjje_del_xsd.Size = New System.Drawing.Size(268, 22)
        Me.Mnuhjje_del_xsd.Text = "合计抹零"
        '
        'mnujyzk
        '
        Me.mnujyzk.Name = "mnujyzk"
        Me.mnujyzk.Size = New System.Drawing.Size(268, 22)
        Me.mnujyzk.Text = "整单打折"
        '
        'mnuqxjy
        '
        Me.mnuqxjy.Name = "mnuqxjy"
        Me.mnuqxjy.Size = New System.Drawing.Size(268, 22)
        Me.mnuqxjy.Text = "取消交易"
        '
        'mnudpzk
        '
        Me.mnudpzk.Name = "mnudpzk"
        Me.mnudpzk.Size = New System.Drawing.Size(268, 22)
        Me.mnudpzk.Text = "单品打折"
        '
        'MnuChgSL
        '
        Me.MnuChgSL.Name = "MnuChgSL"
        Me.MnuChgSL.Size = New System.Drawing.Size(268, 22)
        Me.MnuChgSL.Text = "更改数量"
        '
        'mnudel
        '
        Me.mnudel.Name = "mnudel"
        Me.mnudel.Size = New System.Drawing.Size(268, 22)
        Me.mnudel.Text = "删除商品"
        '
        'MnuHyk
        '
        Me.MnuHyk.Name = "MnuHyk"
        Me.MnuHyk.Size = New System.Drawing.Size(268, 22)
        Me.MnuHyk.Text = "会员消费"
        '
        'MnuZsSp
        '
        Me.MnuZsSp.Name = "MnuZsSp"
        Me.MnuZsSp.Size = New System.Drawing.Size(268, 22)
        Me.MnuZsSp.Text = "赠送商品 Ctrl + E"
        '
        'MNUTh_SOu_Djbh
        '
        Me.MNUTh_SOu_Djbh.Name = "MNUTh_SOu_Djbh"
        Me.MNUTh_SOu_Djbh.Size = New System.Drawing.Size(268, 22)
        Me.MNUTh_SOu_Djbh.Text = "按单退货"
        '
        'MnuOpenCash
        '
        Me.MnuOpenCash.Name = "MnuOpenCash"
        Me.MnuOpenCash.Size = New System.Drawing.Size(268, 22)
        Me.MnuOpenCash.Text = "打开钱箱"
        '
        'MnuJygq
        '
        Me.MnuJygq.Name = "MnuJygq"
        Me.MnuJygq.Size = New System.Drawing.Size(268, 22)
        Me.MnuJygq.Text = "挂单"
        '
        'Mnujytc
        '
        Me.Mnujytc.Name = "Mnujytc"
        Me.Mnujytc.Size = New System.Drawing.Size(268, 22)
        Me.Mnujytc.Text = "取单"
        '
        'MnuCj
        '
        Me.MnuCj.Name = "MnuCj"
        Me.MnuCj.Size = New System.Drawing.Size(268, 22)
        Me.MnuCj.Text = "出金"
        '
        'MnuRj
        '
        Me.MnuRj.Name = "MnuRj"
        Me.MnuRj.Size = New System.Drawing.Size(268, 22)
        Me.MnuRj.Text = "入金"
        '
        'MnuSjyd_new
        '
        Me.MnuSjyd_new.Name = "MnuSjyd_new"
        Me.MnuSjyd_new.Size = New System.Drawing.Size(268, 22)
        Me.MnuSjyd_new.Text = "预订书籍"
        '
        'MnuSjyd_Qbook
        '
        Me.MnuSjyd_Qbook.Name = "MnuSjyd_Qbook"
        Me.MnuSjyd_Qbook.Size = New System.Drawing.Size(268, 22)
        Me.MnuSjyd_Qbook.Text = "预订取书"
        '
        'MnuChg_GH
        '
        Me.MnuChg_GH.Name = "MnuChg_GH"
        Me.MnuChg_GH.Size = New System.Drawing.Size(268, 22)
        Me.MnuChg_GH.Text = "更换操作员"
        '
        'MnuRe_Prn
        '
        Me.MnuRe_Prn.Name = "MnuRe_Prn"
        Me.MnuRe_Prn.Size = New System.Drawing.Size(268, 22)
        Me.MnuRe_Prn.Text = "重复打印小票"
        '
        'MnuLock_Screen
        '
        Me.MnuLock_Screen.Name = "MnuLock_Screen"
        Me.MnuLock_Screen.Size = New System.Drawing.Size(268, 22)
        Me.MnuLock_Screen.Text = "锁住屏幕"
        '
        'MnuHy_Lsqk_Js
        '
        Me.MnuHy_Lsqk_Js.Name = "MnuHy_Lsqk_Js"
        Me.MnuHy_Lsqk_Js.Size = New System.Drawing.Size(268, 22)
        Me.MnuHy_Lsqk_Js.Text = "会员欠款结算"
        '
        'MnuUseHyJf
        '
        Me.MnuUseHyJf.Name = "MnuUseHyJf"
        Me.MnuUseHyJf.Size = New System.Drawing.Size(268, 22)
        Me.MnuUseHyJf.Text = "积分换购"
        '
        'MnuAddHy
        '
        Me.MnuAddHy.Name = "MnuAddHy"
        Me.MnuAddHy.Size = New System.Drawing.Size(268, 22)
        Me.MnuAddHy.Text = "新增会员"
        '
        'MnuHy_CZ
        '
        Me.MnuHy_CZ.Name = "MnuHy_CZ"
        Me.MnuHy_CZ.Size = New System.Drawing.Size(268, 22)
        Me.MnuHy_CZ.Text = "会员充值"
        '
        'MnuHy_Chg_Pass
        '
        Me.MnuHy_Chg_Pass.Name = "MnuHy_Chg_Pass"
        Me.MnuHy_Chg_Pass.Size = New System.Drawing.Size(268, 22)
        Me.MnuHy_Chg_Pass.Text = "更改会员密码"
        '
        'Mnuaddsp
        '
        Me.Mnuaddsp.Name = "Mnuaddsp"
        Me.Mnuaddsp.Size = New System.Drawing.Size(268, 22)
        Me.Mnuaddsp.Text = "新增商品"
        '
        'MnuSelectHd
        '
        Me.MnuSelectHd.Name = "MnuSelectHd"
        Me.MnuSelectHd.Size = New System.Drawing.Size(268, 22)
        Me.MnuSelectHd.Text = "查看活动"
        '
        'MnuComputer
        '
        Me.MnuComputer.Name = "MnuComputer"
        Me.MnuComputer.Size = New System.Drawing.Size(268, 22)
        Me.MnuComputer.Text = "计算器"
        '
        'MnuIn_SP
        '
        Me.MnuIn_SP.Name = "MnuIn_SP"
        Me.MnuIn_SP.Size = New System.Drawing.Size(268, 22)
        Me.MnuIn_SP.Text = "导入商品清单"
        '
        'MnuLsjr_Find
        '
        Me.MnuLsjr_Find.Name = "MnuLsjr_Find"
        Me.MnuLsjr_Find.Size = New System.Drawing.Size(268, 22)
        Me.MnuLsjr_Find.Text = "查询零售记录"
        '
        'MnuCrjjr_Find
        '
        Me.MnuCrjjr_Find.Name = "MnuCrjjr_Find"
        Me.MnuCrjjr_Find.Size = New System.Drawing.Size(268, 22)
        Me.MnuCrjjr_Find.Text = "出入金记录查询"
        '
        'MnuJbbb
        '
        Me.MnuJbbb.Name = "MnuJbbb"
        Me.MnuJbbb.Size = New System.Drawing.Size(268, 22)
        Me.MnuJbbb.Text = "交班报表"
        '
        'mnuset_gsxx
        '
        Me.mnuset_gsxx.Name = "mnuset_gsxx"
        Me.mnuset_gsxx.Size = New System.Drawing.Size(268, 22)
        Me.mnuset_gsxx.Text = "设置公司信息"
        '
        'MnuSet_Wjsb
        '
        Me.MnuSet_Wjsb.Name = "MnuSet_Wjsb"
        Me.MnuSet_Wjsb.Size = New System.Drawing.Size(268, 22)
        Me.MnuSet_Wjsb.Text = "设置外接设备"
        '
        'MnuSet_Para
        '
        Me.MnuSet_Para.Name = "MnuSet_Para"
        Me.MnuSet_Para.Size = New System.Drawing.Size(268, 22)
        Me.MnuSet_Para.Text = "设置零售参数"
        '
        'MnuSet_Table
        '
        Me.MnuSet_Table.Name = "MnuSet_Table"
        Me.MnuSet_Table.Size = New System.Drawing.Size(268, 22)
        Me.MnuSet_Table.Text = "表格设置"
        '
        'MnuPrnSet
        '
        Me.MnuPrnSet.Name = "MnuPrnSet"
        Me.MnuPrnSet.Size = New System.Drawing.Size(268, 22)
        Me.MnuPrnSet.Text = "打印设置"
        '
        'MnuSet_Offlinesale
        '
        Me.MnuSet_Offlinesale.Name = "MnuSet_Offlinesale"
        Me.MnuSet_Offlinesale.Size = New System.Drawing.Size(268, 22)
        Me.MnuSet_Offlinesale.Text = "启用、关闭断网销售状态"
        '
        'MnuOfflineSale_Upload
        '
        Me.MnuOfflineSale_Upload.Name = "MnuOfflineSale_Upload"
        Me.MnuOfflineSale_Upload.Size = New System.Drawing.Size(268, 22)
        Me.MnuOfflineSale_Upload.Text = "将断网单据上传到主机"
        '
        'MnuOfflineSale_Down
        '
        Me.MnuOfflineSale_Down.Name = "MnuOfflineSale_Down"
        Me.MnuOfflineSale_Down.Size = New System.Drawing.Size(268, 22)
        Me.MnuOfflineSale_Down.Text = "将断网单据上传到主机、并下载资料"
        '
        'MnuSys_Rec
        '
        Me.MnuSys_Rec.Name = "MnuSys_Rec"
        Me.MnuSys_Rec.Size = New System.Drawing.Size(268, 22)
        Me.MnuSys_Rec.Text = "系统日志"
        '
        'MnuSoft_Update
        '
        Me.MnuSoft_Update.Name = "MnuSoft_Update"
        Me.MnuSoft_Update.Size = New System.Drawing.Size(268, 22)
        Me.MnuSoft_Update.Text = "软件升级"
        '
        'MnuAbout
        '
        Me.MnuAbout.Name = "MnuAbout"
        Me.MnuAbout.Size = New System.Drawing.Size(268, 22)
        Me.MnuAbout.Text = "关于系统"
        '
        'MnuHelp
        '
        Me.MnuHelp.Name = "MnuHelp"
        Me.MnuHelp.Size = New System.Drawing.Size(268, 22)
        Me.MnuHelp.Text = "帮助"
        '
        'MnuExit
        '
        Me.MnuExit.Name = "MnuExit"
        Me.MnuExit.Size = New System.Drawing.Size(268, 22)
        Me.MnuExit.Text = "退出零售"
        '
        'PanInput_sp
        '
        Me.PanInput_sp.Controls.Add(Me.Label9)
        Me.PanInput_sp.Controls.Add(Me.lbkcsl)
        Me.PanInput_sp.Controls.Add(Me.txtbhtm)
        Me.PanInput_sp.Controls.Add(Me.LBBHTM_Get_Focus)
        Me.PanInput_sp.Controls.Add(Me.LBBHTM)
        Me.PanInput_sp.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanInput_sp.Location = New System.Drawing.Point(0, 0)
        Me.PanInput_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.PanInput_sp.Name = "PanInput_sp"
        Me.PanInput_sp.Size = New System.Drawing.Size(499, 52)
        Me.PanInput_sp.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(343, 38)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 11)
        Me.Label9.TabIndex = 720
        Me.Label9.Text = "可扫微信/支付宝的付款码结算"
        '
        'lbkcsl
        '
        Me.lbkcsl.AutoSize = True
        Me.lbkcsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbkcsl.Location = New System.Drawing.Point(343, 22)
        Me.lbkcsl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbkcsl.Name = "lbkcsl"
        Me.lbkcsl.Size = New System.Drawing.Size(12, 12)
        Me.lbkcsl.TabIndex = 719
        Me.lbkcsl.Text = "0"
        '
        'LBBHTM_Get_Focus
        '
        Me.LBBHTM_Get_Focus.AutoSize = True
        Me.LBBHTM_Get_Focus.Font = New System.Drawing.Font("宋体", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBBHTM_Get_Focus.Location = New System.Drawing.Point(343, 7)
        Me.LBBHTM_Get_Focus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBBHTM_Get_Focus.Name = "LBBHTM_Get_Focus"
        Me.LBBHTM_Get_Focus.Size = New System.Drawing.Size(17, 11)
        Me.LBBHTM_Get_Focus.TabIndex = 716
        Me.LBBHTM_Get_Focus.Text = "F1"
        '
        'PanInput
        '
        Me.PanInput.BackColor = System.Drawing.Color.LightGray
        Me.PanInput.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanInput.Controls.Add(Me.btnwmsp)
        Me.PanInput.Controls.Add(Me.PanInput_sp)
        Me.PanInput.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanInput.Location = New System.Drawing.Point(0, 379)
        Me.PanInput.Margin = New System.Windows.Forms.Padding(2)
        Me.PanInput.Name = "PanInput"
        Me.PanInput.Size = New System.Drawing.Size(508, 56)
        Me.PanInput.TabIndex = 0
        '
        'btnwmsp
        '
        Me.btnwmsp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnwmsp.Location = New System.Drawing.Point(426, 2)
        Me.btnwmsp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnwmsp.Name = "btnwmsp"
        Me.btnwmsp.Size = New System.Drawing.Size(75, 50)
        Me.btnwmsp.TabIndex = 722
        Me.btnwmsp.Text = "无码商品 alt + W"
        Me.btnwmsp.UseVisualStyleBackColor = True
        '
        'PanMain
        '
        Me.PanMain.BackColor = System.Drawing.Color.Teal
        Me.PanMain.Controls.Add(Me.Panel7)
        Me.PanMain.Controls.Add(Me.txtgh)
        Me.PanMain.Controls.Add(Me.txtdjbh)
        Me.PanMain.Controls.Add(Me.lbmain)
        Me.PanMain.Controls.Add(Me.Label6)
        Me.PanMain.Controls.Add(Me.lbjqbh)
        Me.PanMain.Controls.Add(Me.Label4)
        Me.PanMain.Controls.Add(Me.txtStoreName)
        Me.PanMain.Controls.Add(Me.Label10)
        Me.PanMain.Controls.Add(Me.Label12)
        Me.PanMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanMain.Location = New System.Drawing.Point(0, 0)
        Me.PanMain.Margin = New System.Windows.Forms.Padding(2)
        Me.PanMain.Name = "PanMain"
        Me.PanMain.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.PanMain.Size = New System.Drawing.Size(1008, 51)
        Me.PanMain.TabIndex = 741
        '
        'lbmain
        '
        Me.lbmain.AutoSize = True
        Me.lbmain.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lbmain.ForeColor = System.Drawing.Color.White
        Me.lbmain.Location = New System.Drawing.Point(15, 14)
        Me.lbmain.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbmain.Name = "lbmain"
        Me.lbmain.Size = New System.Drawing.Size(68, 27)
        Me.lbmain.TabIndex = 730
        Me.lbmain.Text = "总店"
        '
        'ContextMenuStrip_In_Sp
        '
        Me.ContextMenuStrip_In_Sp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从txt文件导入ToolStripMenuItem2, Me.从Excel文件导入ToolStripMenuItem2})
        Me.ContextMenuStrip_In_Sp.Name = "ContextMenuStrip_In_Sp"
        Me.ContextMenuStrip_In_Sp.Size = New System.Drawing.Size(166, 48)
        '
        '从txt文件导入ToolStripMenuItem2
        '
        Me.从txt文件导入ToolStripMenuItem2.Name = "从txt文件导入ToolStripMenuItem2"
        Me.从txt文件导入ToolStripMenuItem2.Size = New System.Drawing.Size(165, 22)
        Me.从txt文件导入ToolStripMenuItem2.Text = "从txt文件导入"
        '
        '从Excel文件导入ToolStripMenuItem2
        '
        Me.从Excel文件导入ToolStripMenuItem2.Name = "从Excel文件导入ToolStripMenuItem2"
        Me.从Excel文件导入ToolStripMenuItem2.Size = New System.Drawing.Size(165, 22)
        Me.从Excel文件导入ToolStripMenuItem2.Text = "从Excel文件导入"
        '
        '从txt文件导入ToolStripMenuItem
        '
        Me.从txt文件导入ToolStripMenuItem.Name = "从txt文件导入ToolStripMenuItem"
        Me.从txt文件导入ToolStripMenuItem.Size = New System.Drawing.Size(190, 24)
        Me.从txt文件导入ToolStripMenuItem.Text = "从txt文件导入"
        '
        '从Excel文件导入ToolStripMenuItem
        '
        Me.从Excel文件导入ToolStripMenuItem.Name = "从Excel文件导入ToolStripMenuItem"
        Me.从Excel文件导入ToolStripMenuItem.Size = New System.Drawing.Size(190, 24)
        Me.从Excel文件导入ToolStripMenuItem.Text = "从Excel文件导入"
        '
        'Timer_time
        '
        Me.Timer_time.Enabled = True
        Me.Timer_time.Interval = 500
        '
        'SplitContainer_Sp
        '
        Me.SplitContainer_Sp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Sp.Location = New System.Drawing.Point(0, 101)
        Me.SplitContainer_Sp.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer_Sp.Name = "SplitContainer_Sp"
        '
        'SplitContainer_Sp.Panel1
        '
        Me.SplitContainer_Sp.Panel1.Controls.Add(Me.DGV)
        Me.SplitContainer_Sp.Panel1.Controls.Add(Me.PanInput)
        Me.SplitContainer_Sp.Panel1MinSize = 300
        '
        'SplitContainer_Sp.Panel2
        '
        Me.SplitContainer_Sp.Panel2.Controls.Add(Me.FlowLayoutDoc)
        Me.SplitContainer_Sp.Panel2.Controls.Add(Me.FlowLayoutDocSPLBmin)
        Me.SplitContainer_Sp.Panel2.Controls.Add(Me.FlowLayoutDocSPLBmax)
        Me.SplitContainer_Sp.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer_Sp.Panel2MinSize = 0
        Me.SplitContainer_Sp.Size = New System.Drawing.Size(1008, 435)
        Me.SplitContainer_Sp.SplitterDistance = 508
        Me.SplitContainer_Sp.SplitterWidth = 3
        Me.SplitContainer_Sp.TabIndex = 0
        '
        'FlowLayoutDoc
        '
        Me.FlowLayoutDoc.AutoScroll = True
        Me.FlowLayoutDoc.BackColor = System.Drawing.Color.Gainsboro
        Me.FlowLayoutDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutDoc.Location = New System.Drawing.Point(0, 110)
        Me.FlowLayoutDoc.Margin = New System.Windows.Forms.Padding(2)
        Me.FlowLayoutDoc.Name = "FlowLayoutDoc"
        Me.FlowLayoutDoc.Size = New System.Drawing.Size(439, 325)
        Me.FlowLayoutDoc.TabIndex = 1
        '
        'FlowLayoutDocSPLBmin
        '
        Me.FlowLayoutDocSPLBmin.AutoScroll = True
        Me.FlowLayoutDocSPLBmin.BackColor = System.Drawing.Color.Gainsboro
        Me.FlowLayoutDocSPLBmin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutDocSPLBmin.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutDocSPLBmin.Location = New System.Drawing.Point(0, 54)
        Me.FlowLayoutDocSPLBmin.Margin = New System.Windows.Forms.Padding(1)
        Me.FlowLayoutDocSPLBmin.Name = "FlowLayoutDocSPLBmin"
        Me.FlowLayoutDocSPLBmin.Size = New System.Drawing.Size(439, 56)
        Me.FlowLayoutDocSPLBmin.TabIndex = 7
        Me.FlowLayoutDocSPLBmin.WrapContents = False
        '
        'FlowLayoutDocSPLBmax
        '
        Me.FlowLayoutDocSPLBmax.AutoScroll = True
        Me.FlowLayoutDocSPLBmax.BackColor = System.Drawing.Color.Gainsboro
        Me.FlowLayoutDocSPLBmax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutDocSPLBmax.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutDocSPLBmax.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutDocSPLBmax.Margin = New System.Windows.Forms.Padding(1)
        Me.FlowLayoutDocSPLBmax.Name = "FlowLayoutDocSPLBmax"
        Me.FlowLayoutDocSPLBmax.Size = New System.Drawing.Size(439, 54)
        Me.FlowLayoutDocSPLBmax.TabIndex = 6
        Me.FlowLayoutDocSPLBmax.WrapContents = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel3.Controls.Add(Me.txtcpbh)
        Me.Panel3.Controls.Add(Me.chklike)
        Me.Panel3.Controls.Add(Me.btnminlb_left)
        Me.Panel3.Controls.Add(Me.btnmaxlb_left)
        Me.Panel3.Controls.Add(Me.btndoc_down)
        Me.Panel3.Controls.Add(Me.btndoc_up)
        Me.Panel3.Controls.Add(Me.btnminlb_right)
        Me.Panel3.Controls.Add(Me.btnmaxlb_right)
        Me.Panel3.Controls.Add(Me.BtnFindSp)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(439, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(58, 435)
        Me.Panel3.TabIndex = 9
        '
        'txtcpbh
        '
        Me.txtcpbh.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtcpbh.Location = New System.Drawing.Point(16, 370)
        Me.txtcpbh.Margin = New System.Windows.Forms.Padding(2)
        Me.txtcpbh.Name = "txtcpbh"
        Me.txtcpbh.Size = New System.Drawing.Size(114, 30)
        Me.txtcpbh.TabIndex = 1
        Me.txtcpbh.Visible = False
        '
        'chklike
        '
        Me.chklike.AutoSize = True
        Me.chklike.Checked = True
        Me.chklike.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chklike.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chklike.Location = New System.Drawing.Point(2, 403)
        Me.chklike.Margin = New System.Windows.Forms.Padding(2)
        Me.chklike.Name = "chklike"
        Me.chklike.Padding = New System.Windows.Forms.Padding(4, 0, 0, 12)
        Me.chklike.Size = New System.Drawing.Size(58, 30)
        Me.chklike.TabIndex = 39
        Me.chklike.Text = "模糊"
        Me.chklike.UseVisualStyleBackColor = True
        Me.chklike.Visible = False
        '
        'btnminlb_left
        '
        Me.btnminlb_left.BackColor = System.Drawing.Color.Transparent
        Me.btnminlb_left.BackgroundImage = CType(resources.GetObject("btnminlb_left.BackgroundImage"), System.Drawing.Image)
        Me.btnminlb_left.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnminlb_left.FlatAppearance.BorderSize = 0
        Me.btnminlb_left.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnminlb_left.Location = New System.Drawing.Point(0, 66)
        Me.btnminlb_left.Margin = New System.Windows.Forms.Padding(2)
        Me.btnminlb_left.Name = "btnminlb_left"
        Me.btnminlb_left.Size = New System.Drawing.Size(27, 42)
        Me.btnminlb_left.TabIndex = 12
        Me.btnminlb_left.UseVisualStyleBackColor = False
        '
        'btnmaxlb_left
        '
        Me.btnmaxlb_left.BackColor = System.Drawing.Color.Transparent
        Me.btnmaxlb_left.BackgroundImage = CType(resources.GetObject("btnmaxlb_left.BackgroundImage"), System.Drawing.Image)
        Me.btnmaxlb_left.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmaxlb_left.FlatAppearance.BorderColor = System.Drawing.Color.LightSeaGreen
        Me.btnmaxlb_left.FlatAppearance.BorderSize = 0
        Me.btnmaxlb_left.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmaxlb_left.Location = New System.Drawing.Point(0, 9)
        Me.btnmaxlb_left.Margin = New System.Windows.Forms.Padding(2)
        Me.btnmaxlb_left.Name = "btnmaxlb_left"
        Me.btnmaxlb_left.Size = New System.Drawing.Size(27, 42)
        Me.btnmaxlb_left.TabIndex = 11
        Me.btnmaxlb_left.UseVisualStyleBackColor = False
        '
        'btndoc_down
        '
        Me.btndoc_down.BackColor = System.Drawing.Color.Transparent
        Me.btndoc_down.BackgroundImage = CType(resources.GetObject("btndoc_down.BackgroundImage"), System.Drawing.Image)
        Me.btndoc_down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndoc_down.FlatAppearance.BorderSize = 0
        Me.btndoc_down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndoc_down.Location = New System.Drawing.Point(8, 181)
        Me.btndoc_down.Margin = New System.Windows.Forms.Padding(2)
        Me.btndoc_down.Name = "btndoc_down"
        Me.btndoc_down.Size = New System.Drawing.Size(44, 57)
        Me.btndoc_down.TabIndex = 10
        Me.btndoc_down.UseVisualStyleBackColor = False
        '
        'btndoc_up
        '
        Me.btndoc_up.BackColor = System.Drawing.Color.Transparent
        Me.btndoc_up.BackgroundImage = CType(resources.GetObject("btndoc_up.BackgroundImage"), System.Drawing.Image)
        Me.btndoc_up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndoc_up.FlatAppearance.BorderSize = 0
        Me.btndoc_up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndoc_up.Location = New System.Drawing.Point(8, 118)
        Me.btndoc_up.Margin = New System.Windows.Forms.Padding(2)
        Me.btndoc_up.Name = "btndoc_up"
        Me.btndoc_up.Size = New System.Drawing.Size(44, 57)
        Me.btndoc_up.TabIndex = 9
        Me.btndoc_up.UseVisualStyleBackColor = False
        '
        'btnminlb_right
        '
        Me.btnminlb_right.BackColor = System.Drawing.Color.Transparent
        Me.btnminlb_right.BackgroundImage = CType(resources.GetObject("btnminlb_right.BackgroundImage"), System.Drawing.Image)
        Me.btnminlb_right.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnminlb_right.FlatAppearance.BorderSize = 0
        Me.btnminlb_right.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnminlb_right.Location = New System.Drawing.Point(32, 66)
        Me.btnminlb_right.Margin = New System.Windows.Forms.Padding(2)
        Me.btnminlb_right.Name = "btnminlb_right"
        Me.btnminlb_right.Size = New System.Drawing.Size(27, 42)
        Me.btnminlb_right.TabIndex = 8
        Me.btnminlb_right.UseVisualStyleBackColor = False
        '
        'btnmaxlb_right
        '
        Me.btnmaxlb_right.BackColor = System.Drawing.Color.Transparent
        Me.btnmaxlb_right.BackgroundImage = CType(resources.GetObject("btnmaxlb_right.BackgroundImage"), System.Drawing.Image)
        Me.btnmaxlb_right.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmaxlb_right.FlatAppearance.BorderSize = 0
        Me.btnmaxlb_right.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmaxlb_right.Location = New System.Drawing.Point(32, 9)
        Me.btnmaxlb_right.Margin = New System.Windows.Forms.Padding(2)
        Me.btnmaxlb_right.Name = "btnmaxlb_right"
        Me.btnmaxlb_right.Size = New System.Drawing.Size(27, 42)
        Me.btnmaxlb_right.TabIndex = 7
        Me.btnmaxlb_right.UseVisualStyleBackColor = False
        '
        'BtnFindSp
        '
        Me.BtnFindSp.AutoSize = True
        Me.BtnFindSp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnFindSp.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnFindSp.Location = New System.Drawing.Point(0, 380)
        Me.BtnFindSp.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnFindSp.Name = "BtnFindSp"
        Me.BtnFindSp.Size = New System.Drawing.Size(58, 55)
        Me.BtnFindSp.TabIndex = 26
        Me.BtnFindSp.Text = "商品筛选"
        Me.BtnFindSp.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Timerqt2_disp_GG
        '
        Me.Timerqt2_disp_GG.Interval = 3000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PanHeader4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 536)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 194)
        Me.Panel1.TabIndex = 744
        '
        'Timer_GD_disp
        '
        Me.Timer_GD_disp.Enabled = True
        Me.Timer_GD_disp.Interval = 120000
        '
        'frmqt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.SplitContainer_Sp)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pantop)
        Me.Controls.Add(Me.PanMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "前台零售"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pantop.ResumeLayout(False)
        Me.PanHeader2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanHeader3.ResumeLayout(False)
        Me.PanHeader3.PerformLayout()
        Me.PanHeader4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.FlowLayoutPanel_Btn.ResumeLayout(False)
        Me.Panselect.ResumeLayout(False)
        Me.PanBz.ResumeLayout(False)
        Me.PanBz.PerformLayout()
        Me.PanYwy.ResumeLayout(False)
        Me.PanYwy.PerformLayout()
        Me.PanCk.ResumeLayout(False)
        Me.PanCk.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.PanInput_hjqt.ResumeLayout(False)
        Me.PanInput_hjqt.PerformLayout()
        Me.PanInput_hjje.ResumeLayout(False)
        Me.PanInput_hjje.PerformLayout()
        Me.Panywlx.ResumeLayout(False)
        Me.Panywlx.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.dgvprn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PanInput_sp.ResumeLayout(False)
        Me.PanInput_sp.PerformLayout()
        Me.PanInput.ResumeLayout(False)
        Me.PanMain.ResumeLayout(False)
        Me.PanMain.PerformLayout()
        Me.ContextMenuStrip_In_Sp.ResumeLayout(False)
        Me.SplitContainer_Sp.Panel1.ResumeLayout(False)
        Me.SplitContainer_Sp.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_Sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_Sp.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
