Partial Class frmset_hyxcx_order_list
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp_wxxcx = New System.Windows.Forms.Button()
        Me.btnfk_dgvset = New System.Windows.Forms.Button()
        Me.btntalk = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnlooksp = New System.Windows.Forms.Button()
        Me.btnfk_find = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Panfind = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbmx_djbh_hykh = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DGVgoodslist = New System.Windows.Forms.DataGridView()
        Me.panselect = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtsd_xsdh = New System.Windows.Forms.TextBox()
        Me.chksd_sdmc_findmode_1 = New System.Windows.Forms.CheckBox()
        Me.cmblock = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbsd_sdmc = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbsd_xsxm = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbsd_xsbj = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbsd_xsnj = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbpsmode = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbsd_xx = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.txtspmc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txttxm = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnhide = New System.Windows.Forms.Button()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.btndown_ssq_info = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdjbh = New System.Windows.Forms.TextBox()
        Me.cmbqu = New System.Windows.Forms.ComboBox()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.cmbshi = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbshe = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkalljd_already_end_no_disp = New System.Windows.Forms.CheckBox()
        Me.Optdispmode_tj = New System.Windows.Forms.RadioButton()
        Me.Optdispmode_mx = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Optdispmode_dj = New System.Windows.Forms.RadioButton()
        Me.Panbtn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.nudauto = New System.Windows.Forms.NumericUpDown()
        Me.chkauto = New System.Windows.Forms.CheckBox()
        Me.btnsp_dgvset = New System.Windows.Forms.Button()
        Me.btnselect_open = New System.Windows.Forms.Button()
        Me.btnmsg_send_ytj = New System.Windows.Forms.Button()
        Me.btnoper = New System.Windows.Forms.Button()
        Me.btnfind2 = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btnmsgcent = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panjd = New System.Windows.Forms.Panel()
        Me.btnjd_already_end = New System.Windows.Forms.Button()
        Me.btnjd_already_cancel = New System.Windows.Forms.Button()
        Me.btnjd_sqqx_sqth = New System.Windows.Forms.Button()
        Me.btnjd_already_rec = New System.Windows.Forms.Button()
        Me.btnjd_wait_th = New System.Windows.Forms.Button()
        Me.btnjd_wait_rec = New System.Windows.Forms.Button()
        Me.btnjd_wait_send = New System.Windows.Forms.Button()
        Me.btnjd_wait_pay = New System.Windows.Forms.Button()
        Me.btnjd_pting = New System.Windows.Forms.Button()
        Me.btnjd_all = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip_msg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.发送订单已受理消息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.发送订单已调价消息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.发送活动消息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.查看客户消息历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.调价ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调整收货地址自提地址ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.订单发货或订单待自提ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进度已收货已提货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进度已完结单个订单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进度已完结所有已收货已提货的订单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.订单取消ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.订单退货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.订单同意取消同意退货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.拒绝退货拒绝取消ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除订单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.锁单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.撤销锁单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtsjr_xm = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtsjr_sj = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panfind.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVgoodslist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panselect.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panbtn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nudauto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panjd.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ContextMenuStrip_msg.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.ControlLight
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("宋体", 11.0!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("宋体", 11.0!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle24
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 340)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1326, 253)
        Me.DGV.TabIndex = 58
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(830, 10)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(76, 49)
        Me.btnclose.TabIndex = 9
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp_wxxcx
        '
        Me.BtnHelp_wxxcx.AutoSize = True
        Me.BtnHelp_wxxcx.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp_wxxcx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp_wxxcx.Location = New System.Drawing.Point(754, 10)
        Me.BtnHelp_wxxcx.Name = "BtnHelp_wxxcx"
        Me.BtnHelp_wxxcx.Size = New System.Drawing.Size(76, 49)
        Me.BtnHelp_wxxcx.TabIndex = 8
        Me.BtnHelp_wxxcx.Text = "使用说明"
        Me.BtnHelp_wxxcx.UseVisualStyleBackColor = True
        '
        'btnfk_dgvset
        '
        Me.btnfk_dgvset.AutoSize = True
        Me.btnfk_dgvset.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfk_dgvset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfk_dgvset.Location = New System.Drawing.Point(568, 10)
        Me.btnfk_dgvset.Name = "btnfk_dgvset"
        Me.btnfk_dgvset.Size = New System.Drawing.Size(93, 49)
        Me.btnfk_dgvset.TabIndex = 6
        Me.btnfk_dgvset.Text = "订单_表格设置"
        Me.btnfk_dgvset.UseVisualStyleBackColor = True
        '
        'btntalk
        '
        Me.btntalk.AutoSize = True
        Me.btntalk.Dock = System.Windows.Forms.DockStyle.Right
        Me.btntalk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btntalk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntalk.Location = New System.Drawing.Point(1246, 0)
        Me.btntalk.Name = "btntalk"
        Me.btntalk.Size = New System.Drawing.Size(80, 39)
        Me.btntalk.TabIndex = 6
        Me.btntalk.Text = "F5 客服"
        Me.btntalk.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(481, 10)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 49)
        Me.BtnPrn.TabIndex = 5
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnlooksp
        '
        Me.btnlooksp.AutoSize = True
        Me.btnlooksp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlooksp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooksp.Location = New System.Drawing.Point(91, 10)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(76, 49)
        Me.btnlooksp.TabIndex = 1
        Me.btnlooksp.Text = "查看订单"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'btnfk_find
        '
        Me.btnfk_find.AutoSize = True
        Me.btnfk_find.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnfk_find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfk_find.Location = New System.Drawing.Point(1165, 18)
        Me.btnfk_find.Name = "btnfk_find"
        Me.btnfk_find.Size = New System.Drawing.Size(123, 47)
        Me.btnfk_find.TabIndex = 8
        Me.btnfk_find.Text = "查找"
        Me.btnfk_find.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(19, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 688
        Me.Label29.Text = "下单-起始日期:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(49, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 689
        Me.Label1.Text = "终止日期:"
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(114, 20)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq1.TabIndex = 0
        '
        'Panfind
        '
        Me.Panfind.BackColor = System.Drawing.Color.White
        Me.Panfind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panfind.Controls.Add(Me.Panel7)
        Me.Panfind.Controls.Add(Me.Panjd)
        Me.Panfind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panfind.Location = New System.Drawing.Point(0, 0)
        Me.Panfind.Name = "Panfind"
        Me.Panfind.Size = New System.Drawing.Size(1531, 852)
        Me.Panfind.TabIndex = 60
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.DGV)
        Me.Panel7.Controls.Add(Me.Panel1)
        Me.Panel7.Controls.Add(Me.DGVgoodslist)
        Me.Panel7.Controls.Add(Me.panselect)
        Me.Panel7.Controls.Add(Me.Panel3)
        Me.Panel7.Controls.Add(Me.Panbtn)
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(201, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1326, 848)
        Me.Panel7.TabIndex = 697
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCoral
        Me.Panel1.Controls.Add(Me.lbmx_djbh_hykh)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 593)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1326, 37)
        Me.Panel1.TabIndex = 704
        '
        'lbmx_djbh_hykh
        '
        Me.lbmx_djbh_hykh.AutoSize = True
        Me.lbmx_djbh_hykh.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbmx_djbh_hykh.ForeColor = System.Drawing.Color.White
        Me.lbmx_djbh_hykh.Location = New System.Drawing.Point(102, 10)
        Me.lbmx_djbh_hykh.Name = "lbmx_djbh_hykh"
        Me.lbmx_djbh_hykh.Size = New System.Drawing.Size(105, 14)
        Me.lbmx_djbh_hykh.TabIndex = 691
        Me.lbmx_djbh_hykh.Text = "订单商品明细:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 690
        Me.Label8.Text = "订单商品明细:"
        '
        'DGVgoodslist
        '
        Me.DGVgoodslist.AllowUserToAddRows = False
        Me.DGVgoodslist.AllowUserToDeleteRows = False
        Me.DGVgoodslist.AllowUserToOrderColumns = True
        Me.DGVgoodslist.AllowUserToResizeRows = False
        Me.DGVgoodslist.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.DGVgoodslist.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("宋体", 11.0!)
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVgoodslist.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DGVgoodslist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("宋体", 11.0!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVgoodslist.DefaultCellStyle = DataGridViewCellStyle26
        Me.DGVgoodslist.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DGVgoodslist.Location = New System.Drawing.Point(0, 630)
        Me.DGVgoodslist.Name = "DGVgoodslist"
        Me.DGVgoodslist.ReadOnly = True
        Me.DGVgoodslist.RowTemplate.Height = 23
        Me.DGVgoodslist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVgoodslist.Size = New System.Drawing.Size(1326, 218)
        Me.DGVgoodslist.TabIndex = 703
        '
        'panselect
        '
        Me.panselect.Controls.Add(Me.txtsjr_sj)
        Me.panselect.Controls.Add(Me.Label22)
        Me.panselect.Controls.Add(Me.txtsjr_xm)
        Me.panselect.Controls.Add(Me.Label21)
        Me.panselect.Controls.Add(Me.Label20)
        Me.panselect.Controls.Add(Me.txtsd_xsdh)
        Me.panselect.Controls.Add(Me.chksd_sdmc_findmode_1)
        Me.panselect.Controls.Add(Me.cmblock)
        Me.panselect.Controls.Add(Me.Label19)
        Me.panselect.Controls.Add(Me.cmbsd_sdmc)
        Me.panselect.Controls.Add(Me.Label18)
        Me.panselect.Controls.Add(Me.cmbsd_xsxm)
        Me.panselect.Controls.Add(Me.Label17)
        Me.panselect.Controls.Add(Me.cmbsd_xsbj)
        Me.panselect.Controls.Add(Me.Label16)
        Me.panselect.Controls.Add(Me.cmbsd_xsnj)
        Me.panselect.Controls.Add(Me.Label15)
        Me.panselect.Controls.Add(Me.cmbpsmode)
        Me.panselect.Controls.Add(Me.Label14)
        Me.panselect.Controls.Add(Me.cmbsd_xx)
        Me.panselect.Controls.Add(Me.Label13)
        Me.panselect.Controls.Add(Me.Label12)
        Me.panselect.Controls.Add(Me.Label9)
        Me.panselect.Controls.Add(Me.txtaddress)
        Me.panselect.Controls.Add(Me.txtspmc)
        Me.panselect.Controls.Add(Me.Label7)
        Me.panselect.Controls.Add(Me.txttxm)
        Me.panselect.Controls.Add(Me.Label5)
        Me.panselect.Controls.Add(Me.btnhide)
        Me.panselect.Controls.Add(Me.DTPrq2)
        Me.panselect.Controls.Add(Me.btndown_ssq_info)
        Me.panselect.Controls.Add(Me.DTPrq1)
        Me.panselect.Controls.Add(Me.Label3)
        Me.panselect.Controls.Add(Me.Label29)
        Me.panselect.Controls.Add(Me.txtdjbh)
        Me.panselect.Controls.Add(Me.Label1)
        Me.panselect.Controls.Add(Me.cmbqu)
        Me.panselect.Controls.Add(Me.txthykh)
        Me.panselect.Controls.Add(Me.cmbshi)
        Me.panselect.Controls.Add(Me.btnfk_find)
        Me.panselect.Controls.Add(Me.Label10)
        Me.panselect.Controls.Add(Me.cmbshe)
        Me.panselect.Controls.Add(Me.Label6)
        Me.panselect.Dock = System.Windows.Forms.DockStyle.Top
        Me.panselect.Location = New System.Drawing.Point(0, 145)
        Me.panselect.Name = "panselect"
        Me.panselect.Size = New System.Drawing.Size(1326, 195)
        Me.panselect.TabIndex = 702
        Me.panselect.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(768, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 726
        Me.Label20.Text = "学生电话:"
        '
        'txtsd_xsdh
        '
        Me.txtsd_xsdh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsd_xsdh.Location = New System.Drawing.Point(833, 167)
        Me.txtsd_xsdh.Name = "txtsd_xsdh"
        Me.txtsd_xsdh.Size = New System.Drawing.Size(134, 21)
        Me.txtsd_xsdh.TabIndex = 725
        '
        'chksd_sdmc_findmode_1
        '
        Me.chksd_sdmc_findmode_1.AutoSize = True
        Me.chksd_sdmc_findmode_1.Location = New System.Drawing.Point(1069, 16)
        Me.chksd_sdmc_findmode_1.Name = "chksd_sdmc_findmode_1"
        Me.chksd_sdmc_findmode_1.Size = New System.Drawing.Size(72, 16)
        Me.chksd_sdmc_findmode_1.TabIndex = 724
        Me.chksd_sdmc_findmode_1.Text = "完全相同"
        Me.chksd_sdmc_findmode_1.UseVisualStyleBackColor = True
        '
        'cmblock
        '
        Me.cmblock.FormattingEnabled = True
        Me.cmblock.Location = New System.Drawing.Point(114, 95)
        Me.cmblock.Name = "cmblock"
        Me.cmblock.Size = New System.Drawing.Size(104, 20)
        Me.cmblock.TabIndex = 722
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(73, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 723
        Me.Label19.Text = "锁单:"
        '
        'cmbsd_sdmc
        '
        Me.cmbsd_sdmc.FormattingEnabled = True
        Me.cmbsd_sdmc.Location = New System.Drawing.Point(833, 10)
        Me.cmbsd_sdmc.Name = "cmbsd_sdmc"
        Me.cmbsd_sdmc.Size = New System.Drawing.Size(230, 20)
        Me.cmbsd_sdmc.TabIndex = 719
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(766, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 720
        Me.Label18.Text = "书单名称:"
        '
        'cmbsd_xsxm
        '
        Me.cmbsd_xsxm.FormattingEnabled = True
        Me.cmbsd_xsxm.Location = New System.Drawing.Point(833, 115)
        Me.cmbsd_xsxm.Name = "cmbsd_xsxm"
        Me.cmbsd_xsxm.Size = New System.Drawing.Size(104, 20)
        Me.cmbsd_xsxm.TabIndex = 717
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(766, 121)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 718
        Me.Label17.Text = "学生姓名:"
        '
        'cmbsd_xsbj
        '
        Me.cmbsd_xsbj.FormattingEnabled = True
        Me.cmbsd_xsbj.Location = New System.Drawing.Point(833, 89)
        Me.cmbsd_xsbj.Name = "cmbsd_xsbj"
        Me.cmbsd_xsbj.Size = New System.Drawing.Size(104, 20)
        Me.cmbsd_xsbj.TabIndex = 715
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(766, 95)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 716
        Me.Label16.Text = "学生班级:"
        '
        'cmbsd_xsnj
        '
        Me.cmbsd_xsnj.FormattingEnabled = True
        Me.cmbsd_xsnj.Location = New System.Drawing.Point(833, 62)
        Me.cmbsd_xsnj.Name = "cmbsd_xsnj"
        Me.cmbsd_xsnj.Size = New System.Drawing.Size(104, 20)
        Me.cmbsd_xsnj.TabIndex = 713
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(766, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 714
        Me.Label15.Text = "学生年级:"
        '
        'cmbpsmode
        '
        Me.cmbpsmode.FormattingEnabled = True
        Me.cmbpsmode.Location = New System.Drawing.Point(833, 141)
        Me.cmbpsmode.Name = "cmbpsmode"
        Me.cmbpsmode.Size = New System.Drawing.Size(104, 20)
        Me.cmbpsmode.TabIndex = 711
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(766, 147)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 712
        Me.Label14.Text = "送货方式:"
        '
        'cmbsd_xx
        '
        Me.cmbsd_xx.FormattingEnabled = True
        Me.cmbsd_xx.Location = New System.Drawing.Point(833, 36)
        Me.cmbsd_xx.Name = "cmbsd_xx"
        Me.cmbsd_xx.Size = New System.Drawing.Size(104, 20)
        Me.cmbsd_xx.TabIndex = 709
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(766, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 710
        Me.Label13.Text = "学校:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(695, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 708
        Me.Label12.Text = "书单筛选:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(328, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 707
        Me.Label9.Text = "详细地址:"
        '
        'txtaddress
        '
        Me.txtaddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtaddress.Location = New System.Drawing.Point(393, 89)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(134, 21)
        Me.txtaddress.TabIndex = 706
        '
        'txtspmc
        '
        Me.txtspmc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtspmc.Location = New System.Drawing.Point(393, 142)
        Me.txtspmc.Name = "txtspmc"
        Me.txtspmc.Size = New System.Drawing.Size(134, 21)
        Me.txtspmc.TabIndex = 704
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(325, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 705
        Me.Label7.Text = "商品名称:"
        '
        'txttxm
        '
        Me.txttxm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttxm.Location = New System.Drawing.Point(393, 115)
        Me.txttxm.Name = "txttxm"
        Me.txttxm.Size = New System.Drawing.Size(134, 21)
        Me.txttxm.TabIndex = 702
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(292, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 12)
        Me.Label5.TabIndex = 703
        Me.Label5.Text = "包含商品--条码:"
        '
        'btnhide
        '
        Me.btnhide.AutoSize = True
        Me.btnhide.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhide.Location = New System.Drawing.Point(1165, 68)
        Me.btnhide.Name = "btnhide"
        Me.btnhide.Size = New System.Drawing.Size(123, 47)
        Me.btnhide.TabIndex = 9
        Me.btnhide.Text = "隐藏▼"
        Me.btnhide.UseVisualStyleBackColor = True
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(114, 51)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq2.TabIndex = 1
        '
        'btndown_ssq_info
        '
        Me.btndown_ssq_info.AutoSize = True
        Me.btndown_ssq_info.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndown_ssq_info.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndown_ssq_info.Location = New System.Drawing.Point(1165, 120)
        Me.btndown_ssq_info.Name = "btndown_ssq_info"
        Me.btndown_ssq_info.Size = New System.Drawing.Size(123, 26)
        Me.btndown_ssq_info.TabIndex = 7
        Me.btndown_ssq_info.Text = "下载最新省市区数据"
        Me.btndown_ssq_info.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(327, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 697
        Me.Label3.Text = "订单编号:"
        '
        'txtdjbh
        '
        Me.txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdjbh.Location = New System.Drawing.Point(393, 35)
        Me.txtdjbh.Name = "txtdjbh"
        Me.txtdjbh.Size = New System.Drawing.Size(134, 21)
        Me.txtdjbh.TabIndex = 3
        '
        'cmbqu
        '
        Me.cmbqu.FormattingEnabled = True
        Me.cmbqu.Location = New System.Drawing.Point(614, 63)
        Me.cmbqu.Name = "cmbqu"
        Me.cmbqu.Size = New System.Drawing.Size(104, 20)
        Me.cmbqu.TabIndex = 6
        '
        'txthykh
        '
        Me.txthykh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthykh.Location = New System.Drawing.Point(393, 8)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(134, 21)
        Me.txthykh.TabIndex = 2
        '
        'cmbshi
        '
        Me.cmbshi.FormattingEnabled = True
        Me.cmbshi.Location = New System.Drawing.Point(503, 63)
        Me.cmbshi.Name = "cmbshi"
        Me.cmbshi.Size = New System.Drawing.Size(104, 20)
        Me.cmbshi.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(327, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 690
        Me.Label10.Text = "会员卡号:"
        '
        'cmbshe
        '
        Me.cmbshe.FormattingEnabled = True
        Me.cmbshe.Location = New System.Drawing.Point(393, 63)
        Me.cmbshe.Name = "cmbshe"
        Me.cmbshe.Size = New System.Drawing.Size(104, 20)
        Me.cmbshe.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(352, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 692
        Me.Label6.Text = "地址:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkalljd_already_end_no_disp)
        Me.Panel3.Controls.Add(Me.Optdispmode_tj)
        Me.Panel3.Controls.Add(Me.Optdispmode_mx)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Optdispmode_dj)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 108)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1326, 37)
        Me.Panel3.TabIndex = 705
        '
        'chkalljd_already_end_no_disp
        '
        Me.chkalljd_already_end_no_disp.AutoSize = True
        Me.chkalljd_already_end_no_disp.Checked = True
        Me.chkalljd_already_end_no_disp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkalljd_already_end_no_disp.Location = New System.Drawing.Point(393, 11)
        Me.chkalljd_already_end_no_disp.Name = "chkalljd_already_end_no_disp"
        Me.chkalljd_already_end_no_disp.Size = New System.Drawing.Size(204, 16)
        Me.chkalljd_already_end_no_disp.TabIndex = 674
        Me.chkalljd_already_end_no_disp.Text = "不显示【已完结、已取消】的单据"
        Me.chkalljd_already_end_no_disp.UseVisualStyleBackColor = True
        '
        'Optdispmode_tj
        '
        Me.Optdispmode_tj.AutoSize = True
        Me.Optdispmode_tj.Location = New System.Drawing.Point(244, 11)
        Me.Optdispmode_tj.Name = "Optdispmode_tj"
        Me.Optdispmode_tj.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_tj.TabIndex = 2
        Me.Optdispmode_tj.Text = "商品汇总"
        Me.Optdispmode_tj.UseVisualStyleBackColor = True
        '
        'Optdispmode_mx
        '
        Me.Optdispmode_mx.AutoSize = True
        Me.Optdispmode_mx.Location = New System.Drawing.Point(163, 11)
        Me.Optdispmode_mx.Name = "Optdispmode_mx"
        Me.Optdispmode_mx.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_mx.TabIndex = 1
        Me.Optdispmode_mx.Text = "商品明细"
        Me.Optdispmode_mx.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 673
        Me.Label11.Text = "显示方式:"
        '
        'Optdispmode_dj
        '
        Me.Optdispmode_dj.AutoSize = True
        Me.Optdispmode_dj.Checked = True
        Me.Optdispmode_dj.Location = New System.Drawing.Point(105, 11)
        Me.Optdispmode_dj.Name = "Optdispmode_dj"
        Me.Optdispmode_dj.Size = New System.Drawing.Size(47, 16)
        Me.Optdispmode_dj.TabIndex = 0
        Me.Optdispmode_dj.TabStop = True
        Me.Optdispmode_dj.Text = "单据"
        Me.Optdispmode_dj.UseVisualStyleBackColor = True
        '
        'Panbtn
        '
        Me.Panbtn.Controls.Add(Me.Panel2)
        Me.Panbtn.Controls.Add(Me.btnclose)
        Me.Panbtn.Controls.Add(Me.BtnHelp_wxxcx)
        Me.Panbtn.Controls.Add(Me.btnsp_dgvset)
        Me.Panbtn.Controls.Add(Me.btnfk_dgvset)
        Me.Panbtn.Controls.Add(Me.BtnPrn)
        Me.Panbtn.Controls.Add(Me.btnselect_open)
        Me.Panbtn.Controls.Add(Me.btnmsg_send_ytj)
        Me.Panbtn.Controls.Add(Me.btnoper)
        Me.Panbtn.Controls.Add(Me.btnlooksp)
        Me.Panbtn.Controls.Add(Me.btnfind2)
        Me.Panbtn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panbtn.Location = New System.Drawing.Point(0, 39)
        Me.Panbtn.Name = "Panbtn"
        Me.Panbtn.Padding = New System.Windows.Forms.Padding(15, 10, 5, 10)
        Me.Panbtn.Size = New System.Drawing.Size(1326, 69)
        Me.Panbtn.TabIndex = 59
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.nudauto)
        Me.Panel2.Controls.Add(Me.chkauto)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(906, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(281, 49)
        Me.Panel2.TabIndex = 10
        '
        'nudauto
        '
        Me.nudauto.Location = New System.Drawing.Point(149, 10)
        Me.nudauto.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudauto.Name = "nudauto"
        Me.nudauto.Size = New System.Drawing.Size(65, 21)
        Me.nudauto.TabIndex = 1
        Me.nudauto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudauto.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'chkauto
        '
        Me.chkauto.AutoSize = True
        Me.chkauto.Location = New System.Drawing.Point(17, 15)
        Me.chkauto.Name = "chkauto"
        Me.chkauto.Size = New System.Drawing.Size(126, 16)
        Me.chkauto.TabIndex = 0
        Me.chkauto.Text = "自动刷新,频率(秒)"
        Me.chkauto.UseVisualStyleBackColor = True
        '
        'btnsp_dgvset
        '
        Me.btnsp_dgvset.AutoSize = True
        Me.btnsp_dgvset.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsp_dgvset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsp_dgvset.Location = New System.Drawing.Point(661, 10)
        Me.btnsp_dgvset.Name = "btnsp_dgvset"
        Me.btnsp_dgvset.Size = New System.Drawing.Size(93, 49)
        Me.btnsp_dgvset.TabIndex = 7
        Me.btnsp_dgvset.Text = "商品_表格设置"
        Me.btnsp_dgvset.UseVisualStyleBackColor = True
        '
        'btnselect_open
        '
        Me.btnselect_open.AutoSize = True
        Me.btnselect_open.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnselect_open.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_open.Location = New System.Drawing.Point(405, 10)
        Me.btnselect_open.Name = "btnselect_open"
        Me.btnselect_open.Size = New System.Drawing.Size(76, 49)
        Me.btnselect_open.TabIndex = 4
        Me.btnselect_open.Text = "筛选订单▲"
        Me.btnselect_open.UseVisualStyleBackColor = True
        '
        'btnmsg_send_ytj
        '
        Me.btnmsg_send_ytj.AutoSize = True
        Me.btnmsg_send_ytj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnmsg_send_ytj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnmsg_send_ytj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmsg_send_ytj.Location = New System.Drawing.Point(286, 10)
        Me.btnmsg_send_ytj.Name = "btnmsg_send_ytj"
        Me.btnmsg_send_ytj.Size = New System.Drawing.Size(119, 49)
        Me.btnmsg_send_ytj.TabIndex = 3
        Me.btnmsg_send_ytj.Text = "给客户发送消息▼"
        Me.btnmsg_send_ytj.UseVisualStyleBackColor = True
        '
        'btnoper
        '
        Me.btnoper.AutoSize = True
        Me.btnoper.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnoper.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnoper.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnoper.Location = New System.Drawing.Point(167, 10)
        Me.btnoper.Name = "btnoper"
        Me.btnoper.Size = New System.Drawing.Size(119, 49)
        Me.btnoper.TabIndex = 2
        Me.btnoper.Text = "订单操作▼"
        Me.btnoper.UseVisualStyleBackColor = True
        '
        'btnfind2
        '
        Me.btnfind2.AutoSize = True
        Me.btnfind2.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfind2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfind2.Location = New System.Drawing.Point(15, 10)
        Me.btnfind2.Name = "btnfind2"
        Me.btnfind2.Size = New System.Drawing.Size(76, 49)
        Me.btnfind2.TabIndex = 0
        Me.btnfind2.Text = "刷新"
        Me.btnfind2.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Teal
        Me.Panel9.Controls.Add(Me.btnmsgcent)
        Me.Panel9.Controls.Add(Me.btntalk)
        Me.Panel9.Controls.Add(Me.Label4)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1326, 39)
        Me.Panel9.TabIndex = 701
        '
        'btnmsgcent
        '
        Me.btnmsgcent.AutoSize = True
        Me.btnmsgcent.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnmsgcent.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnmsgcent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmsgcent.Location = New System.Drawing.Point(1158, 0)
        Me.btnmsgcent.Name = "btnmsgcent"
        Me.btnmsgcent.Size = New System.Drawing.Size(88, 39)
        Me.btnmsgcent.TabIndex = 691
        Me.btnmsgcent.Text = "F3 消息中心"
        Me.btnmsgcent.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 690
        Me.Label4.Text = "订单列表:"
        '
        'Panjd
        '
        Me.Panjd.AutoScroll = True
        Me.Panjd.BackColor = System.Drawing.Color.White
        Me.Panjd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panjd.Controls.Add(Me.btnjd_already_end)
        Me.Panjd.Controls.Add(Me.btnjd_already_cancel)
        Me.Panjd.Controls.Add(Me.btnjd_sqqx_sqth)
        Me.Panjd.Controls.Add(Me.btnjd_already_rec)
        Me.Panjd.Controls.Add(Me.btnjd_wait_th)
        Me.Panjd.Controls.Add(Me.btnjd_wait_rec)
        Me.Panjd.Controls.Add(Me.btnjd_wait_send)
        Me.Panjd.Controls.Add(Me.btnjd_wait_pay)
        Me.Panjd.Controls.Add(Me.btnjd_pting)
        Me.Panjd.Controls.Add(Me.btnjd_all)
        Me.Panjd.Controls.Add(Me.Panel6)
        Me.Panjd.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panjd.Location = New System.Drawing.Point(0, 0)
        Me.Panjd.Name = "Panjd"
        Me.Panjd.Size = New System.Drawing.Size(201, 848)
        Me.Panjd.TabIndex = 696
        '
        'btnjd_already_end
        '
        Me.btnjd_already_end.AutoSize = True
        Me.btnjd_already_end.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_already_end.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_already_end.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_already_end.ForeColor = System.Drawing.Color.Black
        Me.btnjd_already_end.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_already_end.Location = New System.Drawing.Point(0, 714)
        Me.btnjd_already_end.Name = "btnjd_already_end"
        Me.btnjd_already_end.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_already_end.TabIndex = 8
        Me.btnjd_already_end.Text = "已完结" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_already_end.UseVisualStyleBackColor = False
        '
        'btnjd_already_cancel
        '
        Me.btnjd_already_cancel.AutoSize = True
        Me.btnjd_already_cancel.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_already_cancel.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_already_cancel.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_already_cancel.ForeColor = System.Drawing.Color.Black
        Me.btnjd_already_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_already_cancel.Location = New System.Drawing.Point(0, 639)
        Me.btnjd_already_cancel.Name = "btnjd_already_cancel"
        Me.btnjd_already_cancel.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_already_cancel.TabIndex = 7
        Me.btnjd_already_cancel.Text = "已取消\已退货" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_already_cancel.UseVisualStyleBackColor = False
        '
        'btnjd_sqqx_sqth
        '
        Me.btnjd_sqqx_sqth.AutoSize = True
        Me.btnjd_sqqx_sqth.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_sqqx_sqth.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_sqqx_sqth.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_sqqx_sqth.ForeColor = System.Drawing.Color.Black
        Me.btnjd_sqqx_sqth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_sqqx_sqth.Location = New System.Drawing.Point(0, 564)
        Me.btnjd_sqqx_sqth.Name = "btnjd_sqqx_sqth"
        Me.btnjd_sqqx_sqth.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_sqqx_sqth.TabIndex = 6
        Me.btnjd_sqqx_sqth.Text = "申请取消\申请退货" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_sqqx_sqth.UseVisualStyleBackColor = False
        '
        'btnjd_already_rec
        '
        Me.btnjd_already_rec.AutoSize = True
        Me.btnjd_already_rec.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_already_rec.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_already_rec.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_already_rec.ForeColor = System.Drawing.Color.Black
        Me.btnjd_already_rec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_already_rec.Location = New System.Drawing.Point(0, 489)
        Me.btnjd_already_rec.Name = "btnjd_already_rec"
        Me.btnjd_already_rec.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_already_rec.TabIndex = 5
        Me.btnjd_already_rec.Text = "已收货" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_already_rec.UseVisualStyleBackColor = False
        '
        'btnjd_wait_th
        '
        Me.btnjd_wait_th.AutoSize = True
        Me.btnjd_wait_th.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_wait_th.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_wait_th.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_wait_th.ForeColor = System.Drawing.Color.Black
        Me.btnjd_wait_th.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_wait_th.Location = New System.Drawing.Point(0, 414)
        Me.btnjd_wait_th.Name = "btnjd_wait_th"
        Me.btnjd_wait_th.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_wait_th.TabIndex = 4
        Me.btnjd_wait_th.Text = "待提货" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_wait_th.UseVisualStyleBackColor = False
        '
        'btnjd_wait_rec
        '
        Me.btnjd_wait_rec.AutoSize = True
        Me.btnjd_wait_rec.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_wait_rec.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_wait_rec.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_wait_rec.ForeColor = System.Drawing.Color.Black
        Me.btnjd_wait_rec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_wait_rec.Location = New System.Drawing.Point(0, 339)
        Me.btnjd_wait_rec.Name = "btnjd_wait_rec"
        Me.btnjd_wait_rec.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_wait_rec.TabIndex = 3
        Me.btnjd_wait_rec.Text = "待收货" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_wait_rec.UseVisualStyleBackColor = False
        '
        'btnjd_wait_send
        '
        Me.btnjd_wait_send.AutoSize = True
        Me.btnjd_wait_send.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_wait_send.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_wait_send.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_wait_send.ForeColor = System.Drawing.Color.Black
        Me.btnjd_wait_send.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_wait_send.Location = New System.Drawing.Point(0, 264)
        Me.btnjd_wait_send.Name = "btnjd_wait_send"
        Me.btnjd_wait_send.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_wait_send.TabIndex = 2
        Me.btnjd_wait_send.Text = "待发货" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_wait_send.UseVisualStyleBackColor = False
        '
        'btnjd_wait_pay
        '
        Me.btnjd_wait_pay.AutoSize = True
        Me.btnjd_wait_pay.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_wait_pay.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_wait_pay.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_wait_pay.ForeColor = System.Drawing.Color.Black
        Me.btnjd_wait_pay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_wait_pay.Location = New System.Drawing.Point(0, 189)
        Me.btnjd_wait_pay.Name = "btnjd_wait_pay"
        Me.btnjd_wait_pay.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_wait_pay.TabIndex = 1
        Me.btnjd_wait_pay.Text = "待支付" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_wait_pay.UseVisualStyleBackColor = False
        '
        'btnjd_pting
        '
        Me.btnjd_pting.AutoSize = True
        Me.btnjd_pting.BackColor = System.Drawing.Color.DarkGray
        Me.btnjd_pting.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_pting.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_pting.ForeColor = System.Drawing.Color.Black
        Me.btnjd_pting.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_pting.Location = New System.Drawing.Point(0, 114)
        Me.btnjd_pting.Name = "btnjd_pting"
        Me.btnjd_pting.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_pting.TabIndex = 12
        Me.btnjd_pting.Text = "拼团中" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(30)"
        Me.btnjd_pting.UseVisualStyleBackColor = False
        '
        'btnjd_all
        '
        Me.btnjd_all.AutoSize = True
        Me.btnjd_all.BackColor = System.Drawing.Color.Green
        Me.btnjd_all.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjd_all.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjd_all.ForeColor = System.Drawing.Color.White
        Me.btnjd_all.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjd_all.Location = New System.Drawing.Point(0, 39)
        Me.btnjd_all.Name = "btnjd_all"
        Me.btnjd_all.Size = New System.Drawing.Size(199, 75)
        Me.btnjd_all.TabIndex = 0
        Me.btnjd_all.Text = "全部 "
        Me.btnjd_all.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Teal
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(199, 39)
        Me.Panel6.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 690
        Me.Label2.Text = "订单进度:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 100000
        '
        'ContextMenuStrip_msg
        '
        Me.ContextMenuStrip_msg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.发送订单已受理消息ToolStripMenuItem, Me.发送订单已调价消息ToolStripMenuItem, Me.发送活动消息ToolStripMenuItem, Me.ToolStripMenuItem1, Me.查看客户消息历史ToolStripMenuItem})
        Me.ContextMenuStrip_msg.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_msg.Size = New System.Drawing.Size(332, 98)
        '
        '发送订单已受理消息ToolStripMenuItem
        '
        Me.发送订单已受理消息ToolStripMenuItem.Name = "发送订单已受理消息ToolStripMenuItem"
        Me.发送订单已受理消息ToolStripMenuItem.Size = New System.Drawing.Size(331, 22)
        Me.发送订单已受理消息ToolStripMenuItem.Text = "发送：订单已受理消息【选中的订单,批量发送】"
        '
        '发送订单已调价消息ToolStripMenuItem
        '
        Me.发送订单已调价消息ToolStripMenuItem.Name = "发送订单已调价消息ToolStripMenuItem"
        Me.发送订单已调价消息ToolStripMenuItem.Size = New System.Drawing.Size(331, 22)
        Me.发送订单已调价消息ToolStripMenuItem.Text = "发送：订单已调价消息【选中的订单,批量发送】"
        '
        '发送活动消息ToolStripMenuItem
        '
        Me.发送活动消息ToolStripMenuItem.Name = "发送活动消息ToolStripMenuItem"
        Me.发送活动消息ToolStripMenuItem.Size = New System.Drawing.Size(331, 22)
        Me.发送活动消息ToolStripMenuItem.Text = "发送：活动消息"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(328, 6)
        '
        '查看客户消息历史ToolStripMenuItem
        '
        Me.查看客户消息历史ToolStripMenuItem.Name = "查看客户消息历史ToolStripMenuItem"
        Me.查看客户消息历史ToolStripMenuItem.Size = New System.Drawing.Size(331, 22)
        Me.查看客户消息历史ToolStripMenuItem.Text = "查看客户消息历史"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调价ToolStripMenuItem, Me.调整收货地址自提地址ToolStripMenuItem, Me.ToolStripMenuItem3, Me.订单发货或订单待自提ToolStripMenuItem, Me.进度已收货已提货ToolStripMenuItem, Me.进度已完结单个订单ToolStripMenuItem, Me.进度已完结所有已收货已提货的订单ToolStripMenuItem, Me.ToolStripMenuItem2, Me.订单取消ToolStripMenuItem, Me.订单退货ToolStripMenuItem, Me.订单同意取消同意退货ToolStripMenuItem, Me.拒绝退货拒绝取消ToolStripMenuItem, Me.删除订单ToolStripMenuItem, Me.ToolStripMenuItem4, Me.锁单ToolStripMenuItem, Me.撤销锁单ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(387, 308)
        '
        '调价ToolStripMenuItem
        '
        Me.调价ToolStripMenuItem.Name = "调价ToolStripMenuItem"
        Me.调价ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.调价ToolStripMenuItem.Text = "调价"
        '
        '调整收货地址自提地址ToolStripMenuItem
        '
        Me.调整收货地址自提地址ToolStripMenuItem.Name = "调整收货地址自提地址ToolStripMenuItem"
        Me.调整收货地址自提地址ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.调整收货地址自提地址ToolStripMenuItem.Text = "调整收货地址、自提地址"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(383, 6)
        '
        '订单发货或订单待自提ToolStripMenuItem
        '
        Me.订单发货或订单待自提ToolStripMenuItem.Name = "订单发货或订单待自提ToolStripMenuItem"
        Me.订单发货或订单待自提ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.订单发货或订单待自提ToolStripMenuItem.Text = "进度-->订单发货 或 订单待自提 【选中的订单,批量更改】"
        '
        '进度已收货已提货ToolStripMenuItem
        '
        Me.进度已收货已提货ToolStripMenuItem.Name = "进度已收货已提货ToolStripMenuItem"
        Me.进度已收货已提货ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.进度已收货已提货ToolStripMenuItem.Text = "进度-->已收货、已提货【选中的订单,批量更改】"
        '
        '进度已完结单个订单ToolStripMenuItem
        '
        Me.进度已完结单个订单ToolStripMenuItem.Name = "进度已完结单个订单ToolStripMenuItem"
        Me.进度已完结单个订单ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.进度已完结单个订单ToolStripMenuItem.Text = "进度-->已完结:单个订单【选中的订单,批量更改】"
        '
        '进度已完结所有已收货已提货的订单ToolStripMenuItem
        '
        Me.进度已完结所有已收货已提货的订单ToolStripMenuItem.Name = "进度已完结所有已收货已提货的订单ToolStripMenuItem"
        Me.进度已完结所有已收货已提货的订单ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.进度已完结所有已收货已提货的订单ToolStripMenuItem.Text = "进度-->已完结:所有已收货、已提货的订单"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(383, 6)
        '
        '订单取消ToolStripMenuItem
        '
        Me.订单取消ToolStripMenuItem.Name = "订单取消ToolStripMenuItem"
        Me.订单取消ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.订单取消ToolStripMenuItem.Text = "订单取消"
        '
        '订单退货ToolStripMenuItem
        '
        Me.订单退货ToolStripMenuItem.Name = "订单退货ToolStripMenuItem"
        Me.订单退货ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.订单退货ToolStripMenuItem.Text = "订单退货"
        '
        '订单同意取消同意退货ToolStripMenuItem
        '
        Me.订单同意取消同意退货ToolStripMenuItem.Name = "订单同意取消同意退货ToolStripMenuItem"
        Me.订单同意取消同意退货ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.订单同意取消同意退货ToolStripMenuItem.Text = "订单同意取消、同意退货"
        '
        '拒绝退货拒绝取消ToolStripMenuItem
        '
        Me.拒绝退货拒绝取消ToolStripMenuItem.Name = "拒绝退货拒绝取消ToolStripMenuItem"
        Me.拒绝退货拒绝取消ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.拒绝退货拒绝取消ToolStripMenuItem.Text = "拒绝退货、拒绝取消"
        '
        '删除订单ToolStripMenuItem
        '
        Me.删除订单ToolStripMenuItem.Name = "删除订单ToolStripMenuItem"
        Me.删除订单ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.删除订单ToolStripMenuItem.Text = "删除订单"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(383, 6)
        '
        '锁单ToolStripMenuItem
        '
        Me.锁单ToolStripMenuItem.Name = "锁单ToolStripMenuItem"
        Me.锁单ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.锁单ToolStripMenuItem.Text = "锁单"
        '
        '撤销锁单ToolStripMenuItem
        '
        Me.撤销锁单ToolStripMenuItem.Name = "撤销锁单ToolStripMenuItem"
        Me.撤销锁单ToolStripMenuItem.Size = New System.Drawing.Size(386, 22)
        Me.撤销锁单ToolStripMenuItem.Text = "撤销锁单"
        '
        'txtsjr_xm
        '
        Me.txtsjr_xm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsjr_xm.Location = New System.Drawing.Point(414, 169)
        Me.txtsjr_xm.Name = "txtsjr_xm"
        Me.txtsjr_xm.Size = New System.Drawing.Size(113, 21)
        Me.txtsjr_xm.TabIndex = 727
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(325, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 12)
        Me.Label21.TabIndex = 728
        Me.Label21.Text = "收件人--姓名:"
        '
        'txtsjr_sj
        '
        Me.txtsjr_sj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtsjr_sj.Location = New System.Drawing.Point(627, 168)
        Me.txtsjr_sj.Name = "txtsjr_sj"
        Me.txtsjr_sj.Size = New System.Drawing.Size(113, 21)
        Me.txtsjr_sj.TabIndex = 729
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(538, 175)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 12)
        Me.Label22.TabIndex = 730
        Me.Label22.Text = "收件人--手机:"
        '
        'frmset_hyxcx_order_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1531, 852)
        Me.Controls.Add(Me.Panfind)
        Me.KeyPreview = True
        Me.Name = "frmset_hyxcx_order_list"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "微商城订单"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panfind.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVgoodslist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panselect.ResumeLayout(False)
        Me.panselect.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panbtn.ResumeLayout(False)
        Me.Panbtn.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.nudauto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panjd.ResumeLayout(False)
        Me.Panjd.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ContextMenuStrip_msg.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
