Partial Class frmkh
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TxtDh = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txtbh = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtMc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lbqczt = New System.Windows.Forms.Label
        Me.LbSou_mc = New System.Windows.Forms.Label
        Me.LbSou_bh = New System.Windows.Forms.Label
        Me.LBmain = New System.Windows.Forms.Label
        Me.Txtemail = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtSj = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDz = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Txthttp = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtsh = New System.Windows.Forms.TextBox
        Me.CmbKhh1 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Txtzh1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbkhh2 = New System.Windows.Forms.ComboBox
        Me.txtzh2 = New System.Windows.Forms.TextBox
        Me.cmbkhh4 = New System.Windows.Forms.ComboBox
        Me.txtzh4 = New System.Windows.Forms.TextBox
        Me.cmbkhh3 = New System.Windows.Forms.ComboBox
        Me.txtzh3 = New System.Windows.Forms.TextBox
        Me.TxtLxr1 = New System.Windows.Forms.TextBox
        Me.Txtcz = New System.Windows.Forms.TextBox
        Me.Txtyb = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkdj_val_yxjy = New System.Windows.Forms.CheckBox
        Me.txtqksx = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtzje = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtzsk = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtzyis = New System.Windows.Forms.TextBox
        Me.txtzql = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbdj_val_type = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtqkqx = New System.Windows.Forms.TextBox
        Me.txtbz = New System.Windows.Forms.TextBox
        Me.cmbxydj = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmbjyfw = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbfhfs = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbjsfs = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmbstorename = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtqq = New System.Windows.Forms.TextBox
        Me.chkstop = New System.Windows.Forms.CheckBox
        Me.CmbLb = New WindowsApplication1.ComboBoxTreeView
        Me.BtnLb_GEt = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtzyus = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Chkbh_Add_1 = New System.Windows.Forms.CheckBox
        Me.PanBtn = New System.Windows.Forms.Panel
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.BtnChg = New System.Windows.Forms.Button
        Me.BtnDel = New System.Windows.Forms.Button
        Me.ChkSave_xx = New System.Windows.Forms.CheckBox
        Me.BtnCls = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnSelect_bh = New System.Windows.Forms.Button
        Me.btnGet_spbh = New System.Windows.Forms.Button
        Me.paninfo = New System.Windows.Forms.Panel
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnSale_Js = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtzw1 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtzw2 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtzw3 = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtqq3 = New System.Windows.Forms.TextBox
        Me.txtemail3 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtsj3 = New System.Windows.Forms.TextBox
        Me.txtdh3 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.TxtLxr3 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtqq2 = New System.Windows.Forms.TextBox
        Me.txtemail2 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtsj2 = New System.Windows.Forms.TextBox
        Me.txtdh2 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.TxtLxr2 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtqq1 = New System.Windows.Forms.TextBox
        Me.txtemail1 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtsj1 = New System.Windows.Forms.TextBox
        Me.txtdh1 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnselectxydj = New System.Windows.Forms.Button
        Me.btnselectjyfw = New System.Windows.Forms.Button
        Me.btnselectfhfs = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BtnPrn = New System.Windows.Forms.Button
        Me.BtnReport = New System.Windows.Forms.Button
        Me.BtnFind = New System.Windows.Forms.Button
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.MnuReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuReport_khyszb = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuReport_Skd_Find = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuReport_SaleSpQd = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuReport_SpSaleHz = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuReport_Khjehz = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.表格设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuSale = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.批发销售ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.退货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.差价调整ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.预收ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.收款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lbsave_dj_val_type_yxjy = New System.Windows.Forms.LinkLabel
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanBtn.SuspendLayout()
        Me.paninfo.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.MnuReport.SuspendLayout()
        Me.MnuSale.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtDh
        '
        Me.TxtDh.Location = New System.Drawing.Point(80, 37)
        Me.TxtDh.Name = "TxtDh"
        Me.TxtDh.Size = New System.Drawing.Size(194, 21)
        Me.TxtDh.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 601
        Me.Label1.Text = "*客户编号:"
        '
        'Txtbh
        '
        Me.Txtbh.Location = New System.Drawing.Point(91, 14)
        Me.Txtbh.Name = "Txtbh"
        Me.Txtbh.Size = New System.Drawing.Size(94, 21)
        Me.Txtbh.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 614
        Me.Label5.Text = "联系人:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 615
        Me.Label10.Text = "*客户名称:"
        '
        'TxtMc
        '
        Me.TxtMc.Location = New System.Drawing.Point(91, 41)
        Me.TxtMc.Name = "TxtMc"
        Me.TxtMc.Size = New System.Drawing.Size(252, 21)
        Me.TxtMc.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 616
        Me.Label7.Text = "电话:"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.lbqczt)
        Me.Panel5.Controls.Add(Me.LbSou_mc)
        Me.Panel5.Controls.Add(Me.LbSou_bh)
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(695, 8)
        Me.Panel5.TabIndex = 619
        Me.Panel5.Visible = False
        '
        'lbqczt
        '
        Me.lbqczt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbqczt.AutoSize = True
        Me.lbqczt.ForeColor = System.Drawing.Color.White
        Me.lbqczt.Location = New System.Drawing.Point(446, 27)
        Me.lbqczt.Name = "lbqczt"
        Me.lbqczt.Size = New System.Drawing.Size(239, 12)
        Me.lbqczt.TabIndex = 77
        Me.lbqczt.Text = "注:当前是在期初建帐状态，您可以修改金额"
        '
        'LbSou_mc
        '
        Me.LbSou_mc.AutoSize = True
        Me.LbSou_mc.Location = New System.Drawing.Point(235, 34)
        Me.LbSou_mc.Name = "LbSou_mc"
        Me.LbSou_mc.Size = New System.Drawing.Size(47, 12)
        Me.LbSou_mc.TabIndex = 2
        Me.LbSou_mc.Text = "原客户:"
        Me.LbSou_mc.Visible = False
        '
        'LbSou_bh
        '
        Me.LbSou_bh.AutoSize = True
        Me.LbSou_bh.Location = New System.Drawing.Point(235, 15)
        Me.LbSou_bh.Name = "LbSou_bh"
        Me.LbSou_bh.Size = New System.Drawing.Size(71, 12)
        Me.LbSou_bh.TabIndex = 1
        Me.LbSou_bh.Text = "原客户编号:"
        Me.LbSou_bh.Visible = False
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "增加商品"
        '
        'Txtemail
        '
        Me.Txtemail.Location = New System.Drawing.Point(80, 118)
        Me.Txtemail.Name = "Txtemail"
        Me.Txtemail.Size = New System.Drawing.Size(194, 21)
        Me.Txtemail.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 626
        Me.Label2.Text = "手机:"
        '
        'TxtSj
        '
        Me.TxtSj.Location = New System.Drawing.Point(80, 63)
        Me.TxtSj.Name = "TxtSj"
        Me.TxtSj.Size = New System.Drawing.Size(194, 21)
        Me.TxtSj.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 624
        Me.Label3.Text = "传真:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 625
        Me.Label6.Text = "E_mail:"
        '
        'TxtDz
        '
        Me.TxtDz.Location = New System.Drawing.Point(80, 223)
        Me.TxtDz.Name = "TxtDz"
        Me.TxtDz.Size = New System.Drawing.Size(194, 21)
        Me.TxtDz.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 632
        Me.Label8.Text = "Http://:"
        '
        'Txthttp
        '
        Me.Txthttp.Location = New System.Drawing.Point(80, 144)
        Me.Txthttp.Name = "Txthttp"
        Me.Txthttp.Size = New System.Drawing.Size(194, 21)
        Me.Txthttp.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 180)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 630
        Me.Label9.Text = "邮编:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(36, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 631
        Me.Label12.Text = "地址:"
        '
        'txtsh
        '
        Me.txtsh.Location = New System.Drawing.Point(68, 130)
        Me.txtsh.Name = "txtsh"
        Me.txtsh.Size = New System.Drawing.Size(296, 21)
        Me.txtsh.TabIndex = 8
        '
        'CmbKhh1
        '
        Me.CmbKhh1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbKhh1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbKhh1.FormattingEnabled = True
        Me.CmbKhh1.Location = New System.Drawing.Point(24, 37)
        Me.CmbKhh1.Name = "CmbKhh1"
        Me.CmbKhh1.Size = New System.Drawing.Size(153, 20)
        Me.CmbKhh1.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(181, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 12)
        Me.Label16.TabIndex = 638
        Me.Label16.Text = "帐号:"
        '
        'Txtzh1
        '
        Me.Txtzh1.Location = New System.Drawing.Point(183, 37)
        Me.Txtzh1.Name = "Txtzh1"
        Me.Txtzh1.Size = New System.Drawing.Size(181, 21)
        Me.Txtzh1.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(22, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 12)
        Me.Label17.TabIndex = 636
        Me.Label17.Text = "开户行:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 138)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 12)
        Me.Label18.TabIndex = 637
        Me.Label18.Text = "税号:"
        '
        'cmbkhh2
        '
        Me.cmbkhh2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbkhh2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbkhh2.FormattingEnabled = True
        Me.cmbkhh2.Location = New System.Drawing.Point(24, 60)
        Me.cmbkhh2.Name = "cmbkhh2"
        Me.cmbkhh2.Size = New System.Drawing.Size(153, 20)
        Me.cmbkhh2.TabIndex = 2
        '
        'txtzh2
        '
        Me.txtzh2.Location = New System.Drawing.Point(183, 60)
        Me.txtzh2.Name = "txtzh2"
        Me.txtzh2.Size = New System.Drawing.Size(181, 21)
        Me.txtzh2.TabIndex = 3
        '
        'cmbkhh4
        '
        Me.cmbkhh4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbkhh4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbkhh4.FormattingEnabled = True
        Me.cmbkhh4.Location = New System.Drawing.Point(24, 105)
        Me.cmbkhh4.Name = "cmbkhh4"
        Me.cmbkhh4.Size = New System.Drawing.Size(153, 20)
        Me.cmbkhh4.TabIndex = 6
        '
        'txtzh4
        '
        Me.txtzh4.Location = New System.Drawing.Point(183, 105)
        Me.txtzh4.Name = "txtzh4"
        Me.txtzh4.Size = New System.Drawing.Size(181, 21)
        Me.txtzh4.TabIndex = 7
        '
        'cmbkhh3
        '
        Me.cmbkhh3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbkhh3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbkhh3.FormattingEnabled = True
        Me.cmbkhh3.Location = New System.Drawing.Point(24, 82)
        Me.cmbkhh3.Name = "cmbkhh3"
        Me.cmbkhh3.Size = New System.Drawing.Size(153, 20)
        Me.cmbkhh3.TabIndex = 4
        '
        'txtzh3
        '
        Me.txtzh3.Location = New System.Drawing.Point(183, 82)
        Me.txtzh3.Name = "txtzh3"
        Me.txtzh3.Size = New System.Drawing.Size(181, 21)
        Me.txtzh3.TabIndex = 5
        '
        'TxtLxr1
        '
        Me.TxtLxr1.Location = New System.Drawing.Point(68, 18)
        Me.TxtLxr1.Name = "TxtLxr1"
        Me.TxtLxr1.Size = New System.Drawing.Size(106, 21)
        Me.TxtLxr1.TabIndex = 0
        '
        'Txtcz
        '
        Me.Txtcz.Location = New System.Drawing.Point(80, 90)
        Me.Txtcz.Name = "Txtcz"
        Me.Txtcz.Size = New System.Drawing.Size(194, 21)
        Me.Txtcz.TabIndex = 4
        '
        'Txtyb
        '
        Me.Txtyb.Location = New System.Drawing.Point(80, 170)
        Me.Txtyb.Name = "Txtyb"
        Me.Txtyb.Size = New System.Drawing.Size(194, 21)
        Me.Txtyb.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(33, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 643
        Me.Label15.Text = "定价方式:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(34, 122)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 642
        Me.Label14.Text = "欠款上限:"
        '
        'chkdj_val_yxjy
        '
        Me.chkdj_val_yxjy.AutoSize = True
        Me.chkdj_val_yxjy.Location = New System.Drawing.Point(105, 41)
        Me.chkdj_val_yxjy.Name = "chkdj_val_yxjy"
        Me.chkdj_val_yxjy.Size = New System.Drawing.Size(132, 16)
        Me.chkdj_val_yxjy.TabIndex = 1
        Me.chkdj_val_yxjy.Text = "优先使用记忆的单价"
        Me.chkdj_val_yxjy.UseVisualStyleBackColor = True
        '
        'txtqksx
        '
        Me.txtqksx.Location = New System.Drawing.Point(105, 114)
        Me.txtqksx.Name = "txtqksx"
        Me.txtqksx.Size = New System.Drawing.Size(70, 21)
        Me.txtqksx.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(33, 164)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 12)
        Me.Label21.TabIndex = 658
        Me.Label21.Text = "总销售额:"
        '
        'txtzje
        '
        Me.txtzje.BackColor = System.Drawing.SystemColors.Control
        Me.txtzje.Location = New System.Drawing.Point(104, 155)
        Me.txtzje.Name = "txtzje"
        Me.txtzje.ReadOnly = True
        Me.txtzje.Size = New System.Drawing.Size(120, 21)
        Me.txtzje.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(33, 263)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 662
        Me.Label20.Text = "总计应收:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(33, 238)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 661
        Me.Label19.Text = "总计去零:"
        '
        'txtzsk
        '
        Me.txtzsk.BackColor = System.Drawing.SystemColors.Control
        Me.txtzsk.Location = New System.Drawing.Point(104, 180)
        Me.txtzsk.Name = "txtzsk"
        Me.txtzsk.ReadOnly = True
        Me.txtzsk.Size = New System.Drawing.Size(120, 21)
        Me.txtzsk.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(33, 189)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 663
        Me.Label11.Text = "总计收款:"
        '
        'txtzyis
        '
        Me.txtzyis.BackColor = System.Drawing.SystemColors.Control
        Me.txtzyis.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtzyis.Location = New System.Drawing.Point(104, 254)
        Me.txtzyis.Name = "txtzyis"
        Me.txtzyis.ReadOnly = True
        Me.txtzyis.Size = New System.Drawing.Size(120, 26)
        Me.txtzyis.TabIndex = 9
        '
        'txtzql
        '
        Me.txtzql.BackColor = System.Drawing.SystemColors.Control
        Me.txtzql.Location = New System.Drawing.Point(104, 229)
        Me.txtzql.Name = "txtzql"
        Me.txtzql.ReadOnly = True
        Me.txtzql.Size = New System.Drawing.Size(120, 21)
        Me.txtzql.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(179, 121)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(17, 12)
        Me.Label23.TabIndex = 665
        Me.Label23.Text = "元"
        '
        'cmbdj_val_type
        '
        Me.cmbdj_val_type.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdj_val_type.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdj_val_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdj_val_type.FormattingEnabled = True
        Me.cmbdj_val_type.Location = New System.Drawing.Point(104, 16)
        Me.cmbdj_val_type.Name = "cmbdj_val_type"
        Me.cmbdj_val_type.Size = New System.Drawing.Size(133, 20)
        Me.cmbdj_val_type.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(34, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 644
        Me.Label13.Text = "欠款期限:"
        '
        'txtqkqx
        '
        Me.txtqkqx.Location = New System.Drawing.Point(105, 87)
        Me.txtqkqx.Name = "txtqkqx"
        Me.txtqkqx.Size = New System.Drawing.Size(70, 21)
        Me.txtqkqx.TabIndex = 3
        '
        'txtbz
        '
        Me.txtbz.Location = New System.Drawing.Point(85, 95)
        Me.txtbz.Multiline = True
        Me.txtbz.Name = "txtbz"
        Me.txtbz.Size = New System.Drawing.Size(264, 162)
        Me.txtbz.TabIndex = 3
        '
        'cmbxydj
        '
        Me.cmbxydj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbxydj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbxydj.FormattingEnabled = True
        Me.cmbxydj.Location = New System.Drawing.Point(85, 67)
        Me.cmbxydj.Name = "cmbxydj"
        Me.cmbxydj.Size = New System.Drawing.Size(132, 20)
        Me.cmbxydj.TabIndex = 2
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(17, 99)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 679
        Me.Label30.Text = "备   注:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(13, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 12)
        Me.Label28.TabIndex = 675
        Me.Label28.Text = "信用等级:"
        '
        'cmbjyfw
        '
        Me.cmbjyfw.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjyfw.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjyfw.FormattingEnabled = True
        Me.cmbjyfw.Location = New System.Drawing.Point(85, 42)
        Me.cmbjyfw.Name = "cmbjyfw"
        Me.cmbjyfw.Size = New System.Drawing.Size(132, 20)
        Me.cmbjyfw.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(13, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 12)
        Me.Label27.TabIndex = 673
        Me.Label27.Text = "经营范围:"
        '
        'cmbfhfs
        '
        Me.cmbfhfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbfhfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbfhfs.FormattingEnabled = True
        Me.cmbfhfs.Location = New System.Drawing.Point(85, 18)
        Me.cmbfhfs.Name = "cmbfhfs"
        Me.cmbfhfs.Size = New System.Drawing.Size(132, 20)
        Me.cmbfhfs.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(13, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 12)
        Me.Label26.TabIndex = 671
        Me.Label26.Text = "发货方式:"
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(105, 62)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(132, 20)
        Me.cmbjsfs.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 70)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 12)
        Me.Label25.TabIndex = 669
        Me.Label25.Text = "货款结算方式:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(179, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(17, 12)
        Me.Label22.TabIndex = 668
        Me.Label22.Text = "天"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmbstorename)
        Me.Panel2.Controls.Add(Me.Label54)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.txtqq)
        Me.Panel2.Controls.Add(Me.chkstop)
        Me.Panel2.Controls.Add(Me.CmbLb)
        Me.Panel2.Controls.Add(Me.Txtyb)
        Me.Panel2.Controls.Add(Me.Txtcz)
        Me.Panel2.Controls.Add(Me.TxtDz)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Txthttp)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Txtemail)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TxtSj)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.BtnLb_GEt)
        Me.Panel2.Controls.Add(Me.TxtDh)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(11, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(286, 328)
        Me.Panel2.TabIndex = 4
        '
        'cmbstorename
        '
        Me.cmbstorename.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstorename.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstorename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstorename.FormattingEnabled = True
        Me.cmbstorename.Location = New System.Drawing.Point(80, 250)
        Me.cmbstorename.Name = "cmbstorename"
        Me.cmbstorename.Size = New System.Drawing.Size(194, 20)
        Me.cmbstorename.TabIndex = 10
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(14, 258)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(59, 12)
        Me.Label54.TabIndex = 646
        Me.Label54.Text = "归属门店:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(46, 206)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 12)
        Me.Label29.TabIndex = 640
        Me.Label29.Text = "QQ:"
        '
        'txtqq
        '
        Me.txtqq.Location = New System.Drawing.Point(80, 197)
        Me.txtqq.Name = "txtqq"
        Me.txtqq.Size = New System.Drawing.Size(194, 21)
        Me.txtqq.TabIndex = 8
        '
        'chkstop
        '
        Me.chkstop.AutoSize = True
        Me.chkstop.ForeColor = System.Drawing.Color.Crimson
        Me.chkstop.Location = New System.Drawing.Point(80, 285)
        Me.chkstop.Name = "chkstop"
        Me.chkstop.Size = New System.Drawing.Size(48, 16)
        Me.chkstop.TabIndex = 11
        Me.chkstop.Text = "停用"
        Me.chkstop.UseVisualStyleBackColor = True
        '
        'CmbLb
        '
        Me.CmbLb.Allow_New_LB = False
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(80, 12)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(147, 20)
        Me.CmbLb.TabIndex = 0
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = Global.WindowsApplication1.My.Resources.Resources.放大镜
        Me.BtnLb_GEt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLb_GEt.Location = New System.Drawing.Point(232, 11)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(40, 21)
        Me.BtnLb_GEt.TabIndex = 1
        Me.BtnLb_GEt.TabStop = False
        Me.BtnLb_GEt.Text = "F4"
        Me.BtnLb_GEt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 618
        Me.Label4.Text = "类别:"
        '
        'txtzyus
        '
        Me.txtzyus.BackColor = System.Drawing.SystemColors.Control
        Me.txtzyus.Location = New System.Drawing.Point(104, 205)
        Me.txtzyus.Name = "txtzyus"
        Me.txtzyus.ReadOnly = True
        Me.txtzyus.Size = New System.Drawing.Size(120, 21)
        Me.txtzyus.TabIndex = 7
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(33, 214)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 665
        Me.Label24.Text = "总计预收:"
        '
        'Chkbh_Add_1
        '
        Me.Chkbh_Add_1.AutoSize = True
        Me.Chkbh_Add_1.ForeColor = System.Drawing.Color.Blue
        Me.Chkbh_Add_1.Location = New System.Drawing.Point(16, 21)
        Me.Chkbh_Add_1.Name = "Chkbh_Add_1"
        Me.Chkbh_Add_1.Size = New System.Drawing.Size(174, 16)
        Me.Chkbh_Add_1.TabIndex = 7
        Me.Chkbh_Add_1.Text = "保存后，客户编号自动递加1"
        Me.Chkbh_Add_1.UseVisualStyleBackColor = True
        '
        'PanBtn
        '
        Me.PanBtn.Controls.Add(Me.BtnAdd)
        Me.PanBtn.Controls.Add(Me.BtnChg)
        Me.PanBtn.Controls.Add(Me.BtnDel)
        Me.PanBtn.Controls.Add(Me.Chkbh_Add_1)
        Me.PanBtn.Controls.Add(Me.ChkSave_xx)
        Me.PanBtn.Controls.Add(Me.BtnCls)
        Me.PanBtn.Controls.Add(Me.BtnHelp)
        Me.PanBtn.Controls.Add(Me.Btnclose)
        Me.PanBtn.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanBtn.Location = New System.Drawing.Point(0, 0)
        Me.PanBtn.Name = "PanBtn"
        Me.PanBtn.Padding = New System.Windows.Forms.Padding(0, 3, 10, 6)
        Me.PanBtn.Size = New System.Drawing.Size(694, 50)
        Me.PanBtn.TabIndex = 1
        '
        'BtnAdd
        '
        Me.BtnAdd.AutoSize = True
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(228, 3)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(99, 41)
        Me.BtnAdd.TabIndex = 0
        Me.BtnAdd.Text = "&A 保存为新客户"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnChg
        '
        Me.BtnChg.AutoSize = True
        Me.BtnChg.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnChg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChg.Location = New System.Drawing.Point(327, 3)
        Me.BtnChg.Name = "BtnChg"
        Me.BtnChg.Size = New System.Drawing.Size(75, 41)
        Me.BtnChg.TabIndex = 1
        Me.BtnChg.Text = "&S 保存更改"
        Me.BtnChg.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.AutoSize = True
        Me.BtnDel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(402, 3)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(69, 41)
        Me.BtnDel.TabIndex = 2
        Me.BtnDel.Text = "&D 删除"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'ChkSave_xx
        '
        Me.ChkSave_xx.AutoSize = True
        Me.ChkSave_xx.ForeColor = System.Drawing.Color.Blue
        Me.ChkSave_xx.Location = New System.Drawing.Point(16, 3)
        Me.ChkSave_xx.Name = "ChkSave_xx"
        Me.ChkSave_xx.Size = New System.Drawing.Size(144, 16)
        Me.ChkSave_xx.TabIndex = 6
        Me.ChkSave_xx.Text = "保存后，保留界面内容"
        Me.ChkSave_xx.UseVisualStyleBackColor = True
        '
        'BtnCls
        '
        Me.BtnCls.AutoSize = True
        Me.BtnCls.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnCls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCls.Location = New System.Drawing.Point(471, 3)
        Me.BtnCls.Name = "BtnCls"
        Me.BtnCls.Size = New System.Drawing.Size(75, 41)
        Me.BtnCls.TabIndex = 3
        Me.BtnCls.Text = "&C 清空内容"
        Me.BtnCls.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(546, 3)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(69, 41)
        Me.BtnHelp.TabIndex = 4
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(615, 3)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(69, 41)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnSelect_bh
        '
        Me.BtnSelect_bh.Image = Global.WindowsApplication1.My.Resources.Resources.放大镜
        Me.BtnSelect_bh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_bh.Location = New System.Drawing.Point(209, 13)
        Me.BtnSelect_bh.Name = "BtnSelect_bh"
        Me.BtnSelect_bh.Size = New System.Drawing.Size(40, 21)
        Me.BtnSelect_bh.TabIndex = 1
        Me.BtnSelect_bh.TabStop = False
        Me.BtnSelect_bh.Text = "F2"
        Me.BtnSelect_bh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelect_bh.UseVisualStyleBackColor = True
        '
        'btnGet_spbh
        '
        Me.btnGet_spbh.AutoSize = True
        Me.btnGet_spbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnGet_spbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGet_spbh.Location = New System.Drawing.Point(255, 13)
        Me.btnGet_spbh.Name = "btnGet_spbh"
        Me.btnGet_spbh.Size = New System.Drawing.Size(93, 22)
        Me.btnGet_spbh.TabIndex = 2
        Me.btnGet_spbh.TabStop = False
        Me.btnGet_spbh.Text = "获取新编号 F3"
        Me.btnGet_spbh.UseVisualStyleBackColor = True
        '
        'paninfo
        '
        Me.paninfo.Controls.Add(Me.Label53)
        Me.paninfo.Controls.Add(Me.TabControl1)
        Me.paninfo.Controls.Add(Me.btnGet_spbh)
        Me.paninfo.Controls.Add(Me.Panel2)
        Me.paninfo.Controls.Add(Me.BtnSelect_bh)
        Me.paninfo.Controls.Add(Me.Label1)
        Me.paninfo.Controls.Add(Me.Txtbh)
        Me.paninfo.Controls.Add(Me.Label10)
        Me.paninfo.Controls.Add(Me.TxtMc)
        Me.paninfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.paninfo.Location = New System.Drawing.Point(0, 8)
        Me.paninfo.Margin = New System.Windows.Forms.Padding(2)
        Me.paninfo.Name = "paninfo"
        Me.paninfo.Size = New System.Drawing.Size(695, 408)
        Me.paninfo.TabIndex = 0
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(189, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(17, 12)
        Me.Label53.TabIndex = 616
        Me.Label53.Text = "F1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(302, 68)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(383, 328)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lbsave_dj_val_type_yxjy)
        Me.TabPage3.Controls.Add(Me.BtnSale_Js)
        Me.TabPage3.Controls.Add(Me.txtzyus)
        Me.TabPage3.Controls.Add(Me.cmbdj_val_type)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.txtzje)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.chkdj_val_yxjy)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.txtzql)
        Me.TabPage3.Controls.Add(Me.cmbjsfs)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.txtzyis)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtzsk)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.txtqksx)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.txtqkqx)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(375, 302)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "价格策略、金额"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BtnSale_Js
        '
        Me.BtnSale_Js.AutoSize = True
        Me.BtnSale_Js.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSale_Js.Location = New System.Drawing.Point(244, 249)
        Me.BtnSale_Js.Name = "BtnSale_Js"
        Me.BtnSale_Js.Size = New System.Drawing.Size(87, 31)
        Me.BtnSale_Js.TabIndex = 10
        Me.BtnSale_Js.Text = "销售、结算▼"
        Me.BtnSale_Js.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.txtzw1)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.txtzw2)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.txtzw3)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.txtqq3)
        Me.TabPage1.Controls.Add(Me.txtemail3)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.txtsj3)
        Me.TabPage1.Controls.Add(Me.txtdh3)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.TxtLxr3)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.txtqq2)
        Me.TabPage1.Controls.Add(Me.txtemail2)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.txtsj2)
        Me.TabPage1.Controls.Add(Me.txtdh2)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.TxtLxr2)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.txtqq1)
        Me.TabPage1.Controls.Add(Me.txtemail1)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.txtsj1)
        Me.TabPage1.Controls.Add(Me.txtdh1)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.TxtLxr1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(375, 302)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "联系人"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(8, 207)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(11, 12)
        Me.Label50.TabIndex = 684
        Me.Label50.Text = "3"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(8, 106)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(11, 12)
        Me.Label51.TabIndex = 683
        Me.Label51.Text = "2"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(8, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(11, 12)
        Me.Label52.TabIndex = 682
        Me.Label52.Text = "1"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(204, 26)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(35, 12)
        Me.Label49.TabIndex = 678
        Me.Label49.Text = "职务:"
        '
        'txtzw1
        '
        Me.txtzw1.Location = New System.Drawing.Point(251, 18)
        Me.txtzw1.Name = "txtzw1"
        Me.txtzw1.Size = New System.Drawing.Size(106, 21)
        Me.txtzw1.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(204, 124)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(35, 12)
        Me.Label48.TabIndex = 676
        Me.Label48.Text = "职务:"
        '
        'txtzw2
        '
        Me.txtzw2.Location = New System.Drawing.Point(251, 115)
        Me.txtzw2.Name = "txtzw2"
        Me.txtzw2.Size = New System.Drawing.Size(106, 21)
        Me.txtzw2.TabIndex = 7
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(204, 225)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(35, 12)
        Me.Label47.TabIndex = 674
        Me.Label47.Text = "职务:"
        '
        'txtzw3
        '
        Me.txtzw3.Location = New System.Drawing.Point(251, 216)
        Me.txtzw3.Name = "txtzw3"
        Me.txtzw3.Size = New System.Drawing.Size(106, 21)
        Me.txtzw3.TabIndex = 13
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(3, 203)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(383, 2)
        Me.Panel4.TabIndex = 672
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(3, 102)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(383, 2)
        Me.Panel1.TabIndex = 671
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(34, 282)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 12)
        Me.Label40.TabIndex = 670
        Me.Label40.Text = "QQ:"
        '
        'txtqq3
        '
        Me.txtqq3.Location = New System.Drawing.Point(68, 274)
        Me.txtqq3.Name = "txtqq3"
        Me.txtqq3.Size = New System.Drawing.Size(106, 21)
        Me.txtqq3.TabIndex = 16
        '
        'txtemail3
        '
        Me.txtemail3.Location = New System.Drawing.Point(251, 274)
        Me.txtemail3.Name = "txtemail3"
        Me.txtemail3.Size = New System.Drawing.Size(106, 21)
        Me.txtemail3.TabIndex = 17
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(190, 282)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(47, 12)
        Me.Label41.TabIndex = 669
        Me.Label41.Text = "E_mail:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(204, 253)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 12)
        Me.Label42.TabIndex = 666
        Me.Label42.Text = "手机:"
        '
        'txtsj3
        '
        Me.txtsj3.Location = New System.Drawing.Point(251, 244)
        Me.txtsj3.Name = "txtsj3"
        Me.txtsj3.Size = New System.Drawing.Size(106, 21)
        Me.txtsj3.TabIndex = 15
        '
        'txtdh3
        '
        Me.txtdh3.Location = New System.Drawing.Point(68, 245)
        Me.txtdh3.Name = "txtdh3"
        Me.txtdh3.Size = New System.Drawing.Size(106, 21)
        Me.txtdh3.TabIndex = 14
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(23, 254)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(35, 12)
        Me.Label43.TabIndex = 665
        Me.Label43.Text = "电话:"
        '
        'TxtLxr3
        '
        Me.TxtLxr3.Location = New System.Drawing.Point(68, 216)
        Me.TxtLxr3.Name = "TxtLxr3"
        Me.TxtLxr3.Size = New System.Drawing.Size(106, 21)
        Me.TxtLxr3.TabIndex = 12
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 225)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(47, 12)
        Me.Label44.TabIndex = 662
        Me.Label44.Text = "联系人:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(34, 182)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 12)
        Me.Label34.TabIndex = 660
        Me.Label34.Text = "QQ:"
        '
        'txtqq2
        '
        Me.txtqq2.Location = New System.Drawing.Point(68, 173)
        Me.txtqq2.Name = "txtqq2"
        Me.txtqq2.Size = New System.Drawing.Size(106, 21)
        Me.txtqq2.TabIndex = 10
        '
        'txtemail2
        '
        Me.txtemail2.Location = New System.Drawing.Point(251, 173)
        Me.txtemail2.Name = "txtemail2"
        Me.txtemail2.Size = New System.Drawing.Size(106, 21)
        Me.txtemail2.TabIndex = 11
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(190, 182)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(47, 12)
        Me.Label35.TabIndex = 659
        Me.Label35.Text = "E_mail:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(204, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 12)
        Me.Label36.TabIndex = 656
        Me.Label36.Text = "手机:"
        '
        'txtsj2
        '
        Me.txtsj2.Location = New System.Drawing.Point(251, 143)
        Me.txtsj2.Name = "txtsj2"
        Me.txtsj2.Size = New System.Drawing.Size(106, 21)
        Me.txtsj2.TabIndex = 9
        '
        'txtdh2
        '
        Me.txtdh2.Location = New System.Drawing.Point(68, 144)
        Me.txtdh2.Name = "txtdh2"
        Me.txtdh2.Size = New System.Drawing.Size(106, 21)
        Me.txtdh2.TabIndex = 8
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(23, 154)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 12)
        Me.Label38.TabIndex = 655
        Me.Label38.Text = "电话:"
        '
        'TxtLxr2
        '
        Me.TxtLxr2.Location = New System.Drawing.Point(68, 115)
        Me.TxtLxr2.Name = "TxtLxr2"
        Me.TxtLxr2.Size = New System.Drawing.Size(106, 21)
        Me.TxtLxr2.TabIndex = 6
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 124)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(47, 12)
        Me.Label39.TabIndex = 652
        Me.Label39.Text = "联系人:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(34, 84)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 12)
        Me.Label33.TabIndex = 650
        Me.Label33.Text = "QQ:"
        '
        'txtqq1
        '
        Me.txtqq1.Location = New System.Drawing.Point(68, 75)
        Me.txtqq1.Name = "txtqq1"
        Me.txtqq1.Size = New System.Drawing.Size(106, 21)
        Me.txtqq1.TabIndex = 4
        '
        'txtemail1
        '
        Me.txtemail1.Location = New System.Drawing.Point(251, 75)
        Me.txtemail1.Name = "txtemail1"
        Me.txtemail1.Size = New System.Drawing.Size(106, 21)
        Me.txtemail1.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(190, 84)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 12)
        Me.Label37.TabIndex = 646
        Me.Label37.Text = "E_mail:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(204, 54)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 12)
        Me.Label31.TabIndex = 630
        Me.Label31.Text = "手机:"
        '
        'txtsj1
        '
        Me.txtsj1.Location = New System.Drawing.Point(251, 46)
        Me.txtsj1.Name = "txtsj1"
        Me.txtsj1.Size = New System.Drawing.Size(106, 21)
        Me.txtsj1.TabIndex = 3
        '
        'txtdh1
        '
        Me.txtdh1.Location = New System.Drawing.Point(68, 46)
        Me.txtdh1.Name = "txtdh1"
        Me.txtdh1.Size = New System.Drawing.Size(106, 21)
        Me.txtdh1.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(23, 56)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(35, 12)
        Me.Label32.TabIndex = 629
        Me.Label32.Text = "电话:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Txtzh1)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.CmbKhh1)
        Me.TabPage2.Controls.Add(Me.cmbkhh4)
        Me.TabPage2.Controls.Add(Me.txtsh)
        Me.TabPage2.Controls.Add(Me.txtzh4)
        Me.TabPage2.Controls.Add(Me.txtzh2)
        Me.TabPage2.Controls.Add(Me.cmbkhh2)
        Me.TabPage2.Controls.Add(Me.txtzh3)
        Me.TabPage2.Controls.Add(Me.cmbkhh3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Size = New System.Drawing.Size(375, 302)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "开户行"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnselectxydj)
        Me.TabPage4.Controls.Add(Me.btnselectjyfw)
        Me.TabPage4.Controls.Add(Me.btnselectfhfs)
        Me.TabPage4.Controls.Add(Me.cmbxydj)
        Me.TabPage4.Controls.Add(Me.txtbz)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.cmbjyfw)
        Me.TabPage4.Controls.Add(Me.cmbfhfs)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(375, 302)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "其它"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnselectxydj
        '
        Me.btnselectxydj.Image = Global.WindowsApplication1.My.Resources.Resources.放大镜
        Me.btnselectxydj.Location = New System.Drawing.Point(222, 66)
        Me.btnselectxydj.Name = "btnselectxydj"
        Me.btnselectxydj.Size = New System.Drawing.Size(23, 21)
        Me.btnselectxydj.TabIndex = 689
        Me.btnselectxydj.TabStop = False
        Me.btnselectxydj.UseVisualStyleBackColor = True
        '
        'btnselectjyfw
        '
        Me.btnselectjyfw.Image = Global.WindowsApplication1.My.Resources.Resources.放大镜
        Me.btnselectjyfw.Location = New System.Drawing.Point(222, 41)
        Me.btnselectjyfw.Name = "btnselectjyfw"
        Me.btnselectjyfw.Size = New System.Drawing.Size(23, 21)
        Me.btnselectjyfw.TabIndex = 688
        Me.btnselectjyfw.TabStop = False
        Me.btnselectjyfw.UseVisualStyleBackColor = True
        '
        'btnselectfhfs
        '
        Me.btnselectfhfs.Image = Global.WindowsApplication1.My.Resources.Resources.放大镜
        Me.btnselectfhfs.Location = New System.Drawing.Point(222, 15)
        Me.btnselectfhfs.Name = "btnselectfhfs"
        Me.btnselectfhfs.Size = New System.Drawing.Size(23, 21)
        Me.btnselectfhfs.TabIndex = 687
        Me.btnselectfhfs.TabStop = False
        Me.btnselectfhfs.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DGV)
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(375, 302)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "查销售"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 67)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(375, 235)
        Me.DGV.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnPrn)
        Me.Panel3.Controls.Add(Me.BtnReport)
        Me.Panel3.Controls.Add(Me.BtnFind)
        Me.Panel3.Controls.Add(Me.DTPrq2)
        Me.Panel3.Controls.Add(Me.DTPrq1)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(375, 67)
        Me.Panel3.TabIndex = 688
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(275, 11)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(40, 50)
        Me.BtnPrn.TabIndex = 3
        Me.BtnPrn.Text = "打印"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'BtnReport
        '
        Me.BtnReport.AutoSize = True
        Me.BtnReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReport.Location = New System.Drawing.Point(320, 11)
        Me.BtnReport.Name = "BtnReport"
        Me.BtnReport.Size = New System.Drawing.Size(51, 50)
        Me.BtnReport.TabIndex = 4
        Me.BtnReport.Text = "报表▼"
        Me.BtnReport.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(231, 11)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(40, 50)
        Me.BtnFind.TabIndex = 2
        Me.BtnFind.Text = "查询"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(72, 41)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(153, 21)
        Me.DTPrq2.TabIndex = 1
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(72, 11)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(153, 21)
        Me.DTPrq1.TabIndex = 0
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 46)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(59, 12)
        Me.Label45.TabIndex = 684
        Me.Label45.Text = "终止日期:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(10, 18)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(59, 12)
        Me.Label46.TabIndex = 683
        Me.Label46.Text = "起始日期:"
        '
        'MnuReport
        '
        Me.MnuReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuReport_khyszb, Me.MnuReport_Skd_Find, Me.ToolStripSeparator2, Me.MnuReport_SaleSpQd, Me.MnuReport_SpSaleHz, Me.MnuReport_Khjehz, Me.ToolStripMenuItem2, Me.表格设置ToolStripMenuItem})
        Me.MnuReport.Name = "MnuReport"
        Me.MnuReport.Size = New System.Drawing.Size(149, 148)
        '
        'MnuReport_khyszb
        '
        Me.MnuReport_khyszb.Name = "MnuReport_khyszb"
        Me.MnuReport_khyszb.Size = New System.Drawing.Size(148, 22)
        Me.MnuReport_khyszb.Text = "对帐单"
        '
        'MnuReport_Skd_Find
        '
        Me.MnuReport_Skd_Find.Name = "MnuReport_Skd_Find"
        Me.MnuReport_Skd_Find.Size = New System.Drawing.Size(148, 22)
        Me.MnuReport_Skd_Find.Text = "收款单"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(145, 6)
        '
        'MnuReport_SaleSpQd
        '
        Me.MnuReport_SaleSpQd.Name = "MnuReport_SaleSpQd"
        Me.MnuReport_SaleSpQd.Size = New System.Drawing.Size(148, 22)
        Me.MnuReport_SaleSpQd.Text = "销售商品清单"
        '
        'MnuReport_SpSaleHz
        '
        Me.MnuReport_SpSaleHz.Name = "MnuReport_SpSaleHz"
        Me.MnuReport_SpSaleHz.Size = New System.Drawing.Size(148, 22)
        Me.MnuReport_SpSaleHz.Text = "销售商品汇总"
        '
        'MnuReport_Khjehz
        '
        Me.MnuReport_Khjehz.Name = "MnuReport_Khjehz"
        Me.MnuReport_Khjehz.Size = New System.Drawing.Size(148, 22)
        Me.MnuReport_Khjehz.Text = "客户金额汇总"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(145, 6)
        '
        '表格设置ToolStripMenuItem
        '
        Me.表格设置ToolStripMenuItem.Name = "表格设置ToolStripMenuItem"
        Me.表格设置ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.表格设置ToolStripMenuItem.Text = "表格设置"
        '
        'MnuSale
        '
        Me.MnuSale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.批发销售ToolStripMenuItem, Me.退货ToolStripMenuItem, Me.差价调整ToolStripMenuItem, Me.ToolStripMenuItem1, Me.预收ToolStripMenuItem, Me.收款ToolStripMenuItem})
        Me.MnuSale.Name = "MnuSale"
        Me.MnuSale.Size = New System.Drawing.Size(125, 120)
        '
        '批发销售ToolStripMenuItem
        '
        Me.批发销售ToolStripMenuItem.Name = "批发销售ToolStripMenuItem"
        Me.批发销售ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.批发销售ToolStripMenuItem.Text = "批发销售"
        '
        '退货ToolStripMenuItem
        '
        Me.退货ToolStripMenuItem.Name = "退货ToolStripMenuItem"
        Me.退货ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.退货ToolStripMenuItem.Text = "退货"
        '
        '差价调整ToolStripMenuItem
        '
        Me.差价调整ToolStripMenuItem.Name = "差价调整ToolStripMenuItem"
        Me.差价调整ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.差价调整ToolStripMenuItem.Text = "差价调整"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(121, 6)
        '
        '预收ToolStripMenuItem
        '
        Me.预收ToolStripMenuItem.Name = "预收ToolStripMenuItem"
        Me.预收ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.预收ToolStripMenuItem.Text = "预收"
        '
        '收款ToolStripMenuItem
        '
        Me.收款ToolStripMenuItem.Name = "收款ToolStripMenuItem"
        Me.收款ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.收款ToolStripMenuItem.Text = "收款结算"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PanBtn)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 416)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(695, 50)
        Me.Panel6.TabIndex = 620
        '
        'lbsave_dj_val_type_yxjy
        '
        Me.lbsave_dj_val_type_yxjy.AutoSize = True
        Me.lbsave_dj_val_type_yxjy.Location = New System.Drawing.Point(256, 43)
        Me.lbsave_dj_val_type_yxjy.Name = "lbsave_dj_val_type_yxjy"
        Me.lbsave_dj_val_type_yxjy.Size = New System.Drawing.Size(113, 12)
        Me.lbsave_dj_val_type_yxjy.TabIndex = 671
        Me.lbsave_dj_val_type_yxjy.TabStop = True
        Me.lbsave_dj_val_type_yxjy.Text = "保存定价与记忆状态"
        '
        'frmkh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(695, 478)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.paninfo)
        Me.Controls.Add(Me.Panel5)
        Me.KeyPreview = True
        Me.Name = "frmkh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanBtn.ResumeLayout(False)
        Me.PanBtn.PerformLayout()
        Me.paninfo.ResumeLayout(False)
        Me.paninfo.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.MnuReport.ResumeLayout(False)
        Me.MnuSale.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
