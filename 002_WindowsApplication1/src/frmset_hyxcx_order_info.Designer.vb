Partial Class frmset_hyxcx_order_info
    Inherits System.Windows.Forms.Form

    '注意: 以下过程为 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVgoodslist = New System.Windows.Forms.DataGridView()
        Me.btnth = New System.Windows.Forms.Button()
        Me.btnrec = New System.Windows.Forms.Button()
        Me.Btndel = New System.Windows.Forms.Button()
        Me.btnsend = New System.Windows.Forms.Button()
        Me.Panfind = New System.Windows.Forms.Panel()
        Me.lblocksj = New System.Windows.Forms.Label()
        Me.chklock = New System.Windows.Forms.CheckBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lbsd_xx = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lbsd_xsbj = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lbsd_xsnj = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lbsd_xsdh = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lbsd_xsxm = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbsd_mc = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lbsd_djbh = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnchg_ckname = New System.Windows.Forms.Button()
        Me.lbstorename = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbckname = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.panthmoney = New System.Windows.Forms.Panel()
        Me.lbthmoney = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnchg_remark = New System.Windows.Forms.Button()
        Me.btnsale_djbh_copy = New System.Windows.Forms.Button()
        Me.lbsale_djbh = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btntj_sjdecmoney = New System.Windows.Forms.Button()
        Me.btntj_psmoney = New System.Windows.Forms.Button()
        Me.btndjbh_copy = New System.Windows.Forms.Button()
        Me.lbjd = New System.Windows.Forms.Label()
        Me.lbjf_use_num = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbjf_dec_money = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rthremark = New System.Windows.Forms.RichTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbtotalmoney = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lbsjdjj_use_code = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbsjdjj_use_name = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbsjdjj_dec_money = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbsjdecmoney = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbpsmoney = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbpsmode = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbinvoice = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbpaymode = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbcreattime = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbdjbh = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbsend_sj = New System.Windows.Forms.Label()
        Me.lbsend_dh = New System.Windows.Forms.Label()
        Me.lbsend_gs = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnjj = New System.Windows.Forms.Button()
        Me.btn_chgto_qxdd = New System.Windows.Forms.Button()
        Me.btn_chgto_exit = New System.Windows.Forms.Button()
        Me.btnend = New System.Windows.Forms.Button()
        Me.btnmsg_send_ytj = New System.Windows.Forms.Button()
        Me.btnfk_find = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btnsend_dh_copy = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnchg_address = New System.Windows.Forms.Button()
        Me.btnrec_copy = New System.Windows.Forms.Button()
        Me.lbaddress_title = New System.Windows.Forms.Label()
        Me.lbrec_xm_tel_sj = New System.Windows.Forms.Label()
        Me.lbrec_address = New System.Windows.Forms.Label()
        Me.lbrec_sheshiqu = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btntalk = New System.Windows.Forms.Button()
        Me.lbhykh = New System.Windows.Forms.Label()
        Me.btnlookhy = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dgvjdlist = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnprn_jdlist = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btntj_sp = New System.Windows.Forms.Button()
        Me.btnlooksp = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnprn_goodslist = New System.Windows.Forms.Button()
        Me.ContextMenuStrip_msg = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.发送订单已受理消息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.发送订单已调价消息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.发送活动消息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.查看客户消息历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgvpt = New System.Windows.Forms.DataGridView()
        Me.panpt = New System.Windows.Forms.Panel()
        Me.btnlookptdj = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnprn_pt = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.lbrec_xm = New System.Windows.Forms.Label()
        Me.lbrec_tel = New System.Windows.Forms.Label()
        CType(Me.DGVgoodslist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panfind.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.panthmoney.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.dgvjdlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.ContextMenuStrip_msg.SuspendLayout()
        CType(Me.dgvpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panpt.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVgoodslist
        '
        Me.DGVgoodslist.AllowUserToAddRows = False
        Me.DGVgoodslist.AllowUserToDeleteRows = False
        Me.DGVgoodslist.AllowUserToOrderColumns = True
        Me.DGVgoodslist.AllowUserToResizeRows = False
        Me.DGVgoodslist.BackgroundColor = System.Drawing.Color.White
        Me.DGVgoodslist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVgoodslist.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGVgoodslist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVgoodslist.Location = New System.Drawing.Point(450, 675)
        Me.DGVgoodslist.Name = "DGVgoodslist"
        Me.DGVgoodslist.ReadOnly = True
        Me.DGVgoodslist.RowTemplate.Height = 23
        Me.DGVgoodslist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVgoodslist.Size = New System.Drawing.Size(644, 237)
        Me.DGVgoodslist.TabIndex = 62
        '
        'btnth
        '
        Me.btnth.AutoSize = True
        Me.btnth.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnth.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnth.Location = New System.Drawing.Point(399, 6)
        Me.btnth.Name = "btnth"
        Me.btnth.Size = New System.Drawing.Size(106, 37)
        Me.btnth.TabIndex = 3
        Me.btnth.Text = "改进度：已提货"
        Me.btnth.UseVisualStyleBackColor = True
        '
        'btnrec
        '
        Me.btnrec.AutoSize = True
        Me.btnrec.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnrec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnrec.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnrec.Location = New System.Drawing.Point(293, 6)
        Me.btnrec.Name = "btnrec"
        Me.btnrec.Size = New System.Drawing.Size(106, 37)
        Me.btnrec.TabIndex = 2
        Me.btnrec.Text = "改进度：已收货"
        Me.btnrec.UseVisualStyleBackColor = True
        '
        'Btndel
        '
        Me.Btndel.AutoSize = True
        Me.Btndel.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btndel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btndel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btndel.Location = New System.Drawing.Point(505, 6)
        Me.Btndel.Name = "Btndel"
        Me.Btndel.Size = New System.Drawing.Size(69, 37)
        Me.Btndel.TabIndex = 4
        Me.Btndel.Text = "删除订单"
        Me.Btndel.UseVisualStyleBackColor = True
        '
        'btnsend
        '
        Me.btnsend.AutoSize = True
        Me.btnsend.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsend.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsend.Location = New System.Drawing.Point(89, 6)
        Me.btnsend.Name = "btnsend"
        Me.btnsend.Size = New System.Drawing.Size(85, 37)
        Me.btnsend.TabIndex = 1
        Me.btnsend.Text = "发货"
        Me.btnsend.UseVisualStyleBackColor = True
        '
        'Panfind
        '
        Me.Panfind.BackColor = System.Drawing.Color.White
        Me.Panfind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panfind.Controls.Add(Me.lblocksj)
        Me.Panfind.Controls.Add(Me.chklock)
        Me.Panfind.Controls.Add(Me.Panel10)
        Me.Panfind.Controls.Add(Me.btnchg_ckname)
        Me.Panfind.Controls.Add(Me.lbstorename)
        Me.Panfind.Controls.Add(Me.Label23)
        Me.Panfind.Controls.Add(Me.lbckname)
        Me.Panfind.Controls.Add(Me.Label21)
        Me.Panfind.Controls.Add(Me.panthmoney)
        Me.Panfind.Controls.Add(Me.btnchg_remark)
        Me.Panfind.Controls.Add(Me.btnsale_djbh_copy)
        Me.Panfind.Controls.Add(Me.lbsale_djbh)
        Me.Panfind.Controls.Add(Me.Label15)
        Me.Panfind.Controls.Add(Me.btntj_sjdecmoney)
        Me.Panfind.Controls.Add(Me.btntj_psmoney)
        Me.Panfind.Controls.Add(Me.btndjbh_copy)
        Me.Panfind.Controls.Add(Me.lbjd)
        Me.Panfind.Controls.Add(Me.lbjf_use_num)
        Me.Panfind.Controls.Add(Me.Label5)
        Me.Panfind.Controls.Add(Me.lbjf_dec_money)
        Me.Panfind.Controls.Add(Me.Label13)
        Me.Panfind.Controls.Add(Me.rthremark)
        Me.Panfind.Controls.Add(Me.Label26)
        Me.Panfind.Controls.Add(Me.lbtotalmoney)
        Me.Panfind.Controls.Add(Me.Label28)
        Me.Panfind.Controls.Add(Me.lbsjdjj_use_code)
        Me.Panfind.Controls.Add(Me.Label12)
        Me.Panfind.Controls.Add(Me.lbsjdjj_use_name)
        Me.Panfind.Controls.Add(Me.Label14)
        Me.Panfind.Controls.Add(Me.lbsjdjj_dec_money)
        Me.Panfind.Controls.Add(Me.Label16)
        Me.Panfind.Controls.Add(Me.lbsjdecmoney)
        Me.Panfind.Controls.Add(Me.Label18)
        Me.Panfind.Controls.Add(Me.lbpsmoney)
        Me.Panfind.Controls.Add(Me.Label20)
        Me.Panfind.Controls.Add(Me.lbpsmode)
        Me.Panfind.Controls.Add(Me.Label10)
        Me.Panfind.Controls.Add(Me.lbinvoice)
        Me.Panfind.Controls.Add(Me.Label8)
        Me.Panfind.Controls.Add(Me.lbpaymode)
        Me.Panfind.Controls.Add(Me.Label6)
        Me.Panfind.Controls.Add(Me.lbcreattime)
        Me.Panfind.Controls.Add(Me.Label4)
        Me.Panfind.Controls.Add(Me.lbdjbh)
        Me.Panfind.Controls.Add(Me.Label1)
        Me.Panfind.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panfind.Location = New System.Drawing.Point(0, 88)
        Me.Panfind.Name = "Panfind"
        Me.Panfind.Size = New System.Drawing.Size(450, 824)
        Me.Panfind.TabIndex = 64
        '
        'lblocksj
        '
        Me.lblocksj.AutoSize = True
        Me.lblocksj.Location = New System.Drawing.Point(276, 22)
        Me.lblocksj.Name = "lblocksj"
        Me.lblocksj.Size = New System.Drawing.Size(113, 12)
        Me.lblocksj.TabIndex = 713
        Me.lblocksj.Text = "ssd-fsaf-sf-sfsfds"
        '
        'chklock
        '
        Me.chklock.AutoSize = True
        Me.chklock.Enabled = False
        Me.chklock.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chklock.ForeColor = System.Drawing.Color.Red
        Me.chklock.Location = New System.Drawing.Point(202, 16)
        Me.chklock.Name = "chklock"
        Me.chklock.Size = New System.Drawing.Size(68, 18)
        Me.chklock.TabIndex = 712
        Me.chklock.Text = "已锁单"
        Me.chklock.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.lbsd_xx)
        Me.Panel10.Controls.Add(Me.Label25)
        Me.Panel10.Controls.Add(Me.lbsd_xsbj)
        Me.Panel10.Controls.Add(Me.Label33)
        Me.Panel10.Controls.Add(Me.lbsd_xsnj)
        Me.Panel10.Controls.Add(Me.Label35)
        Me.Panel10.Controls.Add(Me.lbsd_xsdh)
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Controls.Add(Me.lbsd_xsxm)
        Me.Panel10.Controls.Add(Me.Label30)
        Me.Panel10.Controls.Add(Me.lbsd_mc)
        Me.Panel10.Controls.Add(Me.Label27)
        Me.Panel10.Controls.Add(Me.lbsd_djbh)
        Me.Panel10.Controls.Add(Me.Label24)
        Me.Panel10.Controls.Add(Me.Label17)
        Me.Panel10.Location = New System.Drawing.Point(8, 535)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(435, 126)
        Me.Panel10.TabIndex = 711
        '
        'lbsd_xx
        '
        Me.lbsd_xx.AutoSize = True
        Me.lbsd_xx.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_xx.Location = New System.Drawing.Point(308, 49)
        Me.lbsd_xx.Name = "lbsd_xx"
        Me.lbsd_xx.Size = New System.Drawing.Size(113, 12)
        Me.lbsd_xx.TabIndex = 711
        Me.lbsd_xx.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(264, 49)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 710
        Me.Label25.Text = "学校:"
        '
        'lbsd_xsbj
        '
        Me.lbsd_xsbj.AutoSize = True
        Me.lbsd_xsbj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_xsbj.Location = New System.Drawing.Point(308, 92)
        Me.lbsd_xsbj.Name = "lbsd_xsbj"
        Me.lbsd_xsbj.Size = New System.Drawing.Size(113, 12)
        Me.lbsd_xsbj.TabIndex = 709
        Me.lbsd_xsbj.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(264, 93)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(35, 12)
        Me.Label33.TabIndex = 708
        Me.Label33.Text = "班级:"
        '
        'lbsd_xsnj
        '
        Me.lbsd_xsnj.AutoSize = True
        Me.lbsd_xsnj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_xsnj.Location = New System.Drawing.Point(106, 92)
        Me.lbsd_xsnj.Name = "lbsd_xsnj"
        Me.lbsd_xsnj.Size = New System.Drawing.Size(113, 12)
        Me.lbsd_xsnj.TabIndex = 707
        Me.lbsd_xsnj.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(36, 93)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 12)
        Me.Label35.TabIndex = 706
        Me.Label35.Text = "学生年级:"
        '
        'lbsd_xsdh
        '
        Me.lbsd_xsdh.AutoSize = True
        Me.lbsd_xsdh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_xsdh.Location = New System.Drawing.Point(308, 69)
        Me.lbsd_xsdh.Name = "lbsd_xsdh"
        Me.lbsd_xsdh.Size = New System.Drawing.Size(113, 12)
        Me.lbsd_xsdh.TabIndex = 705
        Me.lbsd_xsdh.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(264, 70)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 12)
        Me.Label31.TabIndex = 704
        Me.Label31.Text = "电话:"
        '
        'lbsd_xsxm
        '
        Me.lbsd_xsxm.AutoSize = True
        Me.lbsd_xsxm.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_xsxm.Location = New System.Drawing.Point(106, 69)
        Me.lbsd_xsxm.Name = "lbsd_xsxm"
        Me.lbsd_xsxm.Size = New System.Drawing.Size(113, 12)
        Me.lbsd_xsxm.TabIndex = 703
        Me.lbsd_xsxm.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(36, 70)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 12)
        Me.Label30.TabIndex = 702
        Me.Label30.Text = "学生姓名:"
        '
        'lbsd_mc
        '
        Me.lbsd_mc.AutoSize = True
        Me.lbsd_mc.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_mc.ForeColor = System.Drawing.Color.Blue
        Me.lbsd_mc.Location = New System.Drawing.Point(106, 30)
        Me.lbsd_mc.Name = "lbsd_mc"
        Me.lbsd_mc.Size = New System.Drawing.Size(113, 12)
        Me.lbsd_mc.TabIndex = 701
        Me.lbsd_mc.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(36, 31)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 12)
        Me.Label27.TabIndex = 700
        Me.Label27.Text = "书单名称:"
        '
        'lbsd_djbh
        '
        Me.lbsd_djbh.AutoSize = True
        Me.lbsd_djbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_djbh.ForeColor = System.Drawing.Color.Blue
        Me.lbsd_djbh.Location = New System.Drawing.Point(106, 49)
        Me.lbsd_djbh.Name = "lbsd_djbh"
        Me.lbsd_djbh.Size = New System.Drawing.Size(113, 12)
        Me.lbsd_djbh.TabIndex = 699
        Me.lbsd_djbh.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(36, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 698
        Me.Label24.Text = "书单单号:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 12)
        Me.Label17.TabIndex = 697
        Me.Label17.Text = "书单订单信息："
        '
        'btnchg_ckname
        '
        Me.btnchg_ckname.AutoSize = True
        Me.btnchg_ckname.BackColor = System.Drawing.Color.LightSalmon
        Me.btnchg_ckname.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnchg_ckname.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchg_ckname.Location = New System.Drawing.Point(7, 105)
        Me.btnchg_ckname.Name = "btnchg_ckname"
        Me.btnchg_ckname.Size = New System.Drawing.Size(55, 26)
        Me.btnchg_ckname.TabIndex = 710
        Me.btnchg_ckname.Text = "改仓库"
        Me.btnchg_ckname.UseVisualStyleBackColor = False
        '
        'lbstorename
        '
        Me.lbstorename.AutoSize = True
        Me.lbstorename.Location = New System.Drawing.Point(149, 139)
        Me.lbstorename.Name = "lbstorename"
        Me.lbstorename.Size = New System.Drawing.Size(113, 12)
        Me.lbstorename.TabIndex = 709
        Me.lbstorename.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(79, 139)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 12)
        Me.Label23.TabIndex = 708
        Me.Label23.Text = "出货门店:"
        '
        'lbckname
        '
        Me.lbckname.AutoSize = True
        Me.lbckname.Location = New System.Drawing.Point(149, 112)
        Me.lbckname.Name = "lbckname"
        Me.lbckname.Size = New System.Drawing.Size(113, 12)
        Me.lbckname.TabIndex = 707
        Me.lbckname.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(79, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 12)
        Me.Label21.TabIndex = 706
        Me.Label21.Text = "出货仓库:"
        '
        'panthmoney
        '
        Me.panthmoney.Controls.Add(Me.lbthmoney)
        Me.panthmoney.Controls.Add(Me.Label19)
        Me.panthmoney.Location = New System.Drawing.Point(22, 747)
        Me.panthmoney.Name = "panthmoney"
        Me.panthmoney.Size = New System.Drawing.Size(381, 45)
        Me.panthmoney.TabIndex = 705
        '
        'lbthmoney
        '
        Me.lbthmoney.AutoSize = True
        Me.lbthmoney.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbthmoney.ForeColor = System.Drawing.Color.Red
        Me.lbthmoney.Location = New System.Drawing.Point(126, 14)
        Me.lbthmoney.Name = "lbthmoney"
        Me.lbthmoney.Size = New System.Drawing.Size(169, 15)
        Me.lbthmoney.TabIndex = 704
        Me.lbthmoney.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(56, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 703
        Me.Label19.Text = "实退金额:"
        '
        'btnchg_remark
        '
        Me.btnchg_remark.AutoSize = True
        Me.btnchg_remark.BackColor = System.Drawing.Color.LightSalmon
        Me.btnchg_remark.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnchg_remark.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchg_remark.Location = New System.Drawing.Point(4, 674)
        Me.btnchg_remark.Name = "btnchg_remark"
        Me.btnchg_remark.Size = New System.Drawing.Size(55, 26)
        Me.btnchg_remark.TabIndex = 699
        Me.btnchg_remark.Text = "改留言"
        Me.btnchg_remark.UseVisualStyleBackColor = False
        '
        'btnsale_djbh_copy
        '
        Me.btnsale_djbh_copy.AutoSize = True
        Me.btnsale_djbh_copy.Location = New System.Drawing.Point(4, 503)
        Me.btnsale_djbh_copy.Name = "btnsale_djbh_copy"
        Me.btnsale_djbh_copy.Size = New System.Drawing.Size(55, 26)
        Me.btnsale_djbh_copy.TabIndex = 698
        Me.btnsale_djbh_copy.Text = "复制"
        Me.btnsale_djbh_copy.UseVisualStyleBackColor = True
        '
        'lbsale_djbh
        '
        Me.lbsale_djbh.AutoSize = True
        Me.lbsale_djbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsale_djbh.Location = New System.Drawing.Point(149, 508)
        Me.lbsale_djbh.Name = "lbsale_djbh"
        Me.lbsale_djbh.Size = New System.Drawing.Size(113, 12)
        Me.lbsale_djbh.TabIndex = 697
        Me.lbsale_djbh.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(67, 510)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 12)
        Me.Label15.TabIndex = 696
        Me.Label15.Text = "转零售单号:"
        '
        'btntj_sjdecmoney
        '
        Me.btntj_sjdecmoney.AutoSize = True
        Me.btntj_sjdecmoney.BackColor = System.Drawing.Color.LightSalmon
        Me.btntj_sjdecmoney.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btntj_sjdecmoney.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntj_sjdecmoney.Location = New System.Drawing.Point(7, 345)
        Me.btntj_sjdecmoney.Name = "btntj_sjdecmoney"
        Me.btntj_sjdecmoney.Size = New System.Drawing.Size(55, 26)
        Me.btntj_sjdecmoney.TabIndex = 695
        Me.btntj_sjdecmoney.Text = "改优惠"
        Me.btntj_sjdecmoney.UseVisualStyleBackColor = False
        '
        'btntj_psmoney
        '
        Me.btntj_psmoney.AutoSize = True
        Me.btntj_psmoney.BackColor = System.Drawing.Color.LightSalmon
        Me.btntj_psmoney.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btntj_psmoney.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntj_psmoney.Location = New System.Drawing.Point(7, 250)
        Me.btntj_psmoney.Name = "btntj_psmoney"
        Me.btntj_psmoney.Size = New System.Drawing.Size(55, 26)
        Me.btntj_psmoney.TabIndex = 694
        Me.btntj_psmoney.Text = "改运费"
        Me.btntj_psmoney.UseVisualStyleBackColor = False
        '
        'btndjbh_copy
        '
        Me.btndjbh_copy.AutoSize = True
        Me.btndjbh_copy.Location = New System.Drawing.Point(7, 45)
        Me.btndjbh_copy.Name = "btndjbh_copy"
        Me.btndjbh_copy.Size = New System.Drawing.Size(55, 26)
        Me.btndjbh_copy.TabIndex = 35
        Me.btndjbh_copy.Text = "复制"
        Me.btndjbh_copy.UseVisualStyleBackColor = True
        '
        'lbjd
        '
        Me.lbjd.AutoSize = True
        Me.lbjd.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjd.ForeColor = System.Drawing.Color.Red
        Me.lbjd.Location = New System.Drawing.Point(86, 10)
        Me.lbjd.Name = "lbjd"
        Me.lbjd.Size = New System.Drawing.Size(72, 20)
        Me.lbjd.TabIndex = 34
        Me.lbjd.Text = "待支付"
        '
        'lbjf_use_num
        '
        Me.lbjf_use_num.AutoSize = True
        Me.lbjf_use_num.Location = New System.Drawing.Point(149, 323)
        Me.lbjf_use_num.Name = "lbjf_use_num"
        Me.lbjf_use_num.Size = New System.Drawing.Size(113, 12)
        Me.lbjf_use_num.TabIndex = 33
        Me.lbjf_use_num.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 323)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 12)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "积分点数扣减:"
        '
        'lbjf_dec_money
        '
        Me.lbjf_dec_money.AutoSize = True
        Me.lbjf_dec_money.Location = New System.Drawing.Point(149, 292)
        Me.lbjf_dec_money.Name = "lbjf_dec_money"
        Me.lbjf_dec_money.Size = New System.Drawing.Size(113, 12)
        Me.lbjf_dec_money.TabIndex = 31
        Me.lbjf_dec_money.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(55, 292)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "积分抵扣金额:"
        '
        'rthremark
        '
        Me.rthremark.BackColor = System.Drawing.Color.White
        Me.rthremark.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rthremark.Enabled = False
        Me.rthremark.Location = New System.Drawing.Point(151, 680)
        Me.rthremark.Name = "rthremark"
        Me.rthremark.Size = New System.Drawing.Size(283, 63)
        Me.rthremark.TabIndex = 23
        Me.rthremark.Text = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(79, 680)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 12)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "客户留言:"
        '
        'lbtotalmoney
        '
        Me.lbtotalmoney.AutoSize = True
        Me.lbtotalmoney.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbtotalmoney.Location = New System.Drawing.Point(149, 477)
        Me.lbtotalmoney.Name = "lbtotalmoney"
        Me.lbtotalmoney.Size = New System.Drawing.Size(169, 15)
        Me.lbtotalmoney.TabIndex = 21
        Me.lbtotalmoney.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(79, 479)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 12)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "合计金额:"
        '
        'lbsjdjj_use_code
        '
        Me.lbsjdjj_use_code.AutoSize = True
        Me.lbsjdjj_use_code.Location = New System.Drawing.Point(149, 448)
        Me.lbsjdjj_use_code.Name = "lbsjdjj_use_code"
        Me.lbsjdjj_use_code.Size = New System.Drawing.Size(113, 12)
        Me.lbsjdjj_use_code.TabIndex = 19
        Me.lbsjdjj_use_code.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(67, 448)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 12)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "代金券号码:"
        '
        'lbsjdjj_use_name
        '
        Me.lbsjdjj_use_name.AutoSize = True
        Me.lbsjdjj_use_name.Location = New System.Drawing.Point(149, 417)
        Me.lbsjdjj_use_name.Name = "lbsjdjj_use_name"
        Me.lbsjdjj_use_name.Size = New System.Drawing.Size(113, 12)
        Me.lbsjdjj_use_name.TabIndex = 17
        Me.lbsjdjj_use_name.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(67, 417)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 12)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "代金券名称:"
        '
        'lbsjdjj_dec_money
        '
        Me.lbsjdjj_dec_money.AutoSize = True
        Me.lbsjdjj_dec_money.Location = New System.Drawing.Point(149, 386)
        Me.lbsjdjj_dec_money.Name = "lbsjdjj_dec_money"
        Me.lbsjdjj_dec_money.Size = New System.Drawing.Size(113, 12)
        Me.lbsjdjj_dec_money.TabIndex = 15
        Me.lbsjdjj_dec_money.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(43, 386)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 12)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "代金券抵扣金额:"
        '
        'lbsjdecmoney
        '
        Me.lbsjdecmoney.AutoSize = True
        Me.lbsjdecmoney.Location = New System.Drawing.Point(149, 355)
        Me.lbsjdecmoney.Name = "lbsjdecmoney"
        Me.lbsjdecmoney.Size = New System.Drawing.Size(113, 12)
        Me.lbsjdecmoney.TabIndex = 13
        Me.lbsjdecmoney.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(79, 355)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "商家优惠:"
        '
        'lbpsmoney
        '
        Me.lbpsmoney.AutoSize = True
        Me.lbpsmoney.Location = New System.Drawing.Point(149, 260)
        Me.lbpsmoney.Name = "lbpsmoney"
        Me.lbpsmoney.Size = New System.Drawing.Size(113, 12)
        Me.lbpsmoney.TabIndex = 11
        Me.lbpsmoney.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(79, 260)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "配送金额:"
        '
        'lbpsmode
        '
        Me.lbpsmode.AutoSize = True
        Me.lbpsmode.Location = New System.Drawing.Point(149, 229)
        Me.lbpsmode.Name = "lbpsmode"
        Me.lbpsmode.Size = New System.Drawing.Size(113, 12)
        Me.lbpsmode.TabIndex = 9
        Me.lbpsmode.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(79, 229)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "配送方式:"
        '
        'lbinvoice
        '
        Me.lbinvoice.AutoSize = True
        Me.lbinvoice.Location = New System.Drawing.Point(149, 198)
        Me.lbinvoice.Name = "lbinvoice"
        Me.lbinvoice.Size = New System.Drawing.Size(113, 12)
        Me.lbinvoice.TabIndex = 7
        Me.lbinvoice.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(79, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "开据发票:"
        '
        'lbpaymode
        '
        Me.lbpaymode.AutoSize = True
        Me.lbpaymode.Location = New System.Drawing.Point(149, 167)
        Me.lbpaymode.Name = "lbpaymode"
        Me.lbpaymode.Size = New System.Drawing.Size(113, 12)
        Me.lbpaymode.TabIndex = 5
        Me.lbpaymode.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(79, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "支付方式:"
        '
        'lbcreattime
        '
        Me.lbcreattime.AutoSize = True
        Me.lbcreattime.Location = New System.Drawing.Point(149, 84)
        Me.lbcreattime.Name = "lbcreattime"
        Me.lbcreattime.Size = New System.Drawing.Size(113, 12)
        Me.lbcreattime.TabIndex = 3
        Me.lbcreattime.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(79, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "下单时间:"
        '
        'lbdjbh
        '
        Me.lbdjbh.AutoSize = True
        Me.lbdjbh.Location = New System.Drawing.Point(149, 53)
        Me.lbdjbh.Name = "lbdjbh"
        Me.lbdjbh.Size = New System.Drawing.Size(113, 12)
        Me.lbdjbh.TabIndex = 1
        Me.lbdjbh.Text = "ssd-fsaf-sf-sfsfds"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(79, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "订单单号:"
        '
        'lbsend_sj
        '
        Me.lbsend_sj.AutoSize = True
        Me.lbsend_sj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsend_sj.Location = New System.Drawing.Point(365, 40)
        Me.lbsend_sj.Name = "lbsend_sj"
        Me.lbsend_sj.Size = New System.Drawing.Size(131, 12)
        Me.lbsend_sj.TabIndex = 29
        Me.lbsend_sj.Text = "ssd-fsaf-sf-sfsfds"
        '
        'lbsend_dh
        '
        Me.lbsend_dh.AutoSize = True
        Me.lbsend_dh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsend_dh.Location = New System.Drawing.Point(200, 40)
        Me.lbsend_dh.Name = "lbsend_dh"
        Me.lbsend_dh.Size = New System.Drawing.Size(131, 12)
        Me.lbsend_dh.TabIndex = 27
        Me.lbsend_dh.Text = "ssd-fsaf-sf-sfsfds"
        '
        'lbsend_gs
        '
        Me.lbsend_gs.AutoSize = True
        Me.lbsend_gs.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsend_gs.Location = New System.Drawing.Point(38, 40)
        Me.lbsend_gs.Name = "lbsend_gs"
        Me.lbsend_gs.Size = New System.Drawing.Size(131, 12)
        Me.lbsend_gs.TabIndex = 25
        Me.lbsend_gs.Text = "ssd-fsaf-sf-sfsfds"
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(1005, 6)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(85, 37)
        Me.btnclose.TabIndex = 6
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnclose)
        Me.Panel5.Controls.Add(Me.BtnPrn)
        Me.Panel5.Controls.Add(Me.btnjj)
        Me.Panel5.Controls.Add(Me.btn_chgto_qxdd)
        Me.Panel5.Controls.Add(Me.btn_chgto_exit)
        Me.Panel5.Controls.Add(Me.btnend)
        Me.Panel5.Controls.Add(Me.Btndel)
        Me.Panel5.Controls.Add(Me.btnth)
        Me.Panel5.Controls.Add(Me.btnrec)
        Me.Panel5.Controls.Add(Me.btnmsg_send_ytj)
        Me.Panel5.Controls.Add(Me.btnsend)
        Me.Panel5.Controls.Add(Me.btnfk_find)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.Panel5.Size = New System.Drawing.Size(1090, 49)
        Me.Panel5.TabIndex = 1
        '
        'btnjj
        '
        Me.btnjj.AutoSize = True
        Me.btnjj.BackColor = System.Drawing.Color.Red
        Me.btnjj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnjj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjj.ForeColor = System.Drawing.Color.White
        Me.btnjj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjj.Location = New System.Drawing.Point(818, 6)
        Me.btnjj.Name = "btnjj"
        Me.btnjj.Size = New System.Drawing.Size(100, 37)
        Me.btnjj.TabIndex = 696
        Me.btnjj.Text = "拒绝取消\退货"
        Me.btnjj.UseVisualStyleBackColor = False
        '
        'btn_chgto_qxdd
        '
        Me.btn_chgto_qxdd.AutoSize = True
        Me.btn_chgto_qxdd.BackColor = System.Drawing.Color.Yellow
        Me.btn_chgto_qxdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btn_chgto_qxdd.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn_chgto_qxdd.ForeColor = System.Drawing.Color.Black
        Me.btn_chgto_qxdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_chgto_qxdd.Location = New System.Drawing.Point(749, 6)
        Me.btn_chgto_qxdd.Name = "btn_chgto_qxdd"
        Me.btn_chgto_qxdd.Size = New System.Drawing.Size(69, 37)
        Me.btn_chgto_qxdd.TabIndex = 7
        Me.btn_chgto_qxdd.Text = "订单取消"
        Me.btn_chgto_qxdd.UseVisualStyleBackColor = False
        '
        'btn_chgto_exit
        '
        Me.btn_chgto_exit.AutoSize = True
        Me.btn_chgto_exit.BackColor = System.Drawing.Color.Yellow
        Me.btn_chgto_exit.Dock = System.Windows.Forms.DockStyle.Left
        Me.btn_chgto_exit.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btn_chgto_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_chgto_exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_chgto_exit.Location = New System.Drawing.Point(680, 6)
        Me.btn_chgto_exit.Name = "btn_chgto_exit"
        Me.btn_chgto_exit.Size = New System.Drawing.Size(69, 37)
        Me.btn_chgto_exit.TabIndex = 8
        Me.btn_chgto_exit.Text = "订单退货"
        Me.btn_chgto_exit.UseVisualStyleBackColor = False
        '
        'btnend
        '
        Me.btnend.AutoSize = True
        Me.btnend.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnend.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnend.Location = New System.Drawing.Point(574, 6)
        Me.btnend.Name = "btnend"
        Me.btnend.Size = New System.Drawing.Size(106, 37)
        Me.btnend.TabIndex = 695
        Me.btnend.Text = "改进度：已完结"
        Me.btnend.UseVisualStyleBackColor = True
        Me.btnend.Visible = False
        '
        'btnmsg_send_ytj
        '
        Me.btnmsg_send_ytj.AutoSize = True
        Me.btnmsg_send_ytj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnmsg_send_ytj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnmsg_send_ytj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmsg_send_ytj.Location = New System.Drawing.Point(174, 6)
        Me.btnmsg_send_ytj.Name = "btnmsg_send_ytj"
        Me.btnmsg_send_ytj.Size = New System.Drawing.Size(119, 37)
        Me.btnmsg_send_ytj.TabIndex = 698
        Me.btnmsg_send_ytj.Text = "给客户发送消息▼"
        Me.btnmsg_send_ytj.UseVisualStyleBackColor = True
        '
        'btnfk_find
        '
        Me.btnfk_find.AutoSize = True
        Me.btnfk_find.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfk_find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfk_find.Location = New System.Drawing.Point(4, 6)
        Me.btnfk_find.Name = "btnfk_find"
        Me.btnfk_find.Size = New System.Drawing.Size(85, 37)
        Me.btnfk_find.TabIndex = 0
        Me.btnfk_find.Text = "刷新"
        Me.btnfk_find.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1094, 53)
        Me.Panel3.TabIndex = 63
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1094, 35)
        Me.Panel1.TabIndex = 61
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微商城订单"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(450, 88)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(644, 239)
        Me.Panel2.TabIndex = 65
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.btnsend_dh_copy)
        Me.Panel9.Controls.Add(Me.lbsend_sj)
        Me.Panel9.Controls.Add(Me.Label11)
        Me.Panel9.Controls.Add(Me.lbsend_dh)
        Me.Panel9.Controls.Add(Me.lbsend_gs)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 167)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(642, 70)
        Me.Panel9.TabIndex = 40
        '
        'btnsend_dh_copy
        '
        Me.btnsend_dh_copy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsend_dh_copy.AutoSize = True
        Me.btnsend_dh_copy.Location = New System.Drawing.Point(545, 4)
        Me.btnsend_dh_copy.Name = "btnsend_dh_copy"
        Me.btnsend_dh_copy.Size = New System.Drawing.Size(87, 27)
        Me.btnsend_dh_copy.TabIndex = 33
        Me.btnsend_dh_copy.Text = "复制物流单号"
        Me.btnsend_dh_copy.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "物流信息:"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.lbrec_tel)
        Me.Panel8.Controls.Add(Me.lbrec_xm)
        Me.Panel8.Controls.Add(Me.btnchg_address)
        Me.Panel8.Controls.Add(Me.btnrec_copy)
        Me.Panel8.Controls.Add(Me.lbaddress_title)
        Me.Panel8.Controls.Add(Me.lbrec_xm_tel_sj)
        Me.Panel8.Controls.Add(Me.lbrec_address)
        Me.Panel8.Controls.Add(Me.lbrec_sheshiqu)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 61)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(642, 106)
        Me.Panel8.TabIndex = 39
        '
        'btnchg_address
        '
        Me.btnchg_address.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnchg_address.AutoSize = True
        Me.btnchg_address.BackColor = System.Drawing.Color.LightSalmon
        Me.btnchg_address.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnchg_address.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchg_address.Location = New System.Drawing.Point(451, 5)
        Me.btnchg_address.Name = "btnchg_address"
        Me.btnchg_address.Size = New System.Drawing.Size(87, 27)
        Me.btnchg_address.TabIndex = 711
        Me.btnchg_address.Text = "修改地址"
        Me.btnchg_address.UseVisualStyleBackColor = False
        '
        'btnrec_copy
        '
        Me.btnrec_copy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnrec_copy.AutoSize = True
        Me.btnrec_copy.Location = New System.Drawing.Point(545, 5)
        Me.btnrec_copy.Name = "btnrec_copy"
        Me.btnrec_copy.Size = New System.Drawing.Size(87, 27)
        Me.btnrec_copy.TabIndex = 34
        Me.btnrec_copy.Text = "复制地址信息"
        Me.btnrec_copy.UseVisualStyleBackColor = True
        '
        'lbaddress_title
        '
        Me.lbaddress_title.AutoSize = True
        Me.lbaddress_title.Location = New System.Drawing.Point(18, 12)
        Me.lbaddress_title.Name = "lbaddress_title"
        Me.lbaddress_title.Size = New System.Drawing.Size(59, 12)
        Me.lbaddress_title.TabIndex = 32
        Me.lbaddress_title.Text = "收件信息:"
        '
        'lbrec_xm_tel_sj
        '
        Me.lbrec_xm_tel_sj.AutoSize = True
        Me.lbrec_xm_tel_sj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbrec_xm_tel_sj.Location = New System.Drawing.Point(36, 82)
        Me.lbrec_xm_tel_sj.Name = "lbrec_xm_tel_sj"
        Me.lbrec_xm_tel_sj.Size = New System.Drawing.Size(148, 12)
        Me.lbrec_xm_tel_sj.TabIndex = 2
        Me.lbrec_xm_tel_sj.Text = "收件人姓名、电话、手机"
        '
        'lbrec_address
        '
        Me.lbrec_address.AutoSize = True
        Me.lbrec_address.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbrec_address.Location = New System.Drawing.Point(36, 60)
        Me.lbrec_address.Name = "lbrec_address"
        Me.lbrec_address.Size = New System.Drawing.Size(99, 12)
        Me.lbrec_address.TabIndex = 1
        Me.lbrec_address.Text = "XX路XX小区XX栋"
        '
        'lbrec_sheshiqu
        '
        Me.lbrec_sheshiqu.AutoSize = True
        Me.lbrec_sheshiqu.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbrec_sheshiqu.Location = New System.Drawing.Point(36, 38)
        Me.lbrec_sheshiqu.Name = "lbrec_sheshiqu"
        Me.lbrec_sheshiqu.Size = New System.Drawing.Size(107, 12)
        Me.lbrec_sheshiqu.TabIndex = 0
        Me.lbrec_sheshiqu.Text = "XX省 XX市  XX区"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.btntalk)
        Me.Panel7.Controls.Add(Me.lbhykh)
        Me.Panel7.Controls.Add(Me.btnlookhy)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(642, 61)
        Me.Panel7.TabIndex = 38
        '
        'btntalk
        '
        Me.btntalk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btntalk.AutoSize = True
        Me.btntalk.Location = New System.Drawing.Point(545, 2)
        Me.btntalk.Name = "btntalk"
        Me.btntalk.Size = New System.Drawing.Size(87, 27)
        Me.btntalk.TabIndex = 39
        Me.btntalk.Text = "客 服"
        Me.btntalk.UseVisualStyleBackColor = True
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh.Location = New System.Drawing.Point(36, 35)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(54, 12)
        Me.lbhykh.TabIndex = 37
        Me.lbhykh.Text = "Label17"
        '
        'btnlookhy
        '
        Me.btnlookhy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnlookhy.AutoSize = True
        Me.btnlookhy.Location = New System.Drawing.Point(451, 2)
        Me.btnlookhy.Name = "btnlookhy"
        Me.btnlookhy.Size = New System.Drawing.Size(87, 27)
        Me.btnlookhy.TabIndex = 36
        Me.btnlookhy.Text = "查看会员"
        Me.btnlookhy.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "会员卡号:"
        '
        'dgvjdlist
        '
        Me.dgvjdlist.AllowUserToAddRows = False
        Me.dgvjdlist.AllowUserToDeleteRows = False
        Me.dgvjdlist.AllowUserToOrderColumns = True
        Me.dgvjdlist.AllowUserToResizeRows = False
        Me.dgvjdlist.BackgroundColor = System.Drawing.Color.White
        Me.dgvjdlist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.LimeGreen
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvjdlist.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvjdlist.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvjdlist.Location = New System.Drawing.Point(450, 367)
        Me.dgvjdlist.Name = "dgvjdlist"
        Me.dgvjdlist.ReadOnly = True
        Me.dgvjdlist.RowTemplate.Height = 23
        Me.dgvjdlist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvjdlist.Size = New System.Drawing.Size(644, 114)
        Me.dgvjdlist.TabIndex = 66
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.btnprn_jdlist)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(450, 327)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(644, 40)
        Me.Panel4.TabIndex = 67
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(4, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "订单进度表:"
        '
        'btnprn_jdlist
        '
        Me.btnprn_jdlist.AutoSize = True
        Me.btnprn_jdlist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprn_jdlist.Location = New System.Drawing.Point(93, 5)
        Me.btnprn_jdlist.Name = "btnprn_jdlist"
        Me.btnprn_jdlist.Size = New System.Drawing.Size(83, 31)
        Me.btnprn_jdlist.TabIndex = 9
        Me.btnprn_jdlist.Text = "打印、导出"
        Me.btnprn_jdlist.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btntj_sp)
        Me.Panel6.Controls.Add(Me.btnlooksp)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.btnprn_goodslist)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(450, 635)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(644, 40)
        Me.Panel6.TabIndex = 68
        '
        'btntj_sp
        '
        Me.btntj_sp.AutoSize = True
        Me.btntj_sp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btntj_sp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntj_sp.Location = New System.Drawing.Point(271, 5)
        Me.btntj_sp.Name = "btntj_sp"
        Me.btntj_sp.Size = New System.Drawing.Size(83, 31)
        Me.btntj_sp.TabIndex = 695
        Me.btntj_sp.Text = "商品调价"
        Me.btntj_sp.UseVisualStyleBackColor = True
        '
        'btnlooksp
        '
        Me.btnlooksp.AutoSize = True
        Me.btnlooksp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooksp.Location = New System.Drawing.Point(182, 5)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(83, 31)
        Me.btnlooksp.TabIndex = 36
        Me.btnlooksp.Text = "查看商品"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(4, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "商品明细表:"
        '
        'btnprn_goodslist
        '
        Me.btnprn_goodslist.AutoSize = True
        Me.btnprn_goodslist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprn_goodslist.Location = New System.Drawing.Point(93, 5)
        Me.btnprn_goodslist.Name = "btnprn_goodslist"
        Me.btnprn_goodslist.Size = New System.Drawing.Size(83, 31)
        Me.btnprn_goodslist.TabIndex = 9
        Me.btnprn_goodslist.Text = "打印、导出"
        Me.btnprn_goodslist.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip_msg
        '
        Me.ContextMenuStrip_msg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.发送订单已受理消息ToolStripMenuItem, Me.发送订单已调价消息ToolStripMenuItem, Me.发送活动消息ToolStripMenuItem, Me.ToolStripMenuItem1, Me.查看客户消息历史ToolStripMenuItem})
        Me.ContextMenuStrip_msg.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_msg.Size = New System.Drawing.Size(197, 98)
        '
        '发送订单已受理消息ToolStripMenuItem
        '
        Me.发送订单已受理消息ToolStripMenuItem.Name = "发送订单已受理消息ToolStripMenuItem"
        Me.发送订单已受理消息ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.发送订单已受理消息ToolStripMenuItem.Text = "发送：订单已受理消息"
        '
        '发送订单已调价消息ToolStripMenuItem
        '
        Me.发送订单已调价消息ToolStripMenuItem.Name = "发送订单已调价消息ToolStripMenuItem"
        Me.发送订单已调价消息ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.发送订单已调价消息ToolStripMenuItem.Text = "发送：订单已调价消息"
        '
        '发送活动消息ToolStripMenuItem
        '
        Me.发送活动消息ToolStripMenuItem.Name = "发送活动消息ToolStripMenuItem"
        Me.发送活动消息ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.发送活动消息ToolStripMenuItem.Text = "发送：活动消息"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(193, 6)
        '
        '查看客户消息历史ToolStripMenuItem
        '
        Me.查看客户消息历史ToolStripMenuItem.Name = "查看客户消息历史ToolStripMenuItem"
        Me.查看客户消息历史ToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.查看客户消息历史ToolStripMenuItem.Text = "查看客户消息历史"
        '
        'dgvpt
        '
        Me.dgvpt.AllowUserToAddRows = False
        Me.dgvpt.AllowUserToDeleteRows = False
        Me.dgvpt.AllowUserToOrderColumns = True
        Me.dgvpt.AllowUserToResizeRows = False
        Me.dgvpt.BackgroundColor = System.Drawing.Color.White
        Me.dgvpt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.LightSeaGreen
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvpt.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvpt.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgvpt.Location = New System.Drawing.Point(450, 521)
        Me.dgvpt.Name = "dgvpt"
        Me.dgvpt.ReadOnly = True
        Me.dgvpt.RowTemplate.Height = 23
        Me.dgvpt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvpt.Size = New System.Drawing.Size(644, 114)
        Me.dgvpt.TabIndex = 71
        '
        'panpt
        '
        Me.panpt.BackColor = System.Drawing.Color.LightSeaGreen
        Me.panpt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panpt.Controls.Add(Me.btnlookptdj)
        Me.panpt.Controls.Add(Me.Label2)
        Me.panpt.Controls.Add(Me.btnprn_pt)
        Me.panpt.Dock = System.Windows.Forms.DockStyle.Top
        Me.panpt.Location = New System.Drawing.Point(450, 481)
        Me.panpt.Name = "panpt"
        Me.panpt.Size = New System.Drawing.Size(644, 40)
        Me.panpt.TabIndex = 72
        '
        'btnlookptdj
        '
        Me.btnlookptdj.AutoSize = True
        Me.btnlookptdj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlookptdj.Location = New System.Drawing.Point(206, 5)
        Me.btnlookptdj.Name = "btnlookptdj"
        Me.btnlookptdj.Size = New System.Drawing.Size(83, 31)
        Me.btnlookptdj.TabIndex = 37
        Me.btnlookptdj.Text = "查看订单"
        Me.btnlookptdj.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(4, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 14)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "同一拼团订单:"
        '
        'btnprn_pt
        '
        Me.btnprn_pt.AutoSize = True
        Me.btnprn_pt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprn_pt.Location = New System.Drawing.Point(117, 5)
        Me.btnprn_pt.Name = "btnprn_pt"
        Me.btnprn_pt.Size = New System.Drawing.Size(83, 31)
        Me.btnprn_pt.TabIndex = 9
        Me.btnprn_pt.Text = "打印、导出"
        Me.btnprn_pt.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(918, 6)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 37)
        Me.BtnPrn.TabIndex = 699
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'lbrec_xm
        '
        Me.lbrec_xm.AutoSize = True
        Me.lbrec_xm.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbrec_xm.Location = New System.Drawing.Point(336, 5)
        Me.lbrec_xm.Name = "lbrec_xm"
        Me.lbrec_xm.Size = New System.Drawing.Size(70, 12)
        Me.lbrec_xm.TabIndex = 712
        Me.lbrec_xm.Text = "收件人姓名"
        Me.lbrec_xm.Visible = False
        '
        'lbrec_tel
        '
        Me.lbrec_tel.AutoSize = True
        Me.lbrec_tel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbrec_tel.Location = New System.Drawing.Point(336, 19)
        Me.lbrec_tel.Name = "lbrec_tel"
        Me.lbrec_tel.Size = New System.Drawing.Size(96, 12)
        Me.lbrec_tel.TabIndex = 713
        Me.lbrec_tel.Text = "收件人电话手机"
        Me.lbrec_tel.Visible = False
        '
        'frmset_hyxcx_order_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1094, 912)
        Me.Controls.Add(Me.DGVgoodslist)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.dgvpt)
        Me.Controls.Add(Me.panpt)
        Me.Controls.Add(Me.dgvjdlist)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panfind)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_hyxcx_order_info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "微商城订单"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGVgoodslist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panfind.ResumeLayout(False)
        Me.Panfind.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.panthmoney.ResumeLayout(False)
        Me.panthmoney.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.dgvjdlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ContextMenuStrip_msg.ResumeLayout(False)
        CType(Me.dgvpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panpt.ResumeLayout(False)
        Me.panpt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
