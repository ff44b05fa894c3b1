Partial Class FrmDOC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDOC))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtsh = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtdj = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtspmc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtTxm = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbDw = New System.Windows.Forms.ComboBox()
        Me.txtpfzk2 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txtpfzk1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtjhzk = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Txtzdlszk = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Txtlszk = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Chkjfsp_flag = New System.Windows.Forms.CheckBox()
        Me.Chkstop_flag = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmbcbs = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnselectdw = New System.Windows.Forms.Button()
        Me.btnState = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.BtnSelect_spbh = New System.Windows.Forms.Button()
        Me.BtnLb_GEt = New System.Windows.Forms.Button()
        Me.CmbLb = New ComboBoxTreeView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txthydj = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txthyzk = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtzdpfdj = New System.Windows.Forms.TextBox()
        Me.txtlsdj = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtpfdj2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtzdlsdj = New System.Windows.Forms.TextBox()
        Me.txtpfdj1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtjhdj = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtzdpfzk = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtpfdj4 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtpfdj3 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtpfzk3 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtpfzk4 = New System.Windows.Forms.TextBox()
        Me.Txtcbj = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chktzs_flag = New System.Windows.Forms.CheckBox()
        Me.chkqk_Flag = New System.Windows.Forms.CheckBox()
        Me.chkkctx_flag = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.panpfzk34 = New System.Windows.Forms.Panel()
        Me.Uc_Gys1 = New Uc_Gys()
        Me.btnselectbc = New System.Windows.Forms.Button()
        Me.txtys = New System.Windows.Forms.TextBox()
        Me.cmbdz = New System.Windows.Forms.ComboBox()
        Me.txttcds = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cmbkb = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbyz = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbzz = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Btnqtsx1_GEt = New System.Windows.Forms.Button()
        Me.cmbqtsx1 = New ComboBoxTreeView()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cmbbc = New System.Windows.Forms.ComboBox()
        Me.cmbzd = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.btnkwinfo = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Txtkcsx = New System.Windows.Forms.TextBox()
        Me.Txtkcxx = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LbReadme_Zk = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LbSou_bkid = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.PanLeft = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSet_doc_yw_newadd_mode = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.DGVfzb = New System.Windows.Forms.DataGridView()
        Me.Chkfzb_Lock = New System.Windows.Forms.CheckBox()
        Me.TabSP = New System.Windows.Forms.TabControl()
        Me.TabPage_kc = New System.Windows.Forms.TabPage()
        Me.BtnChg_kc = New System.Windows.Forms.Button()
        Me.btnpfxs = New System.Windows.Forms.Button()
        Me.btncgjh = New System.Windows.Forms.Button()
        Me.txttotaljhsl = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txttotalsalesl = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtZhsalesj = New System.Windows.Forms.TextBox()
        Me.Lbqc_kc = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtZhjhsj = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtzhjhj = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DGVkcsl = New System.Windows.Forms.DataGridView()
        Me.TabPage_fdjgb = New System.Windows.Forms.TabPage()
        Me.DGVStoreNamejg = New System.Windows.Forms.DataGridView()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Btnhelp_FDJG_Use = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TabPage_khjg = New System.Windows.Forms.TabPage()
        Me.DGVkhjg = New System.Windows.Forms.DataGridView()
        Me.pankhjg = New System.Windows.Forms.Panel()
        Me.Btnkhjg_add = New System.Windows.Forms.Button()
        Me.Btnkhjg_chg = New System.Windows.Forms.Button()
        Me.Btnkhjg_del = New System.Windows.Forms.Button()
        Me.Btnkhjg_cls = New System.Windows.Forms.Button()
        Me.TabPage_history_xs = New System.Windows.Forms.TabPage()
        Me.dgvhistory_pf = New System.Windows.Forms.DataGridView()
        Me.panhistory_pf = New System.Windows.Forms.Panel()
        Me.btnhistory_pf_more = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TabPage_gysjg = New System.Windows.Forms.TabPage()
        Me.DGVgysjg = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Btngysjg_add = New System.Windows.Forms.Button()
        Me.Btngysjg_chg = New System.Windows.Forms.Button()
        Me.Btngysjg_del = New System.Windows.Forms.Button()
        Me.Btngysjg_cls = New System.Windows.Forms.Button()
        Me.TabPage_history_jh = New System.Windows.Forms.TabPage()
        Me.dgvhistory_jh = New System.Windows.Forms.DataGridView()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.btnhistory_jh_more = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TabPage_hylbzk = New System.Windows.Forms.TabPage()
        Me.DGVhylbzk = New System.Windows.Forms.DataGridView()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TabPage_saleset = New System.Windows.Forms.TabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.TxtKczxtxm = New System.Windows.Forms.TextBox()
        Me.btnkczx_cls_bkid = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.BtnSelect_spbh_1 = New System.Windows.Forms.Button()
        Me.TxtXzsl = New System.Windows.Forms.TextBox()
        Me.Btnczreadme = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lbkczxbkid = New System.Windows.Forms.Label()
        Me.lbkczxspmc = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtthrq = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Txtxgsl = New System.Windows.Forms.TextBox()
        Me.ChkXgsp_Flag = New System.Windows.Forms.CheckBox()
        Me.TabPage_pic = New System.Windows.Forms.TabPage()
        Me.UC_imglist1 = New UC_imglist()
        Me.TabPage_spjj = New System.Windows.Forms.TabPage()
        Me.Txtspjj = New System.Windows.Forms.RichTextBox()
        Me.Paninfo = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.PanBtn = New System.Windows.Forms.Panel()
        Me.btnmult_add = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnChg = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.BtnCls = New System.Windows.Forms.Button()
        Me.btnprnbjq = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timelivdog = New System.Windows.Forms.Timer(Me.components)
        Me.选项ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.保存后界面保留不清空ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.光标模式修改零售折扣方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.一品多码F3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.条码自动创建规则 = New System.Windows.Forms.ToolStripMenuItem()
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_doc_yw_newadd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnudoc_yw_newadd_simp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnudoc_yw_newadd_all = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.panpfzk34.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanLeft.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVfzb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSP.SuspendLayout()
        Me.TabPage_kc.SuspendLayout()
        CType(Me.DGVkcsl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_fdjgb.SuspendLayout()
        CType(Me.DGVStoreNamejg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.TabPage_khjg.SuspendLayout()
        CType(Me.DGVkhjg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pankhjg.SuspendLayout()
        Me.TabPage_history_xs.SuspendLayout()
        CType(Me.dgvhistory_pf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panhistory_pf.SuspendLayout()
        Me.TabPage_gysjg.SuspendLayout()
        CType(Me.DGVgysjg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.TabPage_history_jh.SuspendLayout()
        CType(Me.dgvhistory_jh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.TabPage_hylbzk.SuspendLayout()
        CType(Me.DGVhylbzk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel16.SuspendLayout()
        Me.TabPage_saleset.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage_pic.SuspendLayout()
        Me.TabPage_spjj.SuspendLayout()
        Me.Paninfo.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.PanBtn.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.选项ContextMenuStrip.SuspendLayout()
        Me.ContextMenuStrip_doc_yw_newadd.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "书号:"
        '
        'txtsh
        '
        Me.txtsh.Location = New System.Drawing.Point(69, 61)
        Me.txtsh.Name = "txtsh"
        Me.txtsh.Size = New System.Drawing.Size(86, 21)
        Me.txtsh.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtsh, "敲回车键，读取商品")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "元"
        '
        'txtdj
        '
        Me.txtdj.Location = New System.Drawing.Point(215, 87)
        Me.txtdj.Name = "txtdj"
        Me.txtdj.Size = New System.Drawing.Size(60, 21)
        Me.txtdj.TabIndex = 7
        Me.txtdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(173, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "单价:"
        '
        'txtspmc
        '
        Me.txtspmc.Location = New System.Drawing.Point(63, 35)
        Me.txtspmc.Name = "txtspmc"
        Me.txtspmc.Size = New System.Drawing.Size(234, 21)
        Me.txtspmc.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 12)
        Me.Label4.TabIndex = 600
        Me.Label4.Text = "*品名:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "*类别:"
        '
        'TxtTxm
        '
        Me.TxtTxm.Location = New System.Drawing.Point(63, 9)
        Me.TxtTxm.Name = "TxtTxm"
        Me.TxtTxm.Size = New System.Drawing.Size(144, 21)
        Me.TxtTxm.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 12)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "*条码:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 12)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "*单位:"
        '
        'CmbDw
        '
        Me.CmbDw.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDw.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDw.FormattingEnabled = True
        Me.CmbDw.Location = New System.Drawing.Point(63, 87)
        Me.CmbDw.Name = "CmbDw"
        Me.CmbDw.Size = New System.Drawing.Size(64, 20)
        Me.CmbDw.TabIndex = 6
        '
        'txtpfzk2
        '
        Me.txtpfzk2.Location = New System.Drawing.Point(92, 91)
        Me.txtpfzk2.Name = "txtpfzk2"
        Me.txtpfzk2.Size = New System.Drawing.Size(56, 21)
        Me.txtpfzk2.TabIndex = 6
        Me.txtpfzk2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "批发折扣2:"
        '
        'Txtpfzk1
        '
        Me.Txtpfzk1.Location = New System.Drawing.Point(92, 63)
        Me.Txtpfzk1.Name = "Txtpfzk1"
        Me.Txtpfzk1.Size = New System.Drawing.Size(56, 21)
        Me.Txtpfzk1.TabIndex = 4
        Me.Txtpfzk1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(21, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "批发折扣1:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(176, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "金额:"
        '
        'txtjhzk
        '
        Me.txtjhzk.Location = New System.Drawing.Point(92, 7)
        Me.txtjhzk.Name = "txtjhzk"
        Me.txtjhzk.Size = New System.Drawing.Size(56, 21)
        Me.txtjhzk.TabIndex = 0
        Me.txtjhzk.Text = "1.0000"
        Me.txtjhzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(27, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 12)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "进货折扣:"
        '
        'Txtzdlszk
        '
        Me.Txtzdlszk.Location = New System.Drawing.Point(92, 147)
        Me.Txtzdlszk.Name = "Txtzdlszk"
        Me.Txtzdlszk.Size = New System.Drawing.Size(56, 21)
        Me.Txtzdlszk.TabIndex = 10
        Me.Txtzdlszk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 156)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 12)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "最低零售折扣:"
        '
        'Txtlszk
        '
        Me.Txtlszk.Location = New System.Drawing.Point(92, 35)
        Me.Txtlszk.Name = "Txtlszk"
        Me.Txtlszk.Size = New System.Drawing.Size(56, 21)
        Me.Txtlszk.TabIndex = 2
        Me.Txtlszk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(27, 44)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 12)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "零售折扣:"
        '
        'Chkjfsp_flag
        '
        Me.Chkjfsp_flag.AutoSize = True
        Me.Chkjfsp_flag.Location = New System.Drawing.Point(86, 26)
        Me.Chkjfsp_flag.Name = "Chkjfsp_flag"
        Me.Chkjfsp_flag.Size = New System.Drawing.Size(72, 16)
        Me.Chkjfsp_flag.TabIndex = 3
        Me.Chkjfsp_flag.Text = "积分商品"
        Me.Chkjfsp_flag.UseVisualStyleBackColor = True
        '
        'Chkstop_flag
        '
        Me.Chkstop_flag.AutoSize = True
        Me.Chkstop_flag.Location = New System.Drawing.Point(164, 26)
        Me.Chkstop_flag.Name = "Chkstop_flag"
        Me.Chkstop_flag.Size = New System.Drawing.Size(72, 16)
        Me.Chkstop_flag.TabIndex = 4
        Me.Chkstop_flag.Text = "停用商品"
        Me.Chkstop_flag.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "出版社:"
        '
        'Cmbcbs
        '
        Me.Cmbcbs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbcbs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbcbs.FormattingEnabled = True
        Me.Cmbcbs.Location = New System.Drawing.Point(69, 34)
        Me.Cmbcbs.Name = "Cmbcbs"
        Me.Cmbcbs.Size = New System.Drawing.Size(210, 20)
        Me.Cmbcbs.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnselectdw)
        Me.Panel1.Controls.Add(Me.btnState)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.BtnSelect_spbh)
        Me.Panel1.Controls.Add(Me.BtnLb_GEt)
        Me.Panel1.Controls.Add(Me.CmbLb)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtspmc)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.TxtTxm)
        Me.Panel1.Controls.Add(Me.CmbDw)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtdj)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(7, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(310, 114)
        Me.Panel1.TabIndex = 0
        '
        'btnselectdw
        '
        Me.btnselectdw.Image = My.Resources.Resources.放大镜
        Me.btnselectdw.Location = New System.Drawing.Point(131, 86)
        Me.btnselectdw.Name = "btnselectdw"
        Me.btnselectdw.Size = New System.Drawing.Size(23, 21)
        Me.btnselectdw.TabIndex = 635
        Me.btnselectdw.TabStop = False
        Me.btnselectdw.UseVisualStyleBackColor = True
        '
        'btnState
        '
        Me.btnState.AutoSize = True
        Me.btnState.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnState.Location = New System.Drawing.Point(273, 8)
        Me.btnState.Name = "btnState"
        Me.btnState.Size = New System.Drawing.Size(27, 22)
        Me.btnState.TabIndex = 634
        Me.btnState.TabStop = False
        Me.btnState.Text = "▼"
        Me.btnState.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(278, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 633
        Me.Label12.Text = "元"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(211, 17)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(17, 12)
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "F1"
        '
        'BtnSelect_spbh
        '
        Me.BtnSelect_spbh.AutoSize = True
        Me.BtnSelect_spbh.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_spbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_spbh.Location = New System.Drawing.Point(230, 8)
        Me.BtnSelect_spbh.Name = "BtnSelect_spbh"
        Me.BtnSelect_spbh.Size = New System.Drawing.Size(40, 22)
        Me.BtnSelect_spbh.TabIndex = 1
        Me.BtnSelect_spbh.TabStop = False
        Me.BtnSelect_spbh.Text = "F2"
        Me.BtnSelect_spbh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelect_spbh.UseVisualStyleBackColor = True
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLb_GEt.Location = New System.Drawing.Point(253, 60)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(46, 21)
        Me.BtnLb_GEt.TabIndex = 5
        Me.BtnLb_GEt.TabStop = False
        Me.BtnLb_GEt.Text = "F4"
        Me.BtnLb_GEt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'CmbLb
        '
        Me.CmbLb.Allow_New_LB = False
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(63, 62)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(186, 20)
        Me.CmbLb.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txthydj)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txthyzk)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.txtzdpfdj)
        Me.Panel2.Controls.Add(Me.txtlsdj)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label51)
        Me.Panel2.Controls.Add(Me.txtpfdj2)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txtzdlsdj)
        Me.Panel2.Controls.Add(Me.txtpfdj1)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txtjhdj)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Txtlszk)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.txtjhzk)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Txtpfzk1)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtpfzk2)
        Me.Panel2.Controls.Add(Me.Txtzdlszk)
        Me.Panel2.Controls.Add(Me.txtzdpfzk)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(6, 126)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(311, 220)
        Me.Panel2.TabIndex = 1
        '
        'txthydj
        '
        Me.txthydj.Location = New System.Drawing.Point(216, 119)
        Me.txthydj.Name = "txthydj"
        Me.txthydj.Size = New System.Drawing.Size(60, 21)
        Me.txthydj.TabIndex = 9
        Me.txthydj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(176, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 12)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = "金额:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(280, 129)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 12)
        Me.Label18.TabIndex = 78
        Me.Label18.Text = "元"
        '
        'txthyzk
        '
        Me.txthyzk.Location = New System.Drawing.Point(92, 119)
        Me.txthyzk.Name = "txthyzk"
        Me.txthyzk.Size = New System.Drawing.Size(56, 21)
        Me.txthyzk.TabIndex = 8
        Me.txthyzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(27, 128)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "会员折扣:"
        '
        'txtzdpfdj
        '
        Me.txtzdpfdj.Location = New System.Drawing.Point(216, 175)
        Me.txtzdpfdj.Name = "txtzdpfdj"
        Me.txtzdpfdj.Size = New System.Drawing.Size(60, 21)
        Me.txtzdpfdj.TabIndex = 13
        Me.txtzdpfdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtlsdj
        '
        Me.txtlsdj.Location = New System.Drawing.Point(216, 35)
        Me.txtlsdj.Name = "txtlsdj"
        Me.txtlsdj.Size = New System.Drawing.Size(60, 21)
        Me.txtlsdj.TabIndex = 3
        Me.txtlsdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(176, 44)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 12)
        Me.Label38.TabIndex = 68
        Me.Label38.Text = "金额:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(176, 184)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 74
        Me.Label25.Text = "金额:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(280, 44)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(17, 12)
        Me.Label51.TabIndex = 67
        Me.Label51.Text = "元"
        '
        'txtpfdj2
        '
        Me.txtpfdj2.Location = New System.Drawing.Point(216, 91)
        Me.txtpfdj2.Name = "txtpfdj2"
        Me.txtpfdj2.Size = New System.Drawing.Size(60, 21)
        Me.txtpfdj2.TabIndex = 7
        Me.txtpfdj2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(280, 184)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(17, 12)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "元"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(176, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "金额:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(280, 101)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 12)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "元"
        '
        'txtzdlsdj
        '
        Me.txtzdlsdj.Location = New System.Drawing.Point(216, 147)
        Me.txtzdlsdj.Name = "txtzdlsdj"
        Me.txtzdlsdj.Size = New System.Drawing.Size(60, 21)
        Me.txtzdlsdj.TabIndex = 11
        Me.txtzdlsdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtpfdj1
        '
        Me.txtpfdj1.Location = New System.Drawing.Point(216, 63)
        Me.txtpfdj1.Name = "txtpfdj1"
        Me.txtpfdj1.Size = New System.Drawing.Size(60, 21)
        Me.txtpfdj1.TabIndex = 5
        Me.txtpfdj1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(176, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "金额:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(176, 156)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 12)
        Me.Label29.TabIndex = 71
        Me.Label29.Text = "金额:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(280, 72)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "元"
        '
        'txtjhdj
        '
        Me.txtjhdj.Location = New System.Drawing.Point(216, 7)
        Me.txtjhdj.Name = "txtjhdj"
        Me.txtjhdj.Size = New System.Drawing.Size(60, 21)
        Me.txtjhdj.TabIndex = 1
        Me.txtjhdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(280, 158)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(17, 12)
        Me.Label33.TabIndex = 70
        Me.Label33.Text = "元"
        '
        'txtzdpfzk
        '
        Me.txtzdpfzk.Location = New System.Drawing.Point(92, 175)
        Me.txtzdpfzk.Name = "txtzdpfzk"
        Me.txtzdpfzk.Size = New System.Drawing.Size(56, 21)
        Me.txtzdpfzk.TabIndex = 12
        Me.txtzdpfzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 12)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "最低批发折扣:"
        '
        'txtpfdj4
        '
        Me.txtpfdj4.Location = New System.Drawing.Point(210, 32)
        Me.txtpfdj4.Name = "txtpfdj4"
        Me.txtpfdj4.Size = New System.Drawing.Size(64, 21)
        Me.txtpfdj4.TabIndex = 3
        Me.txtpfdj4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(172, 41)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(35, 12)
        Me.Label50.TabIndex = 89
        Me.Label50.Text = "金额:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(277, 41)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(17, 12)
        Me.Label59.TabIndex = 88
        Me.Label59.Text = "元"
        '
        'txtpfdj3
        '
        Me.txtpfdj3.Location = New System.Drawing.Point(210, 4)
        Me.txtpfdj3.Name = "txtpfdj3"
        Me.txtpfdj3.Size = New System.Drawing.Size(64, 21)
        Me.txtpfdj3.TabIndex = 1
        Me.txtpfdj3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(172, 13)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(35, 12)
        Me.Label60.TabIndex = 87
        Me.Label60.Text = "金额:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(277, 13)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(17, 12)
        Me.Label61.TabIndex = 86
        Me.Label61.Text = "元"
        '
        'txtpfzk3
        '
        Me.txtpfzk3.Location = New System.Drawing.Point(74, 4)
        Me.txtpfzk3.Name = "txtpfzk3"
        Me.txtpfzk3.Size = New System.Drawing.Size(76, 21)
        Me.txtpfzk3.TabIndex = 0
        Me.txtpfzk3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(4, 13)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(65, 12)
        Me.Label62.TabIndex = 84
        Me.Label62.Text = "批发折扣3:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(4, 41)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(65, 12)
        Me.Label63.TabIndex = 85
        Me.Label63.Text = "批发折扣4:"
        '
        'txtpfzk4
        '
        Me.txtpfzk4.Location = New System.Drawing.Point(74, 32)
        Me.txtpfzk4.Name = "txtpfzk4"
        Me.txtpfzk4.Size = New System.Drawing.Size(76, 21)
        Me.txtpfzk4.TabIndex = 2
        Me.txtpfzk4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtcbj
        '
        Me.Txtcbj.Location = New System.Drawing.Point(323, 78)
        Me.Txtcbj.Name = "Txtcbj"
        Me.Txtcbj.Size = New System.Drawing.Size(72, 21)
        Me.Txtcbj.TabIndex = 3
        Me.Txtcbj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(250, 87)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 12)
        Me.Label35.TabIndex = 39
        Me.Label35.Text = "成本单价:"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chktzs_flag)
        Me.Panel3.Controls.Add(Me.chkqk_Flag)
        Me.Panel3.Controls.Add(Me.chkkctx_flag)
        Me.Panel3.Controls.Add(Me.Chkstop_flag)
        Me.Panel3.Controls.Add(Me.Chkjfsp_flag)
        Me.Panel3.Location = New System.Drawing.Point(319, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(316, 47)
        Me.Panel3.TabIndex = 3
        '
        'chktzs_flag
        '
        Me.chktzs_flag.AutoSize = True
        Me.chktzs_flag.Location = New System.Drawing.Point(8, 6)
        Me.chktzs_flag.Name = "chktzs_flag"
        Me.chktzs_flag.Size = New System.Drawing.Size(60, 16)
        Me.chktzs_flag.TabIndex = 0
        Me.chktzs_flag.Text = "套装书"
        Me.chktzs_flag.UseVisualStyleBackColor = True
        '
        'chkqk_Flag
        '
        Me.chkqk_Flag.AutoSize = True
        Me.chkqk_Flag.Location = New System.Drawing.Point(86, 6)
        Me.chkqk_Flag.Name = "chkqk_Flag"
        Me.chkqk_Flag.Size = New System.Drawing.Size(48, 16)
        Me.chkqk_Flag.TabIndex = 1
        Me.chkqk_Flag.Text = "期刊"
        Me.chkqk_Flag.UseVisualStyleBackColor = True
        '
        'chkkctx_flag
        '
        Me.chkkctx_flag.AutoSize = True
        Me.chkkctx_flag.Location = New System.Drawing.Point(8, 26)
        Me.chkkctx_flag.Name = "chkkctx_flag"
        Me.chkkctx_flag.Size = New System.Drawing.Size(72, 16)
        Me.chkkctx_flag.TabIndex = 2
        Me.chkkctx_flag.Text = "库存提醒"
        Me.chkkctx_flag.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.panpfzk34)
        Me.Panel4.Controls.Add(Me.Uc_Gys1)
        Me.Panel4.Controls.Add(Me.btnselectbc)
        Me.Panel4.Controls.Add(Me.txtys)
        Me.Panel4.Controls.Add(Me.cmbdz)
        Me.Panel4.Controls.Add(Me.txttcds)
        Me.Panel4.Controls.Add(Me.Label55)
        Me.Panel4.Controls.Add(Me.cmbkb)
        Me.Panel4.Controls.Add(Me.Label52)
        Me.Panel4.Controls.Add(Me.Label56)
        Me.Panel4.Controls.Add(Me.cmbyz)
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.cmbzz)
        Me.Panel4.Controls.Add(Me.Label57)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Btnqtsx1_GEt)
        Me.Panel4.Controls.Add(Me.cmbqtsx1)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.cmbbc)
        Me.Panel4.Controls.Add(Me.cmbzd)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.Label58)
        Me.Panel4.Controls.Add(Me.txtsh)
        Me.Panel4.Controls.Add(Me.Cmbcbs)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Location = New System.Drawing.Point(319, 59)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(316, 286)
        Me.Panel4.TabIndex = 2
        '
        'panpfzk34
        '
        Me.panpfzk34.Controls.Add(Me.txtpfdj4)
        Me.panpfzk34.Controls.Add(Me.txtpfzk3)
        Me.panpfzk34.Controls.Add(Me.Label61)
        Me.panpfzk34.Controls.Add(Me.Label50)
        Me.panpfzk34.Controls.Add(Me.Label62)
        Me.panpfzk34.Controls.Add(Me.Label60)
        Me.panpfzk34.Controls.Add(Me.Label63)
        Me.panpfzk34.Controls.Add(Me.Label59)
        Me.panpfzk34.Controls.Add(Me.txtpfdj3)
        Me.panpfzk34.Controls.Add(Me.txtpfzk4)
        Me.panpfzk34.Location = New System.Drawing.Point(4, 222)
        Me.panpfzk34.Margin = New System.Windows.Forms.Padding(2)
        Me.panpfzk34.Name = "panpfzk34"
        Me.panpfzk34.Size = New System.Drawing.Size(305, 58)
        Me.panpfzk34.TabIndex = 17
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(12, 4)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(292, 23)
        Me.Uc_Gys1.TabIndex = 0
        '
        'btnselectbc
        '
        Me.btnselectbc.Image = My.Resources.Resources.放大镜
        Me.btnselectbc.Location = New System.Drawing.Point(282, 116)
        Me.btnselectbc.Name = "btnselectbc"
        Me.btnselectbc.Size = New System.Drawing.Size(22, 20)
        Me.btnselectbc.TabIndex = 12
        Me.btnselectbc.TabStop = False
        Me.btnselectbc.UseVisualStyleBackColor = True
        '
        'txtys
        '
        Me.txtys.Location = New System.Drawing.Point(215, 171)
        Me.txtys.Name = "txtys"
        Me.txtys.Size = New System.Drawing.Size(64, 21)
        Me.txtys.TabIndex = 16
        Me.txtys.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbdz
        '
        Me.cmbdz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdz.FormattingEnabled = True
        Me.cmbdz.Location = New System.Drawing.Point(69, 144)
        Me.cmbdz.Name = "cmbdz"
        Me.cmbdz.Size = New System.Drawing.Size(86, 20)
        Me.cmbdz.TabIndex = 10
        '
        'txttcds
        '
        Me.txttcds.Location = New System.Drawing.Point(69, 171)
        Me.txttcds.Name = "txttcds"
        Me.txttcds.Size = New System.Drawing.Size(86, 21)
        Me.txttcds.TabIndex = 15
        Me.txttcds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(5, 179)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(59, 12)
        Me.Label55.TabIndex = 105
        Me.Label55.Text = "提成点数:"
        '
        'cmbkb
        '
        Me.cmbkb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbkb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbkb.FormattingEnabled = True
        Me.cmbkb.Location = New System.Drawing.Point(69, 117)
        Me.cmbkb.Name = "cmbkb"
        Me.cmbkb.Size = New System.Drawing.Size(86, 20)
        Me.cmbkb.TabIndex = 8
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(29, 124)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(35, 12)
        Me.Label52.TabIndex = 103
        Me.Label52.Text = "开本:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(5, 151)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(59, 12)
        Me.Label56.TabIndex = 111
        Me.Label56.Text = "读者对象:"
        '
        'cmbyz
        '
        Me.cmbyz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbyz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbyz.FormattingEnabled = True
        Me.cmbyz.Location = New System.Drawing.Point(215, 63)
        Me.cmbyz.Name = "cmbyz"
        Me.cmbyz.Size = New System.Drawing.Size(63, 20)
        Me.cmbyz.TabIndex = 7
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(175, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 12)
        Me.Label28.TabIndex = 101
        Me.Label28.Text = "译者:"
        '
        'cmbzz
        '
        Me.cmbzz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbzz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbzz.FormattingEnabled = True
        Me.cmbzz.Location = New System.Drawing.Point(69, 89)
        Me.cmbzz.Name = "cmbzz"
        Me.cmbzz.Size = New System.Drawing.Size(86, 20)
        Me.cmbzz.TabIndex = 6
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(176, 179)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(35, 12)
        Me.Label57.TabIndex = 110
        Me.Label57.Text = "页数:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(29, 97)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 99
        Me.Label13.Text = "著作:"
        '
        'Btnqtsx1_GEt
        '
        Me.Btnqtsx1_GEt.Image = My.Resources.Resources.放大镜
        Me.Btnqtsx1_GEt.Location = New System.Drawing.Point(282, 200)
        Me.Btnqtsx1_GEt.Name = "Btnqtsx1_GEt"
        Me.Btnqtsx1_GEt.Size = New System.Drawing.Size(22, 20)
        Me.Btnqtsx1_GEt.TabIndex = 14
        Me.Btnqtsx1_GEt.TabStop = False
        Me.Btnqtsx1_GEt.UseVisualStyleBackColor = True
        '
        'cmbqtsx1
        '
        Me.cmbqtsx1.Allow_New_LB = False
        Me.cmbqtsx1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbqtsx1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbqtsx1.FormattingEnabled = True
        Me.cmbqtsx1.Location = New System.Drawing.Point(81, 200)
        Me.cmbqtsx1.Name = "cmbqtsx1"
        Me.cmbqtsx1.Size = New System.Drawing.Size(196, 20)
        Me.cmbqtsx1.TabIndex = 13
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 207)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 12)
        Me.Label48.TabIndex = 95
        Me.Label48.Text = "微商城分类:"
        '
        'cmbbc
        '
        Me.cmbbc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbbc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbc.FormattingEnabled = True
        Me.cmbbc.Location = New System.Drawing.Point(215, 118)
        Me.cmbbc.Name = "cmbbc"
        Me.cmbbc.Size = New System.Drawing.Size(63, 20)
        Me.cmbbc.TabIndex = 11
        '
        'cmbzd
        '
        Me.cmbzd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbzd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbzd.FormattingEnabled = True
        Me.cmbzd.Location = New System.Drawing.Point(215, 90)
        Me.cmbzd.Name = "cmbzd"
        Me.cmbzd.Size = New System.Drawing.Size(63, 20)
        Me.cmbzd.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(175, 125)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 12)
        Me.Label23.TabIndex = 93
        Me.Label23.Text = "版次:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(175, 97)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(35, 12)
        Me.Label58.TabIndex = 109
        Me.Label58.Text = "装帧:"
        '
        'btnkwinfo
        '
        Me.btnkwinfo.Location = New System.Drawing.Point(490, 114)
        Me.btnkwinfo.Name = "btnkwinfo"
        Me.btnkwinfo.Size = New System.Drawing.Size(75, 29)
        Me.btnkwinfo.TabIndex = 5
        Me.btnkwinfo.TabStop = False
        Me.btnkwinfo.Text = "库位分布"
        Me.btnkwinfo.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(250, 38)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 12)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "库存上限:"
        '
        'Txtkcsx
        '
        Me.Txtkcsx.Location = New System.Drawing.Point(323, 30)
        Me.Txtkcsx.Name = "Txtkcsx"
        Me.Txtkcsx.Size = New System.Drawing.Size(71, 21)
        Me.Txtkcsx.TabIndex = 1
        Me.Txtkcsx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtkcxx
        '
        Me.Txtkcxx.Location = New System.Drawing.Point(323, 6)
        Me.Txtkcxx.Name = "Txtkcxx"
        Me.Txtkcxx.Size = New System.Drawing.Size(71, 21)
        Me.Txtkcxx.TabIndex = 0
        Me.Txtkcxx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(250, 14)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 12)
        Me.Label37.TabIndex = 35
        Me.Label37.Text = "库存下限:"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(88, 543)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 12)
        Me.Label27.TabIndex = 73
        Me.Label27.Text = "带 * 号的不能空"
        '
        'LbReadme_Zk
        '
        Me.LbReadme_Zk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbReadme_Zk.AutoSize = True
        Me.LbReadme_Zk.BackColor = System.Drawing.Color.Transparent
        Me.LbReadme_Zk.ForeColor = System.Drawing.Color.Blue
        Me.LbReadme_Zk.Location = New System.Drawing.Point(5, 565)
        Me.LbReadme_Zk.Name = "LbReadme_Zk"
        Me.LbReadme_Zk.Size = New System.Drawing.Size(161, 12)
        Me.LbReadme_Zk.TabIndex = 72
        Me.LbReadme_Zk.Text = "折扣:0 - 1  如 0.9 是指9折"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LbSou_bkid)
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(824, 8)
        Me.Panel5.TabIndex = 95
        Me.Panel5.Visible = False
        '
        'LbSou_bkid
        '
        Me.LbSou_bkid.AutoSize = True
        Me.LbSou_bkid.Location = New System.Drawing.Point(185, 13)
        Me.LbSou_bkid.Name = "LbSou_bkid"
        Me.LbSou_bkid.Size = New System.Drawing.Size(71, 12)
        Me.LbSou_bkid.TabIndex = 1
        Me.LbSou_bkid.Text = "原商品编号:"
        Me.LbSou_bkid.Visible = False
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "增加商品"
        '
        'PanLeft
        '
        Me.PanLeft.Controls.Add(Me.GroupBox1)
        Me.PanLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanLeft.Location = New System.Drawing.Point(0, 8)
        Me.PanLeft.Name = "PanLeft"
        Me.PanLeft.Size = New System.Drawing.Size(180, 584)
        Me.PanLeft.TabIndex = 97
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSet_doc_yw_newadd_mode)
        Me.GroupBox1.Controls.Add(Me.LbReadme_Zk)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.BtnDgvSet)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.DGVfzb)
        Me.GroupBox1.Controls.Add(Me.Chkfzb_Lock)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 584)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnSet_doc_yw_newadd_mode
        '
        Me.btnSet_doc_yw_newadd_mode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSet_doc_yw_newadd_mode.AutoSize = True
        Me.btnSet_doc_yw_newadd_mode.Font = New System.Drawing.Font("宋体", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSet_doc_yw_newadd_mode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSet_doc_yw_newadd_mode.Location = New System.Drawing.Point(5, 527)
        Me.btnSet_doc_yw_newadd_mode.Name = "btnSet_doc_yw_newadd_mode"
        Me.btnSet_doc_yw_newadd_mode.Size = New System.Drawing.Size(70, 31)
        Me.btnSet_doc_yw_newadd_mode.TabIndex = 679
        Me.btnSet_doc_yw_newadd_mode.Text = "新增设置▼"
        Me.btnSet_doc_yw_newadd_mode.UseVisualStyleBackColor = True
        Me.btnSet_doc_yw_newadd_mode.Visible = False
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(5, 497)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 25)
        Me.BtnDgvSet.TabIndex = 12
        Me.BtnDgvSet.Text = "表格设置 &T"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 14)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(101, 12)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "辅助查询表(F10):"
        '
        'DGVfzb
        '
        Me.DGVfzb.AllowUserToAddRows = False
        Me.DGVfzb.AllowUserToDeleteRows = False
        Me.DGVfzb.AllowUserToOrderColumns = True
        Me.DGVfzb.AllowUserToResizeRows = False
        Me.DGVfzb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVfzb.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVfzb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVfzb.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGVfzb.Location = New System.Drawing.Point(2, 29)
        Me.DGVfzb.Name = "DGVfzb"
        Me.DGVfzb.ReadOnly = True
        Me.DGVfzb.RowTemplate.Height = 23
        Me.DGVfzb.Size = New System.Drawing.Size(171, 463)
        Me.DGVfzb.TabIndex = 2
        '
        'Chkfzb_Lock
        '
        Me.Chkfzb_Lock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Chkfzb_Lock.AutoSize = True
        Me.Chkfzb_Lock.Location = New System.Drawing.Point(90, 506)
        Me.Chkfzb_Lock.Name = "Chkfzb_Lock"
        Me.Chkfzb_Lock.Size = New System.Drawing.Size(84, 16)
        Me.Chkfzb_Lock.TabIndex = 1
        Me.Chkfzb_Lock.Text = "锁定表格 &L"
        Me.Chkfzb_Lock.UseVisualStyleBackColor = True
        '
        'TabSP
        '
        Me.TabSP.Controls.Add(Me.TabPage_kc)
        Me.TabSP.Controls.Add(Me.TabPage_fdjgb)
        Me.TabSP.Controls.Add(Me.TabPage_khjg)
        Me.TabSP.Controls.Add(Me.TabPage_history_xs)
        Me.TabSP.Controls.Add(Me.TabPage_gysjg)
        Me.TabSP.Controls.Add(Me.TabPage_history_jh)
        Me.TabSP.Controls.Add(Me.TabPage_hylbzk)
        Me.TabSP.Controls.Add(Me.TabPage_saleset)
        Me.TabSP.Controls.Add(Me.TabPage_pic)
        Me.TabSP.Controls.Add(Me.TabPage_spjj)
        Me.TabSP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabSP.Location = New System.Drawing.Point(0, 0)
        Me.TabSP.Name = "TabSP"
        Me.TabSP.SelectedIndex = 0
        Me.TabSP.Size = New System.Drawing.Size(644, 176)
        Me.TabSP.TabIndex = 4
        '
        'TabPage_kc
        '
        Me.TabPage_kc.Controls.Add(Me.BtnChg_kc)
        Me.TabPage_kc.Controls.Add(Me.btnpfxs)
        Me.TabPage_kc.Controls.Add(Me.btncgjh)
        Me.TabPage_kc.Controls.Add(Me.txttotaljhsl)
        Me.TabPage_kc.Controls.Add(Me.btnkwinfo)
        Me.TabPage_kc.Controls.Add(Me.Label44)
        Me.TabPage_kc.Controls.Add(Me.txttotalsalesl)
        Me.TabPage_kc.Controls.Add(Me.Label45)
        Me.TabPage_kc.Controls.Add(Me.txtZhsalesj)
        Me.TabPage_kc.Controls.Add(Me.Lbqc_kc)
        Me.TabPage_kc.Controls.Add(Me.Label42)
        Me.TabPage_kc.Controls.Add(Me.txtZhjhsj)
        Me.TabPage_kc.Controls.Add(Me.Txtcbj)
        Me.TabPage_kc.Controls.Add(Me.Label35)
        Me.TabPage_kc.Controls.Add(Me.Label34)
        Me.TabPage_kc.Controls.Add(Me.txtzhjhj)
        Me.TabPage_kc.Controls.Add(Me.Label31)
        Me.TabPage_kc.Controls.Add(Me.Label36)
        Me.TabPage_kc.Controls.Add(Me.DGVkcsl)
        Me.TabPage_kc.Controls.Add(Me.Txtkcsx)
        Me.TabPage_kc.Controls.Add(Me.Txtkcxx)
        Me.TabPage_kc.Controls.Add(Me.Label37)
        Me.TabPage_kc.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_kc.Name = "TabPage_kc"
        Me.TabPage_kc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_kc.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_kc.TabIndex = 0
        Me.TabPage_kc.Text = "库存情况"
        Me.TabPage_kc.UseVisualStyleBackColor = True
        '
        'BtnChg_kc
        '
        Me.BtnChg_kc.AutoSize = True
        Me.BtnChg_kc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChg_kc.Location = New System.Drawing.Point(253, 115)
        Me.BtnChg_kc.Name = "BtnChg_kc"
        Me.BtnChg_kc.Size = New System.Drawing.Size(76, 29)
        Me.BtnChg_kc.TabIndex = 8
        Me.BtnChg_kc.Text = "&Q 修改库存"
        Me.BtnChg_kc.UseVisualStyleBackColor = True
        '
        'btnpfxs
        '
        Me.btnpfxs.AutoSize = True
        Me.btnpfxs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnpfxs.Location = New System.Drawing.Point(409, 115)
        Me.btnpfxs.Name = "btnpfxs"
        Me.btnpfxs.Size = New System.Drawing.Size(75, 29)
        Me.btnpfxs.TabIndex = 10
        Me.btnpfxs.Text = "&T 批发销售"
        Me.btnpfxs.UseVisualStyleBackColor = True
        '
        'btncgjh
        '
        Me.btncgjh.AutoSize = True
        Me.btncgjh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncgjh.Location = New System.Drawing.Point(334, 115)
        Me.btncgjh.Name = "btncgjh"
        Me.btncgjh.Size = New System.Drawing.Size(75, 29)
        Me.btncgjh.TabIndex = 9
        Me.btncgjh.Text = "&E 采购进货"
        Me.btncgjh.UseVisualStyleBackColor = True
        '
        'txttotaljhsl
        '
        Me.txttotaljhsl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txttotaljhsl.Location = New System.Drawing.Point(491, 78)
        Me.txttotaljhsl.Name = "txttotaljhsl"
        Me.txttotaljhsl.ReadOnly = True
        Me.txttotaljhsl.Size = New System.Drawing.Size(71, 21)
        Me.txttotaljhsl.TabIndex = 7
        Me.txttotaljhsl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(418, 86)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(71, 12)
        Me.Label44.TabIndex = 81
        Me.Label44.Text = "总进货数量:"
        '
        'txttotalsalesl
        '
        Me.txttotalsalesl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txttotalsalesl.Location = New System.Drawing.Point(491, 54)
        Me.txttotalsalesl.Name = "txttotalsalesl"
        Me.txttotalsalesl.ReadOnly = True
        Me.txttotalsalesl.Size = New System.Drawing.Size(71, 21)
        Me.txttotalsalesl.TabIndex = 6
        Me.txttotalsalesl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(418, 62)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(71, 12)
        Me.Label45.TabIndex = 79
        Me.Label45.Text = "总销售数量:"
        '
        'txtZhsalesj
        '
        Me.txtZhsalesj.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZhsalesj.Location = New System.Drawing.Point(491, 30)
        Me.txtZhsalesj.Name = "txtZhsalesj"
        Me.txtZhsalesj.ReadOnly = True
        Me.txtZhsalesj.Size = New System.Drawing.Size(127, 21)
        Me.txtZhsalesj.TabIndex = 5
        '
        'Lbqc_kc
        '
        Me.Lbqc_kc.AutoSize = True
        Me.Lbqc_kc.ForeColor = System.Drawing.Color.Blue
        Me.Lbqc_kc.Location = New System.Drawing.Point(252, 128)
        Me.Lbqc_kc.Name = "Lbqc_kc"
        Me.Lbqc_kc.Size = New System.Drawing.Size(197, 12)
        Me.Lbqc_kc.TabIndex = 73
        Me.Lbqc_kc.Text = "点击表格中""库存数量""录入期初库存"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(406, 38)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(83, 12)
        Me.Label42.TabIndex = 77
        Me.Label42.Text = "最后销售时间:"
        '
        'txtZhjhsj
        '
        Me.txtZhjhsj.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtZhjhsj.Location = New System.Drawing.Point(491, 6)
        Me.txtZhjhsj.Name = "txtZhjhsj"
        Me.txtZhjhsj.ReadOnly = True
        Me.txtZhjhsj.Size = New System.Drawing.Size(127, 21)
        Me.txtZhjhsj.TabIndex = 4
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(406, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(83, 12)
        Me.Label34.TabIndex = 75
        Me.Label34.Text = "最后进货时间:"
        '
        'txtzhjhj
        '
        Me.txtzhjhj.Location = New System.Drawing.Point(323, 54)
        Me.txtzhjhj.Name = "txtzhjhj"
        Me.txtzhjhj.Size = New System.Drawing.Size(72, 21)
        Me.txtzhjhj.TabIndex = 2
        Me.txtzhjhj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(250, 62)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 12)
        Me.Label31.TabIndex = 41
        Me.Label31.Text = "最后进货价:"
        '
        'DGVkcsl
        '
        Me.DGVkcsl.AllowUserToAddRows = False
        Me.DGVkcsl.AllowUserToDeleteRows = False
        Me.DGVkcsl.AllowUserToOrderColumns = True
        Me.DGVkcsl.AllowUserToResizeRows = False
        Me.DGVkcsl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVkcsl.Dock = System.Windows.Forms.DockStyle.Left
        Me.DGVkcsl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVkcsl.Location = New System.Drawing.Point(3, 3)
        Me.DGVkcsl.Name = "DGVkcsl"
        Me.DGVkcsl.ReadOnly = True
        Me.DGVkcsl.RowHeadersVisible = False
        Me.DGVkcsl.RowTemplate.Height = 23
        Me.DGVkcsl.Size = New System.Drawing.Size(243, 144)
        Me.DGVkcsl.TabIndex = 4
        '
        'TabPage_fdjgb
        '
        Me.TabPage_fdjgb.Controls.Add(Me.DGVStoreNamejg)
        Me.TabPage_fdjgb.Controls.Add(Me.Panel17)
        Me.TabPage_fdjgb.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_fdjgb.Name = "TabPage_fdjgb"
        Me.TabPage_fdjgb.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_fdjgb.TabIndex = 7
        Me.TabPage_fdjgb.Text = "分店价格"
        Me.TabPage_fdjgb.UseVisualStyleBackColor = True
        '
        'DGVStoreNamejg
        '
        Me.DGVStoreNamejg.AllowUserToAddRows = False
        Me.DGVStoreNamejg.AllowUserToDeleteRows = False
        Me.DGVStoreNamejg.AllowUserToOrderColumns = True
        Me.DGVStoreNamejg.AllowUserToResizeRows = False
        Me.DGVStoreNamejg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVStoreNamejg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVStoreNamejg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVStoreNamejg.Location = New System.Drawing.Point(0, 0)
        Me.DGVStoreNamejg.Name = "DGVStoreNamejg"
        Me.DGVStoreNamejg.ReadOnly = True
        Me.DGVStoreNamejg.RowHeadersVisible = False
        Me.DGVStoreNamejg.RowTemplate.Height = 23
        Me.DGVStoreNamejg.Size = New System.Drawing.Size(636, 106)
        Me.DGVStoreNamejg.TabIndex = 1
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Btnhelp_FDJG_Use)
        Me.Panel17.Controls.Add(Me.Label46)
        Me.Panel17.Controls.Add(Me.Label43)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Location = New System.Drawing.Point(0, 106)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(636, 44)
        Me.Panel17.TabIndex = 721
        '
        'Btnhelp_FDJG_Use
        '
        Me.Btnhelp_FDJG_Use.Image = My.Resources.Resources.问号
        Me.Btnhelp_FDJG_Use.Location = New System.Drawing.Point(9, 19)
        Me.Btnhelp_FDJG_Use.Name = "Btnhelp_FDJG_Use"
        Me.Btnhelp_FDJG_Use.Size = New System.Drawing.Size(20, 18)
        Me.Btnhelp_FDJG_Use.TabIndex = 720
        Me.Btnhelp_FDJG_Use.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhelp_FDJG_Use.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(5, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(521, 12)
        Me.Label46.TabIndex = 75
        Me.Label46.Text = "说明:要启用此功能，需要在【系统设置】-【零售业务设置】-【启用分店价格】  打上勾 才有" &
    "效"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(37, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(269, 12)
        Me.Label43.TabIndex = 74
        Me.Label43.Text = "如不是有效，则对应此门店的价格与折扣不会生效"
        '
        'TabPage_khjg
        '
        Me.TabPage_khjg.Controls.Add(Me.DGVkhjg)
        Me.TabPage_khjg.Controls.Add(Me.pankhjg)
        Me.TabPage_khjg.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_khjg.Name = "TabPage_khjg"
        Me.TabPage_khjg.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_khjg.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_khjg.TabIndex = 1
        Me.TabPage_khjg.Text = "客户价格"
        Me.TabPage_khjg.UseVisualStyleBackColor = True
        '
        'DGVkhjg
        '
        Me.DGVkhjg.AllowUserToAddRows = False
        Me.DGVkhjg.AllowUserToDeleteRows = False
        Me.DGVkhjg.AllowUserToOrderColumns = True
        Me.DGVkhjg.AllowUserToResizeRows = False
        Me.DGVkhjg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVkhjg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVkhjg.Location = New System.Drawing.Point(3, 3)
        Me.DGVkhjg.Name = "DGVkhjg"
        Me.DGVkhjg.ReadOnly = True
        Me.DGVkhjg.RowHeadersVisible = False
        Me.DGVkhjg.RowTemplate.Height = 23
        Me.DGVkhjg.Size = New System.Drawing.Size(547, 144)
        Me.DGVkhjg.TabIndex = 1
        '
        'pankhjg
        '
        Me.pankhjg.Controls.Add(Me.Btnkhjg_add)
        Me.pankhjg.Controls.Add(Me.Btnkhjg_chg)
        Me.pankhjg.Controls.Add(Me.Btnkhjg_del)
        Me.pankhjg.Controls.Add(Me.Btnkhjg_cls)
        Me.pankhjg.Dock = System.Windows.Forms.DockStyle.Right
        Me.pankhjg.Location = New System.Drawing.Point(550, 3)
        Me.pankhjg.Margin = New System.Windows.Forms.Padding(2)
        Me.pankhjg.Name = "pankhjg"
        Me.pankhjg.Size = New System.Drawing.Size(83, 144)
        Me.pankhjg.TabIndex = 92
        '
        'Btnkhjg_add
        '
        Me.Btnkhjg_add.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btnkhjg_add.Location = New System.Drawing.Point(0, 24)
        Me.Btnkhjg_add.Name = "Btnkhjg_add"
        Me.Btnkhjg_add.Size = New System.Drawing.Size(83, 30)
        Me.Btnkhjg_add.TabIndex = 88
        Me.Btnkhjg_add.Text = "增加价格"
        Me.Btnkhjg_add.UseVisualStyleBackColor = True
        '
        'Btnkhjg_chg
        '
        Me.Btnkhjg_chg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btnkhjg_chg.Location = New System.Drawing.Point(0, 54)
        Me.Btnkhjg_chg.Name = "Btnkhjg_chg"
        Me.Btnkhjg_chg.Size = New System.Drawing.Size(83, 30)
        Me.Btnkhjg_chg.TabIndex = 89
        Me.Btnkhjg_chg.Text = "更改价格"
        Me.Btnkhjg_chg.UseVisualStyleBackColor = True
        '
        'Btnkhjg_del
        '
        Me.Btnkhjg_del.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btnkhjg_del.Location = New System.Drawing.Point(0, 84)
        Me.Btnkhjg_del.Name = "Btnkhjg_del"
        Me.Btnkhjg_del.Size = New System.Drawing.Size(83, 30)
        Me.Btnkhjg_del.TabIndex = 90
        Me.Btnkhjg_del.Text = "删除"
        Me.Btnkhjg_del.UseVisualStyleBackColor = True
        '
        'Btnkhjg_cls
        '
        Me.Btnkhjg_cls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btnkhjg_cls.Location = New System.Drawing.Point(0, 114)
        Me.Btnkhjg_cls.Name = "Btnkhjg_cls"
        Me.Btnkhjg_cls.Size = New System.Drawing.Size(83, 30)
        Me.Btnkhjg_cls.TabIndex = 91
        Me.Btnkhjg_cls.Text = "全部删除"
        Me.Btnkhjg_cls.UseVisualStyleBackColor = True
        '
        'TabPage_history_xs
        '
        Me.TabPage_history_xs.Controls.Add(Me.dgvhistory_pf)
        Me.TabPage_history_xs.Controls.Add(Me.panhistory_pf)
        Me.TabPage_history_xs.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_history_xs.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_history_xs.Name = "TabPage_history_xs"
        Me.TabPage_history_xs.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_history_xs.TabIndex = 9
        Me.TabPage_history_xs.Text = "批销历史"
        Me.TabPage_history_xs.UseVisualStyleBackColor = True
        '
        'dgvhistory_pf
        '
        Me.dgvhistory_pf.AllowUserToAddRows = False
        Me.dgvhistory_pf.AllowUserToDeleteRows = False
        Me.dgvhistory_pf.AllowUserToOrderColumns = True
        Me.dgvhistory_pf.AllowUserToResizeRows = False
        Me.dgvhistory_pf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvhistory_pf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvhistory_pf.Location = New System.Drawing.Point(0, 0)
        Me.dgvhistory_pf.Name = "dgvhistory_pf"
        Me.dgvhistory_pf.ReadOnly = True
        Me.dgvhistory_pf.RowHeadersVisible = False
        Me.dgvhistory_pf.RowTemplate.Height = 23
        Me.dgvhistory_pf.Size = New System.Drawing.Size(636, 126)
        Me.dgvhistory_pf.TabIndex = 76
        '
        'panhistory_pf
        '
        Me.panhistory_pf.Controls.Add(Me.btnhistory_pf_more)
        Me.panhistory_pf.Controls.Add(Me.Label54)
        Me.panhistory_pf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panhistory_pf.Location = New System.Drawing.Point(0, 126)
        Me.panhistory_pf.Margin = New System.Windows.Forms.Padding(2)
        Me.panhistory_pf.Name = "panhistory_pf"
        Me.panhistory_pf.Padding = New System.Windows.Forms.Padding(2)
        Me.panhistory_pf.Size = New System.Drawing.Size(636, 24)
        Me.panhistory_pf.TabIndex = 77
        '
        'btnhistory_pf_more
        '
        Me.btnhistory_pf_more.AutoSize = True
        Me.btnhistory_pf_more.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnhistory_pf_more.Font = New System.Drawing.Font("宋体", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhistory_pf_more.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhistory_pf_more.Location = New System.Drawing.Point(2, 2)
        Me.btnhistory_pf_more.Name = "btnhistory_pf_more"
        Me.btnhistory_pf_more.Size = New System.Drawing.Size(83, 20)
        Me.btnhistory_pf_more.TabIndex = 75
        Me.btnhistory_pf_more.Text = "查看更多..."
        Me.btnhistory_pf_more.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(95, 6)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(245, 12)
        Me.Label54.TabIndex = 74
        Me.Label54.Text = "显示最近20笔的批销记录，双击单号查看单据"
        '
        'TabPage_gysjg
        '
        Me.TabPage_gysjg.Controls.Add(Me.DGVgysjg)
        Me.TabPage_gysjg.Controls.Add(Me.Panel7)
        Me.TabPage_gysjg.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_gysjg.Name = "TabPage_gysjg"
        Me.TabPage_gysjg.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_gysjg.TabIndex = 2
        Me.TabPage_gysjg.Text = "供应商价格"
        Me.TabPage_gysjg.UseVisualStyleBackColor = True
        '
        'DGVgysjg
        '
        Me.DGVgysjg.AllowUserToAddRows = False
        Me.DGVgysjg.AllowUserToDeleteRows = False
        Me.DGVgysjg.AllowUserToOrderColumns = True
        Me.DGVgysjg.AllowUserToResizeRows = False
        Me.DGVgysjg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVgysjg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVgysjg.Location = New System.Drawing.Point(0, 0)
        Me.DGVgysjg.Name = "DGVgysjg"
        Me.DGVgysjg.ReadOnly = True
        Me.DGVgysjg.RowHeadersVisible = False
        Me.DGVgysjg.RowTemplate.Height = 23
        Me.DGVgysjg.Size = New System.Drawing.Size(544, 150)
        Me.DGVgysjg.TabIndex = 92
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Btngysjg_add)
        Me.Panel7.Controls.Add(Me.Btngysjg_chg)
        Me.Panel7.Controls.Add(Me.Btngysjg_del)
        Me.Panel7.Controls.Add(Me.Btngysjg_cls)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(544, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(92, 150)
        Me.Panel7.TabIndex = 97
        '
        'Btngysjg_add
        '
        Me.Btngysjg_add.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btngysjg_add.Location = New System.Drawing.Point(0, 30)
        Me.Btngysjg_add.Name = "Btngysjg_add"
        Me.Btngysjg_add.Size = New System.Drawing.Size(92, 30)
        Me.Btngysjg_add.TabIndex = 93
        Me.Btngysjg_add.Text = "增加价格"
        Me.Btngysjg_add.UseVisualStyleBackColor = True
        '
        'Btngysjg_chg
        '
        Me.Btngysjg_chg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btngysjg_chg.Location = New System.Drawing.Point(0, 60)
        Me.Btngysjg_chg.Name = "Btngysjg_chg"
        Me.Btngysjg_chg.Size = New System.Drawing.Size(92, 30)
        Me.Btngysjg_chg.TabIndex = 94
        Me.Btngysjg_chg.Text = "更改价格"
        Me.Btngysjg_chg.UseVisualStyleBackColor = True
        '
        'Btngysjg_del
        '
        Me.Btngysjg_del.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btngysjg_del.Location = New System.Drawing.Point(0, 90)
        Me.Btngysjg_del.Name = "Btngysjg_del"
        Me.Btngysjg_del.Size = New System.Drawing.Size(92, 30)
        Me.Btngysjg_del.TabIndex = 95
        Me.Btngysjg_del.Text = "删除"
        Me.Btngysjg_del.UseVisualStyleBackColor = True
        '
        'Btngysjg_cls
        '
        Me.Btngysjg_cls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btngysjg_cls.Location = New System.Drawing.Point(0, 120)
        Me.Btngysjg_cls.Name = "Btngysjg_cls"
        Me.Btngysjg_cls.Size = New System.Drawing.Size(92, 30)
        Me.Btngysjg_cls.TabIndex = 96
        Me.Btngysjg_cls.Text = "全部删除"
        Me.Btngysjg_cls.UseVisualStyleBackColor = True
        '
        'TabPage_history_jh
        '
        Me.TabPage_history_jh.Controls.Add(Me.dgvhistory_jh)
        Me.TabPage_history_jh.Controls.Add(Me.Panel10)
        Me.TabPage_history_jh.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_history_jh.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_history_jh.Name = "TabPage_history_jh"
        Me.TabPage_history_jh.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_history_jh.TabIndex = 8
        Me.TabPage_history_jh.Text = "进货历史"
        Me.TabPage_history_jh.UseVisualStyleBackColor = True
        '
        'dgvhistory_jh
        '
        Me.dgvhistory_jh.AllowUserToAddRows = False
        Me.dgvhistory_jh.AllowUserToDeleteRows = False
        Me.dgvhistory_jh.AllowUserToOrderColumns = True
        Me.dgvhistory_jh.AllowUserToResizeRows = False
        Me.dgvhistory_jh.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvhistory_jh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvhistory_jh.Location = New System.Drawing.Point(0, 0)
        Me.dgvhistory_jh.Name = "dgvhistory_jh"
        Me.dgvhistory_jh.ReadOnly = True
        Me.dgvhistory_jh.RowHeadersVisible = False
        Me.dgvhistory_jh.RowTemplate.Height = 23
        Me.dgvhistory_jh.Size = New System.Drawing.Size(636, 126)
        Me.dgvhistory_jh.TabIndex = 0
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.btnhistory_jh_more)
        Me.Panel10.Controls.Add(Me.Label49)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 126)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel10.Size = New System.Drawing.Size(636, 24)
        Me.Panel10.TabIndex = 75
        '
        'btnhistory_jh_more
        '
        Me.btnhistory_jh_more.AutoSize = True
        Me.btnhistory_jh_more.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnhistory_jh_more.Font = New System.Drawing.Font("宋体", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhistory_jh_more.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhistory_jh_more.Location = New System.Drawing.Point(2, 2)
        Me.btnhistory_jh_more.Name = "btnhistory_jh_more"
        Me.btnhistory_jh_more.Size = New System.Drawing.Size(83, 20)
        Me.btnhistory_jh_more.TabIndex = 76
        Me.btnhistory_jh_more.Text = "查看更多..."
        Me.btnhistory_jh_more.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(97, 6)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(245, 12)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "显示最近20笔的进货记录，双击单号查看单据"
        '
        'TabPage_hylbzk
        '
        Me.TabPage_hylbzk.Controls.Add(Me.DGVhylbzk)
        Me.TabPage_hylbzk.Controls.Add(Me.Panel16)
        Me.TabPage_hylbzk.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_hylbzk.Name = "TabPage_hylbzk"
        Me.TabPage_hylbzk.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_hylbzk.TabIndex = 3
        Me.TabPage_hylbzk.Text = "会员类别折扣"
        Me.TabPage_hylbzk.UseVisualStyleBackColor = True
        '
        'DGVhylbzk
        '
        Me.DGVhylbzk.AllowUserToAddRows = False
        Me.DGVhylbzk.AllowUserToDeleteRows = False
        Me.DGVhylbzk.AllowUserToOrderColumns = True
        Me.DGVhylbzk.AllowUserToResizeRows = False
        Me.DGVhylbzk.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVhylbzk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVhylbzk.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVhylbzk.Location = New System.Drawing.Point(0, 0)
        Me.DGVhylbzk.Name = "DGVhylbzk"
        Me.DGVhylbzk.ReadOnly = True
        Me.DGVhylbzk.RowHeadersVisible = False
        Me.DGVhylbzk.RowTemplate.Height = 23
        Me.DGVhylbzk.Size = New System.Drawing.Size(636, 103)
        Me.DGVhylbzk.TabIndex = 93
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Label47)
        Me.Panel16.Controls.Add(Me.Label39)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel16.Location = New System.Drawing.Point(0, 103)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(636, 47)
        Me.Panel16.TabIndex = 96
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(4, 9)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(581, 12)
        Me.Label47.TabIndex = 95
        Me.Label47.Text = "说明:要启用此功能，需要在【系统设置】-【会员设置】-【会员计价方式】- 选择:【商品按会员类别打折】"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(34, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(161, 12)
        Me.Label39.TabIndex = 94
        Me.Label39.Text = "点击表格中的""折扣""进行设置"
        '
        'TabPage_saleset
        '
        Me.TabPage_saleset.Controls.Add(Me.Panel13)
        Me.TabPage_saleset.Controls.Add(Me.Panel12)
        Me.TabPage_saleset.Controls.Add(Me.Panel9)
        Me.TabPage_saleset.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_saleset.Name = "TabPage_saleset"
        Me.TabPage_saleset.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_saleset.TabIndex = 6
        Me.TabPage_saleset.Text = "消费设置"
        Me.TabPage_saleset.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.TxtKczxtxm)
        Me.Panel13.Controls.Add(Me.btnkczx_cls_bkid)
        Me.Panel13.Controls.Add(Me.Label66)
        Me.Panel13.Controls.Add(Me.Label64)
        Me.Panel13.Controls.Add(Me.BtnSelect_spbh_1)
        Me.Panel13.Controls.Add(Me.TxtXzsl)
        Me.Panel13.Controls.Add(Me.Btnczreadme)
        Me.Panel13.Controls.Add(Me.Label65)
        Me.Panel13.Controls.Add(Me.lbkczxbkid)
        Me.Panel13.Controls.Add(Me.lbkczxspmc)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 78)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(636, 72)
        Me.Panel13.TabIndex = 92
        '
        'TxtKczxtxm
        '
        Me.TxtKczxtxm.Location = New System.Drawing.Point(131, 38)
        Me.TxtKczxtxm.Name = "TxtKczxtxm"
        Me.TxtKczxtxm.ReadOnly = True
        Me.TxtKczxtxm.Size = New System.Drawing.Size(129, 21)
        Me.TxtKczxtxm.TabIndex = 81
        '
        'btnkczx_cls_bkid
        '
        Me.btnkczx_cls_bkid.AutoSize = True
        Me.btnkczx_cls_bkid.Location = New System.Drawing.Point(298, 38)
        Me.btnkczx_cls_bkid.Name = "btnkczx_cls_bkid"
        Me.btnkczx_cls_bkid.Size = New System.Drawing.Size(44, 22)
        Me.btnkczx_cls_bkid.TabIndex = 88
        Me.btnkczx_cls_bkid.TabStop = False
        Me.btnkczx_cls_bkid.Text = "清除"
        Me.btnkczx_cls_bkid.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.ForeColor = System.Drawing.Color.Blue
        Me.Label66.Location = New System.Drawing.Point(348, 13)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(275, 12)
        Me.Label66.TabIndex = 89
        Me.Label66.Text = "单品库存不足,自动从大件商品按箱装数拆箱给单品"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(20, 45)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(107, 12)
        Me.Label64.TabIndex = 85
        Me.Label64.Text = "被拆箱的大件商品:"
        '
        'BtnSelect_spbh_1
        '
        Me.BtnSelect_spbh_1.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_spbh_1.Location = New System.Drawing.Point(268, 38)
        Me.BtnSelect_spbh_1.Name = "BtnSelect_spbh_1"
        Me.BtnSelect_spbh_1.Size = New System.Drawing.Size(24, 21)
        Me.BtnSelect_spbh_1.TabIndex = 83
        Me.BtnSelect_spbh_1.TabStop = False
        Me.BtnSelect_spbh_1.UseVisualStyleBackColor = True
        '
        'TxtXzsl
        '
        Me.TxtXzsl.Location = New System.Drawing.Point(131, 11)
        Me.TxtXzsl.Name = "TxtXzsl"
        Me.TxtXzsl.Size = New System.Drawing.Size(129, 21)
        Me.TxtXzsl.TabIndex = 80
        '
        'Btnczreadme
        '
        Me.Btnczreadme.Location = New System.Drawing.Point(268, 11)
        Me.Btnczreadme.Name = "Btnczreadme"
        Me.Btnczreadme.Size = New System.Drawing.Size(74, 21)
        Me.Btnczreadme.TabIndex = 82
        Me.Btnczreadme.TabStop = False
        Me.Btnczreadme.Text = "拆借说明"
        Me.Btnczreadme.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(8, 18)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(119, 12)
        Me.Label65.TabIndex = 84
        Me.Label65.Text = "商品自已的箱装数量:"
        '
        'lbkczxbkid
        '
        Me.lbkczxbkid.AutoSize = True
        Me.lbkczxbkid.Location = New System.Drawing.Point(488, 36)
        Me.lbkczxbkid.Name = "lbkczxbkid"
        Me.lbkczxbkid.Size = New System.Drawing.Size(29, 12)
        Me.lbkczxbkid.TabIndex = 87
        Me.lbkczxbkid.Text = "bkid"
        Me.lbkczxbkid.Visible = False
        '
        'lbkczxspmc
        '
        Me.lbkczxspmc.AutoSize = True
        Me.lbkczxspmc.Location = New System.Drawing.Point(348, 45)
        Me.lbkczxspmc.Name = "lbkczxspmc"
        Me.lbkczxspmc.Size = New System.Drawing.Size(29, 12)
        Me.lbkczxspmc.TabIndex = 86
        Me.lbkczxspmc.Text = "spmc"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label41)
        Me.Panel12.Controls.Add(Me.txtthrq)
        Me.Panel12.Controls.Add(Me.Label67)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 39)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(636, 39)
        Me.Panel12.TabIndex = 91
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(268, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(353, 12)
        Me.Label41.TabIndex = 41
        Me.Label41.Text = "格式: 2017-05-18,可按此日期对商品筛选,不对其它数据产生影响"
        '
        'txtthrq
        '
        Me.txtthrq.Location = New System.Drawing.Point(131, 11)
        Me.txtthrq.Name = "txtthrq"
        Me.txtthrq.Size = New System.Drawing.Size(129, 21)
        Me.txtthrq.TabIndex = 40
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(8, 16)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(95, 12)
        Me.Label67.TabIndex = 39
        Me.Label67.Text = "商品的退货日期:"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Txtxgsl)
        Me.Panel9.Controls.Add(Me.ChkXgsp_Flag)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(636, 39)
        Me.Panel9.TabIndex = 90
        '
        'Txtxgsl
        '
        Me.Txtxgsl.Location = New System.Drawing.Point(232, 9)
        Me.Txtxgsl.Name = "Txtxgsl"
        Me.Txtxgsl.Size = New System.Drawing.Size(71, 21)
        Me.Txtxgsl.TabIndex = 0
        '
        'ChkXgsp_Flag
        '
        Me.ChkXgsp_Flag.AutoSize = True
        Me.ChkXgsp_Flag.Location = New System.Drawing.Point(13, 14)
        Me.ChkXgsp_Flag.Name = "ChkXgsp_Flag"
        Me.ChkXgsp_Flag.Size = New System.Drawing.Size(204, 16)
        Me.ChkXgsp_Flag.TabIndex = 0
        Me.ChkXgsp_Flag.Text = "设定限购数量,单笔零售限购数量:"
        Me.ChkXgsp_Flag.UseVisualStyleBackColor = True
        '
        'TabPage_pic
        '
        Me.TabPage_pic.Controls.Add(Me.UC_imglist1)
        Me.TabPage_pic.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_pic.Name = "TabPage_pic"
        Me.TabPage_pic.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_pic.TabIndex = 4
        Me.TabPage_pic.Text = "图片"
        Me.TabPage_pic.UseVisualStyleBackColor = True
        '
        'UC_imglist1
        '
        Me.UC_imglist1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_imglist1.Location = New System.Drawing.Point(0, 0)
        Me.UC_imglist1.Max_pic_num = 1
        Me.UC_imglist1.Name = "UC_imglist1"
        Me.UC_imglist1.Only_look_flag = False
        Me.UC_imglist1.Size = New System.Drawing.Size(636, 150)
        Me.UC_imglist1.TabIndex = 0
        '
        'TabPage_spjj
        '
        Me.TabPage_spjj.Controls.Add(Me.Txtspjj)
        Me.TabPage_spjj.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_spjj.Name = "TabPage_spjj"
        Me.TabPage_spjj.Size = New System.Drawing.Size(636, 150)
        Me.TabPage_spjj.TabIndex = 5
        Me.TabPage_spjj.Text = "简介"
        Me.TabPage_spjj.UseVisualStyleBackColor = True
        '
        'Txtspjj
        '
        Me.Txtspjj.Location = New System.Drawing.Point(0, 0)
        Me.Txtspjj.Name = "Txtspjj"
        Me.Txtspjj.Size = New System.Drawing.Size(636, 150)
        Me.Txtspjj.TabIndex = 0
        Me.Txtspjj.Text = ""
        '
        'Paninfo
        '
        Me.Paninfo.Controls.Add(Me.Panel15)
        Me.Paninfo.Controls.Add(Me.PanBtn)
        Me.Paninfo.Controls.Add(Me.Panel6)
        Me.Paninfo.Dock = System.Windows.Forms.DockStyle.Right
        Me.Paninfo.Location = New System.Drawing.Point(180, 8)
        Me.Paninfo.MinimumSize = New System.Drawing.Size(600, 549)
        Me.Paninfo.Name = "Paninfo"
        Me.Paninfo.Size = New System.Drawing.Size(644, 584)
        Me.Paninfo.TabIndex = 0
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.TabSP)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(0, 353)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(644, 176)
        Me.Panel15.TabIndex = 2
        '
        'PanBtn
        '
        Me.PanBtn.Controls.Add(Me.btnmult_add)
        Me.PanBtn.Controls.Add(Me.BtnAdd)
        Me.PanBtn.Controls.Add(Me.BtnChg)
        Me.PanBtn.Controls.Add(Me.BtnDel)
        Me.PanBtn.Controls.Add(Me.BtnCls)
        Me.PanBtn.Controls.Add(Me.btnprnbjq)
        Me.PanBtn.Controls.Add(Me.BtnHelp)
        Me.PanBtn.Controls.Add(Me.Btnclose)
        Me.PanBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanBtn.Location = New System.Drawing.Point(0, 529)
        Me.PanBtn.Name = "PanBtn"
        Me.PanBtn.Padding = New System.Windows.Forms.Padding(6, 5, 6, 10)
        Me.PanBtn.Size = New System.Drawing.Size(644, 55)
        Me.PanBtn.TabIndex = 1
        '
        'btnmult_add
        '
        Me.btnmult_add.AutoSize = True
        Me.btnmult_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnmult_add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmult_add.Location = New System.Drawing.Point(6, 5)
        Me.btnmult_add.Name = "btnmult_add"
        Me.btnmult_add.Size = New System.Drawing.Size(81, 40)
        Me.btnmult_add.TabIndex = 6
        Me.btnmult_add.Text = "&M 批量新增"
        Me.btnmult_add.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.AutoSize = True
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(158, 5)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(87, 40)
        Me.BtnAdd.TabIndex = 0
        Me.BtnAdd.Text = "&A 保存为新品"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnChg
        '
        Me.BtnChg.AutoSize = True
        Me.BtnChg.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnChg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChg.Location = New System.Drawing.Point(245, 5)
        Me.BtnChg.Name = "BtnChg"
        Me.BtnChg.Size = New System.Drawing.Size(75, 40)
        Me.BtnChg.TabIndex = 1
        Me.BtnChg.Text = "&S 保存更改"
        Me.BtnChg.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.AutoSize = True
        Me.BtnDel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(320, 5)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(60, 40)
        Me.BtnDel.TabIndex = 2
        Me.BtnDel.Text = "&D 删除"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'BtnCls
        '
        Me.BtnCls.AutoSize = True
        Me.BtnCls.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnCls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCls.Location = New System.Drawing.Point(380, 5)
        Me.BtnCls.Name = "BtnCls"
        Me.BtnCls.Size = New System.Drawing.Size(75, 40)
        Me.BtnCls.TabIndex = 3
        Me.BtnCls.Text = "&C 清空内容"
        Me.BtnCls.UseVisualStyleBackColor = True
        '
        'btnprnbjq
        '
        Me.btnprnbjq.AutoSize = True
        Me.btnprnbjq.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnprnbjq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprnbjq.Location = New System.Drawing.Point(455, 5)
        Me.btnprnbjq.Name = "btnprnbjq"
        Me.btnprnbjq.Size = New System.Drawing.Size(63, 40)
        Me.btnprnbjq.TabIndex = 4
        Me.btnprnbjq.Text = "&T 打标签"
        Me.btnprnbjq.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(518, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(60, 40)
        Me.BtnHelp.TabIndex = 5
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(578, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(60, 40)
        Me.Btnclose.TabIndex = 6
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel14)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(644, 353)
        Me.Panel6.TabIndex = 0
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.Panel1)
        Me.Panel14.Controls.Add(Me.Panel2)
        Me.Panel14.Controls.Add(Me.Panel4)
        Me.Panel14.Controls.Add(Me.Panel3)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(644, 349)
        Me.Panel14.TabIndex = 4
        '
        'Timelivdog
        '
        Me.Timelivdog.Enabled = True
        Me.Timelivdog.Interval = 300000
        '
        '选项ContextMenuStrip
        '
        Me.选项ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存后界面保留不清空ToolStripMenuItem, Me.光标模式修改零售折扣方式ToolStripMenuItem, Me.ToolStripMenuItem1, Me.一品多码F3ToolStripMenuItem, Me.ToolStripMenuItem2, Me.条码自动创建规则, Me.获取最新商品编码依据自动创建规则ToolStripMenuItem, Me.ToolStripMenuItem3, Me.将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem})
        Me.选项ContextMenuStrip.Name = "选项ContextMenuStrip"
        Me.选项ContextMenuStrip.Size = New System.Drawing.Size(357, 154)
        '
        '保存后界面保留不清空ToolStripMenuItem
        '
        Me.保存后界面保留不清空ToolStripMenuItem.CheckOnClick = True
        Me.保存后界面保留不清空ToolStripMenuItem.Name = "保存后界面保留不清空ToolStripMenuItem"
        Me.保存后界面保留不清空ToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.保存后界面保留不清空ToolStripMenuItem.Text = "保存后界面保留不清空"
        '
        '光标模式修改零售折扣方式ToolStripMenuItem
        '
        Me.光标模式修改零售折扣方式ToolStripMenuItem.Name = "光标模式修改零售折扣方式ToolStripMenuItem"
        Me.光标模式修改零售折扣方式ToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.光标模式修改零售折扣方式ToolStripMenuItem.Text = "光标模式:修改零售折扣方式"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(353, 6)
        '
        '一品多码F3ToolStripMenuItem
        '
        Me.一品多码F3ToolStripMenuItem.Name = "一品多码F3ToolStripMenuItem"
        Me.一品多码F3ToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.一品多码F3ToolStripMenuItem.Text = "F3  一品多码"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(353, 6)
        '
        '条码自动创建规则
        '
        Me.条码自动创建规则.Name = "条码自动创建规则"
        Me.条码自动创建规则.Size = New System.Drawing.Size(356, 22)
        Me.条码自动创建规则.Text = "条码自动创建规则"
        '
        '获取最新商品编码依据自动创建规则ToolStripMenuItem
        '
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem.Name = "获取最新商品编码依据自动创建规则ToolStripMenuItem"
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem.Text = "F8  获取最新商品编码(依据自动创建规则)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(353, 6)
        '
        '将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem
        '
        Me.将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Name = "将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem"
        Me.将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Text = "F6  将条码框内录入的12位编码,计算出第13位校验码"
        '
        'ContextMenuStrip_doc_yw_newadd
        '
        Me.ContextMenuStrip_doc_yw_newadd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnudoc_yw_newadd_simp, Me.mnudoc_yw_newadd_all})
        Me.ContextMenuStrip_doc_yw_newadd.Name = "ContextMenuStrip_doc_yw_newadd"
        Me.ContextMenuStrip_doc_yw_newadd.Size = New System.Drawing.Size(436, 48)
        '
        'mnudoc_yw_newadd_simp
        '
        Me.mnudoc_yw_newadd_simp.Name = "mnudoc_yw_newadd_simp"
        Me.mnudoc_yw_newadd_simp.Size = New System.Drawing.Size(435, 22)
        Me.mnudoc_yw_newadd_simp.Text = "【简洁方式】：商品新增与数量\单价在同一个窗口录入"
        '
        'mnudoc_yw_newadd_all
        '
        Me.mnudoc_yw_newadd_all.Name = "mnudoc_yw_newadd_all"
        Me.mnudoc_yw_newadd_all.Size = New System.Drawing.Size(435, 22)
        Me.mnudoc_yw_newadd_all.Text = "【完整方式】：先添加商品,再录入数量\单价,可录入商品的所有项目"
        '
        'FrmDOC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(824, 592)
        Me.Controls.Add(Me.PanLeft)
        Me.Controls.Add(Me.Paninfo)
        Me.Controls.Add(Me.Panel5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmDOC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品档案"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.panpfzk34.ResumeLayout(False)
        Me.panpfzk34.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanLeft.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGVfzb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSP.ResumeLayout(False)
        Me.TabPage_kc.ResumeLayout(False)
        Me.TabPage_kc.PerformLayout()
        CType(Me.DGVkcsl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_fdjgb.ResumeLayout(False)
        CType(Me.DGVStoreNamejg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.TabPage_khjg.ResumeLayout(False)
        CType(Me.DGVkhjg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pankhjg.ResumeLayout(False)
        Me.TabPage_history_xs.ResumeLayout(False)
        CType(Me.dgvhistory_pf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panhistory_pf.ResumeLayout(False)
        Me.panhistory_pf.PerformLayout()
        Me.TabPage_gysjg.ResumeLayout(False)
        CType(Me.DGVgysjg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.TabPage_history_jh.ResumeLayout(False)
        CType(Me.dgvhistory_jh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TabPage_hylbzk.ResumeLayout(False)
        CType(Me.DGVhylbzk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.TabPage_saleset.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPage_pic.ResumeLayout(False)
        Me.TabPage_spjj.ResumeLayout(False)
        Me.Paninfo.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.PanBtn.ResumeLayout(False)
        Me.PanBtn.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.选项ContextMenuStrip.ResumeLayout(False)
        Me.ContextMenuStrip_doc_yw_newadd.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
