Partial Class frmqt_hd_input_kbxs
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.lbhjje = New System.Windows.Forms.Label()
        Me.lbhjsl = New System.Windows.Forms.Label()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.pan_maininfo = New System.Windows.Forms.Panel()
        Me.cmbhy = New System.Windows.Forms.ComboBox()
        Me.lbhy = New System.Windows.Forms.Label()
        Me.btnhdtime = New System.Windows.Forms.Button()
        Me.chkstop = New System.Windows.Forms.CheckBox()
        Me.txthdtime_readme = New System.Windows.Forms.TextBox()
        Me.Panrxspzh = New System.Windows.Forms.Panel()
        Me.opthd_spzk = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.opthd_zslowdjsp = New System.Windows.Forms.RadioButton()
        Me.opthd_zk = New System.Windows.Forms.RadioButton()
        Me.txtrxspzh_hdsl = New System.Windows.Forms.TextBox()
        Me.txtrxspzh_zk = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbmzspsl = New System.Windows.Forms.Label()
        Me.Panhj = New System.Windows.Forms.Panel()
        Me.txthjje = New System.Windows.Forms.TextBox()
        Me.txthjsl = New System.Windows.Forms.TextBox()
        Me.Uc_Select_StoreName1 = New WindowsApplication1.Uc_Select_StoreName()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.opthdyq_NoAllHd = New System.Windows.Forms.RadioButton()
        Me.opthdyq_NoSampTypeHd = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.opthdyq_noyq = New System.Windows.Forms.RadioButton()
        Me.txthdxq = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txthdmc = New System.Windows.Forms.TextBox()
        Me.lbhdmc = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnprnbjq = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnchg_zk = New System.Windows.Forms.Button()
        Me.Btndelrow = New System.Windows.Forms.Button()
        Me.Btncls = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.lbgdzhxs = New System.Windows.Forms.Label()
        Me.lbrxspzh = New System.Windows.Forms.Label()
        Me.lbdpzk = New System.Windows.Forms.Label()
        Me.lbkbxs = New System.Windows.Forms.Label()
        Me.UC_input_key1 = New WindowsApplication1.UC_input_key()
        Me.Pandpzk_select = New System.Windows.Forms.Panel()
        Me.Pandpzk_splb = New System.Windows.Forms.Panel()
        Me.dgvsplb = New System.Windows.Forms.DataGridView()
        Me.Pandpzk_select_sp_lb = New System.Windows.Forms.Panel()
        Me.pandpzk_lb = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtdpzk_lbzk = New System.Windows.Forms.TextBox()
        Me.btnsale_selectsplb = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optdpzk_lb = New System.Windows.Forms.RadioButton()
        Me.optdpzk_sp = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_maininfo.SuspendLayout()
        Me.Panrxspzh.SuspendLayout()
        Me.Panhj.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.Pandpzk_select.SuspendLayout()
        Me.Pandpzk_splb.SuspendLayout()
        CType(Me.dgvsplb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pandpzk_select_sp_lb.SuspendLayout()
        Me.pandpzk_lb.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(291, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 12)
        Me.Label5.TabIndex = 715
        Me.Label5.Text = "参加促销的门店:"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 476)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(1058, 157)
        Me.DGV.TabIndex = 2
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "捆绑销售"
        '
        'lbhjje
        '
        Me.lbhjje.AutoSize = True
        Me.lbhjje.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje.Location = New System.Drawing.Point(149, 14)
        Me.lbhjje.Name = "lbhjje"
        Me.lbhjje.Size = New System.Drawing.Size(59, 12)
        Me.lbhjje.TabIndex = 658
        Me.lbhjje.Text = "合计金额:"
        '
        'lbhjsl
        '
        Me.lbhjsl.AutoSize = True
        Me.lbhjsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjsl.Location = New System.Drawing.Point(14, 14)
        Me.lbhjsl.Name = "lbhjsl"
        Me.lbhjsl.Size = New System.Drawing.Size(59, 12)
        Me.lbhjsl.TabIndex = 655
        Me.lbhjsl.Text = "合计数量:"
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(541, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 7
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(466, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 6
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'pan_maininfo
        '
        Me.pan_maininfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pan_maininfo.Controls.Add(Me.cmbhy)
        Me.pan_maininfo.Controls.Add(Me.lbhy)
        Me.pan_maininfo.Controls.Add(Me.btnhdtime)
        Me.pan_maininfo.Controls.Add(Me.chkstop)
        Me.pan_maininfo.Controls.Add(Me.txthdtime_readme)
        Me.pan_maininfo.Controls.Add(Me.Panrxspzh)
        Me.pan_maininfo.Controls.Add(Me.Panhj)
        Me.pan_maininfo.Controls.Add(Me.Uc_Select_StoreName1)
        Me.pan_maininfo.Controls.Add(Me.Panel4)
        Me.pan_maininfo.Controls.Add(Me.txthdxq)
        Me.pan_maininfo.Controls.Add(Me.Label1)
        Me.pan_maininfo.Controls.Add(Me.txthdmc)
        Me.pan_maininfo.Controls.Add(Me.lbhdmc)
        Me.pan_maininfo.Controls.Add(Me.Label5)
        Me.pan_maininfo.Controls.Add(Me.Label16)
        Me.pan_maininfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan_maininfo.Location = New System.Drawing.Point(0, 90)
        Me.pan_maininfo.Name = "pan_maininfo"
        Me.pan_maininfo.Size = New System.Drawing.Size(1058, 240)
        Me.pan_maininfo.TabIndex = 0
        '
        'cmbhy
        '
        Me.cmbhy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbhy.FormattingEnabled = True
        Me.cmbhy.Location = New System.Drawing.Point(85, 213)
        Me.cmbhy.Name = "cmbhy"
        Me.cmbhy.Size = New System.Drawing.Size(128, 20)
        Me.cmbhy.TabIndex = 787
        '
        'lbhy
        '
        Me.lbhy.AutoSize = True
        Me.lbhy.Location = New System.Drawing.Point(14, 219)
        Me.lbhy.Name = "lbhy"
        Me.lbhy.Size = New System.Drawing.Size(59, 12)
        Me.lbhy.TabIndex = 786
        Me.lbhy.Text = "参加条件:"
        '
        'btnhdtime
        '
        Me.btnhdtime.Location = New System.Drawing.Point(34, 87)
        Me.btnhdtime.Margin = New System.Windows.Forms.Padding(2)
        Me.btnhdtime.Name = "btnhdtime"
        Me.btnhdtime.Size = New System.Drawing.Size(48, 45)
        Me.btnhdtime.TabIndex = 783
        Me.btnhdtime.Text = "选择时间"
        Me.btnhdtime.UseVisualStyleBackColor = True
        '
        'chkstop
        '
        Me.chkstop.AutoSize = True
        Me.chkstop.ForeColor = System.Drawing.Color.Red
        Me.chkstop.Location = New System.Drawing.Point(293, 10)
        Me.chkstop.Margin = New System.Windows.Forms.Padding(2)
        Me.chkstop.Name = "chkstop"
        Me.chkstop.Size = New System.Drawing.Size(72, 16)
        Me.chkstop.TabIndex = 756
        Me.chkstop.Text = "活动停止"
        Me.chkstop.UseVisualStyleBackColor = True
        '
        'txthdtime_readme
        '
        Me.txthdtime_readme.Location = New System.Drawing.Point(86, 66)
        Me.txthdtime_readme.Multiline = True
        Me.txthdtime_readme.Name = "txthdtime_readme"
        Me.txthdtime_readme.ReadOnly = True
        Me.txthdtime_readme.Size = New System.Drawing.Size(192, 68)
        Me.txthdtime_readme.TabIndex = 782
        '
        'Panrxspzh
        '
        Me.Panrxspzh.Controls.Add(Me.opthd_spzk)
        Me.Panrxspzh.Controls.Add(Me.Label10)
        Me.Panrxspzh.Controls.Add(Me.Label2)
        Me.Panrxspzh.Controls.Add(Me.opthd_zslowdjsp)
        Me.Panrxspzh.Controls.Add(Me.opthd_zk)
        Me.Panrxspzh.Controls.Add(Me.txtrxspzh_hdsl)
        Me.Panrxspzh.Controls.Add(Me.txtrxspzh_zk)
        Me.Panrxspzh.Controls.Add(Me.Label7)
        Me.Panrxspzh.Controls.Add(Me.Label3)
        Me.Panrxspzh.Controls.Add(Me.lbmzspsl)
        Me.Panrxspzh.Location = New System.Drawing.Point(509, 4)
        Me.Panrxspzh.Margin = New System.Windows.Forms.Padding(2)
        Me.Panrxspzh.Name = "Panrxspzh"
        Me.Panrxspzh.Size = New System.Drawing.Size(502, 188)
        Me.Panrxspzh.TabIndex = 6
        '
        'opthd_spzk
        '
        Me.opthd_spzk.AutoSize = True
        Me.opthd_spzk.Location = New System.Drawing.Point(16, 166)
        Me.opthd_spzk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthd_spzk.Name = "opthd_spzk"
        Me.opthd_spzk.Size = New System.Drawing.Size(377, 16)
        Me.opthd_spzk.TabIndex = 772
        Me.opthd_spzk.TabStop = True
        Me.opthd_spzk.Text = "按活动商品录入的折扣进行销售,既每个商品都可以不同的折扣优惠"
        Me.opthd_spzk.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(53, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(413, 12)
        Me.Label10.TabIndex = 771
        Me.Label10.Text = "当折扣设置为0.5，就是买3个商品，最低价的商品5折销售，其它2个商品原价"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(33, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(455, 12)
        Me.Label2.TabIndex = 770
        Me.Label2.Text = "如:任意组合商品数量=3，当折扣设置为0，就是买2赠1的活动了 , 购买的商品是原价"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'opthd_zslowdjsp
        '
        Me.opthd_zslowdjsp.AutoSize = True
        Me.opthd_zslowdjsp.Location = New System.Drawing.Point(16, 107)
        Me.opthd_zslowdjsp.Margin = New System.Windows.Forms.Padding(2)
        Me.opthd_zslowdjsp.Name = "opthd_zslowdjsp"
        Me.opthd_zslowdjsp.Size = New System.Drawing.Size(173, 16)
        Me.opthd_zslowdjsp.TabIndex = 769
        Me.opthd_zslowdjsp.TabStop = True
        Me.opthd_zslowdjsp.Text = "对最低单价的商品进行折扣:"
        Me.opthd_zslowdjsp.UseVisualStyleBackColor = True
        '
        'opthd_zk
        '
        Me.opthd_zk.AutoSize = True
        Me.opthd_zk.Location = New System.Drawing.Point(16, 83)
        Me.opthd_zk.Margin = New System.Windows.Forms.Padding(2)
        Me.opthd_zk.Name = "opthd_zk"
        Me.opthd_zk.Size = New System.Drawing.Size(221, 16)
        Me.opthd_zk.TabIndex = 767
        Me.opthd_zk.TabStop = True
        Me.opthd_zk.Text = "对参加活加的每个商品进行统一折扣:"
        Me.opthd_zk.UseVisualStyleBackColor = True
        '
        'txtrxspzh_hdsl
        '
        Me.txtrxspzh_hdsl.Location = New System.Drawing.Point(224, 26)
        Me.txtrxspzh_hdsl.Name = "txtrxspzh_hdsl"
        Me.txtrxspzh_hdsl.Size = New System.Drawing.Size(65, 21)
        Me.txtrxspzh_hdsl.TabIndex = 0
        '
        'txtrxspzh_zk
        '
        Me.txtrxspzh_zk.Location = New System.Drawing.Point(246, 78)
        Me.txtrxspzh_zk.Name = "txtrxspzh_zk"
        Me.txtrxspzh_zk.Size = New System.Drawing.Size(65, 21)
        Me.txtrxspzh_zk.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 12)
        Me.Label7.TabIndex = 763
        Me.Label7.Text = "活动优惠:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 12)
        Me.Label3.TabIndex = 762
        Me.Label3.Text = "满足活动的条件:"
        '
        'lbmzspsl
        '
        Me.lbmzspsl.AutoSize = True
        Me.lbmzspsl.Location = New System.Drawing.Point(12, 34)
        Me.lbmzspsl.Name = "lbmzspsl"
        Me.lbmzspsl.Size = New System.Drawing.Size(203, 12)
        Me.lbmzspsl.TabIndex = 757
        Me.lbmzspsl.Text = "同时购买表格中的任意组合商品数量:"
        Me.lbmzspsl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panhj
        '
        Me.Panhj.Controls.Add(Me.txthjje)
        Me.Panhj.Controls.Add(Me.txthjsl)
        Me.Panhj.Controls.Add(Me.lbhjje)
        Me.Panhj.Controls.Add(Me.lbhjsl)
        Me.Panhj.Location = New System.Drawing.Point(509, 195)
        Me.Panhj.Margin = New System.Windows.Forms.Padding(2)
        Me.Panhj.Name = "Panhj"
        Me.Panhj.Size = New System.Drawing.Size(502, 33)
        Me.Panhj.TabIndex = 753
        '
        'txthjje
        '
        Me.txthjje.Location = New System.Drawing.Point(210, 6)
        Me.txthjje.Name = "txthjje"
        Me.txthjje.ReadOnly = True
        Me.txthjje.Size = New System.Drawing.Size(73, 21)
        Me.txthjje.TabIndex = 697
        Me.txthjje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txthjsl
        '
        Me.txthjsl.Location = New System.Drawing.Point(75, 6)
        Me.txthjsl.Name = "txthjsl"
        Me.txthjsl.ReadOnly = True
        Me.txthjsl.Size = New System.Drawing.Size(58, 21)
        Me.txthjsl.TabIndex = 696
        Me.txthjsl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Uc_Select_StoreName1
        '
        Me.Uc_Select_StoreName1.Location = New System.Drawing.Point(293, 50)
        Me.Uc_Select_StoreName1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Select_StoreName1.Name = "Uc_Select_StoreName1"
        Me.Uc_Select_StoreName1.Size = New System.Drawing.Size(212, 178)
        Me.Uc_Select_StoreName1.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.opthdyq_NoAllHd)
        Me.Panel4.Controls.Add(Me.opthdyq_NoSampTypeHd)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.opthdyq_noyq)
        Me.Panel4.Location = New System.Drawing.Point(4, 140)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(274, 66)
        Me.Panel4.TabIndex = 4
        '
        'opthdyq_NoAllHd
        '
        Me.opthdyq_NoAllHd.AutoSize = True
        Me.opthdyq_NoAllHd.Location = New System.Drawing.Point(80, 46)
        Me.opthdyq_NoAllHd.Margin = New System.Windows.Forms.Padding(2)
        Me.opthdyq_NoAllHd.Name = "opthdyq_NoAllHd"
        Me.opthdyq_NoAllHd.Size = New System.Drawing.Size(155, 16)
        Me.opthdyq_NoAllHd.TabIndex = 2
        Me.opthdyq_NoAllHd.Text = "不能与任何活动同时参加"
        Me.opthdyq_NoAllHd.UseVisualStyleBackColor = True
        '
        'opthdyq_NoSampTypeHd
        '
        Me.opthdyq_NoSampTypeHd.AutoSize = True
        Me.opthdyq_NoSampTypeHd.Location = New System.Drawing.Point(80, 25)
        Me.opthdyq_NoSampTypeHd.Margin = New System.Windows.Forms.Padding(2)
        Me.opthdyq_NoSampTypeHd.Name = "opthdyq_NoSampTypeHd"
        Me.opthdyq_NoSampTypeHd.Size = New System.Drawing.Size(179, 16)
        Me.opthdyq_NoSampTypeHd.TabIndex = 1
        Me.opthdyq_NoSampTypeHd.Text = "不能与同类型的活动同时参加"
        Me.opthdyq_NoSampTypeHd.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 718
        Me.Label6.Text = "活动要求:"
        '
        'opthdyq_noyq
        '
        Me.opthdyq_noyq.AutoSize = True
        Me.opthdyq_noyq.Checked = True
        Me.opthdyq_noyq.Location = New System.Drawing.Point(80, 5)
        Me.opthdyq_noyq.Margin = New System.Windows.Forms.Padding(2)
        Me.opthdyq_noyq.Name = "opthdyq_noyq"
        Me.opthdyq_noyq.Size = New System.Drawing.Size(59, 16)
        Me.opthdyq_noyq.TabIndex = 0
        Me.opthdyq_noyq.TabStop = True
        Me.opthdyq_noyq.Text = "无限制"
        Me.opthdyq_noyq.UseVisualStyleBackColor = True
        '
        'txthdxq
        '
        Me.txthdxq.Location = New System.Drawing.Point(86, 37)
        Me.txthdxq.Name = "txthdxq"
        Me.txthdxq.Size = New System.Drawing.Size(192, 21)
        Me.txthdxq.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 751
        Me.Label1.Text = "活动详情:"
        '
        'txthdmc
        '
        Me.txthdmc.Location = New System.Drawing.Point(86, 10)
        Me.txthdmc.Name = "txthdmc"
        Me.txthdmc.Size = New System.Drawing.Size(193, 21)
        Me.txthdmc.TabIndex = 0
        '
        'lbhdmc
        '
        Me.lbhdmc.AutoSize = True
        Me.lbhdmc.Location = New System.Drawing.Point(14, 16)
        Me.lbhdmc.Name = "lbhdmc"
        Me.lbhdmc.Size = New System.Drawing.Size(59, 12)
        Me.lbhdmc.TabIndex = 745
        Me.lbhdmc.Text = "活动名称:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 746
        Me.Label16.Text = "活动时间:"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel1)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1058, 44)
        Me.Pan_btn.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.BtnDgvSet)
        Me.Panel1.Controls.Add(Me.btnprnbjq)
        Me.Panel1.Controls.Add(Me.BtnPrn)
        Me.Panel1.Controls.Add(Me.btnchg_zk)
        Me.Panel1.Controls.Add(Me.Btndelrow)
        Me.Panel1.Controls.Add(Me.Btncls)
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Size = New System.Drawing.Size(790, 40)
        Me.Panel1.TabIndex = 0
        '
        'btnprnbjq
        '
        Me.btnprnbjq.AutoSize = True
        Me.btnprnbjq.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprnbjq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprnbjq.Location = New System.Drawing.Point(403, 5)
        Me.btnprnbjq.Name = "btnprnbjq"
        Me.btnprnbjq.Size = New System.Drawing.Size(63, 30)
        Me.btnprnbjq.TabIndex = 5
        Me.btnprnbjq.Text = "&T 打标签"
        Me.btnprnbjq.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(316, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 4
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnchg_zk
        '
        Me.btnchg_zk.AutoSize = True
        Me.btnchg_zk.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchg_zk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchg_zk.Location = New System.Drawing.Point(229, 5)
        Me.btnchg_zk.Name = "btnchg_zk"
        Me.btnchg_zk.Size = New System.Drawing.Size(87, 30)
        Me.btnchg_zk.TabIndex = 3
        Me.btnchg_zk.Text = "批量调整折扣"
        Me.btnchg_zk.UseVisualStyleBackColor = True
        '
        'Btndelrow
        '
        Me.Btndelrow.AutoSize = True
        Me.Btndelrow.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btndelrow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btndelrow.Location = New System.Drawing.Point(154, 5)
        Me.Btndelrow.Name = "Btndelrow"
        Me.Btndelrow.Size = New System.Drawing.Size(75, 30)
        Me.Btndelrow.TabIndex = 2
        Me.Btndelrow.Text = "F7 删除行"
        Me.Btndelrow.UseVisualStyleBackColor = True
        '
        'Btncls
        '
        Me.Btncls.AutoSize = True
        Me.Btncls.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btncls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btncls.Location = New System.Drawing.Point(79, 5)
        Me.Btncls.Name = "Btncls"
        Me.Btncls.Size = New System.Drawing.Size(75, 30)
        Me.Btncls.TabIndex = 1
        Me.Btncls.Text = "F4 清空"
        Me.Btncls.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(4, 5)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.lbgdzhxs)
        Me.Panmain.Controls.Add(Me.lbrxspzh)
        Me.Panmain.Controls.Add(Me.lbdpzk)
        Me.Panmain.Controls.Add(Me.lbkbxs)
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1058, 46)
        Me.Panmain.TabIndex = 682
        '
        'lbgdzhxs
        '
        Me.lbgdzhxs.AutoSize = True
        Me.lbgdzhxs.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbgdzhxs.Location = New System.Drawing.Point(168, 22)
        Me.lbgdzhxs.Name = "lbgdzhxs"
        Me.lbgdzhxs.Size = New System.Drawing.Size(538, 12)
        Me.lbgdzhxs.TabIndex = 721
        Me.lbgdzhxs.Text = "当零售时录入活动的编号，软件会自动将对应活动的表格中的商品（折扣）导入到零售表格中"
        Me.lbgdzhxs.Visible = False
        '
        'lbrxspzh
        '
        Me.lbrxspzh.AutoSize = True
        Me.lbrxspzh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbrxspzh.Location = New System.Drawing.Point(168, 23)
        Me.lbrxspzh.Name = "lbrxspzh"
        Me.lbrxspzh.Size = New System.Drawing.Size(512, 12)
        Me.lbrxspzh.TabIndex = 720
        Me.lbrxspzh.Text = "当零售时录入表格中的任意组合的商品，达到活动要求的数量，则会按活动折扣进行优惠"
        '
        'lbdpzk
        '
        Me.lbdpzk.AutoSize = True
        Me.lbdpzk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdpzk.Location = New System.Drawing.Point(168, 23)
        Me.lbdpzk.Name = "lbdpzk"
        Me.lbdpzk.Size = New System.Drawing.Size(369, 12)
        Me.lbdpzk.TabIndex = 719
        Me.lbdpzk.Text = "当零售时录入这个活动中的任意一个商品，都会按活动进行优惠"
        '
        'lbkbxs
        '
        Me.lbkbxs.AutoSize = True
        Me.lbkbxs.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbkbxs.Location = New System.Drawing.Point(168, 23)
        Me.lbkbxs.Name = "lbkbxs"
        Me.lbkbxs.Size = New System.Drawing.Size(395, 12)
        Me.lbkbxs.TabIndex = 718
        Me.lbkbxs.Text = "当零售时录入这个活动中的所有商品，则这些商品的折扣按活动优惠"
        '
        'UC_input_key1
        '
        Me.UC_input_key1.BackColor = System.Drawing.Color.Silver
        Me.UC_input_key1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UC_input_key1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_input_key1.Location = New System.Drawing.Point(0, 393)
        Me.UC_input_key1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_input_key1.Name = "UC_input_key1"
        Me.UC_input_key1.Set_Dwbh = Nothing
        Me.UC_input_key1.Set_Th_Flag = False
        Me.UC_input_key1.Size = New System.Drawing.Size(1058, 83)
        Me.UC_input_key1.TabIndex = 1
        '
        'Pandpzk_select
        '
        Me.Pandpzk_select.Controls.Add(Me.Pandpzk_splb)
        Me.Pandpzk_select.Controls.Add(Me.Pandpzk_select_sp_lb)
        Me.Pandpzk_select.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pandpzk_select.Location = New System.Drawing.Point(0, 330)
        Me.Pandpzk_select.Name = "Pandpzk_select"
        Me.Pandpzk_select.Size = New System.Drawing.Size(1058, 63)
        Me.Pandpzk_select.TabIndex = 684
        '
        'Pandpzk_splb
        '
        Me.Pandpzk_splb.Controls.Add(Me.dgvsplb)
        Me.Pandpzk_splb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pandpzk_splb.Location = New System.Drawing.Point(0, 40)
        Me.Pandpzk_splb.Name = "Pandpzk_splb"
        Me.Pandpzk_splb.Padding = New System.Windows.Forms.Padding(265, 0, 0, 0)
        Me.Pandpzk_splb.Size = New System.Drawing.Size(1058, 23)
        Me.Pandpzk_splb.TabIndex = 783
        '
        'dgvsplb
        '
        Me.dgvsplb.AllowUserToAddRows = False
        Me.dgvsplb.AllowUserToDeleteRows = False
        Me.dgvsplb.AllowUserToResizeRows = False
        Me.dgvsplb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvsplb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvsplb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvsplb.Location = New System.Drawing.Point(265, 0)
        Me.dgvsplb.Name = "dgvsplb"
        Me.dgvsplb.ReadOnly = True
        Me.dgvsplb.RowHeadersVisible = False
        Me.dgvsplb.RowTemplate.Height = 23
        Me.dgvsplb.Size = New System.Drawing.Size(793, 23)
        Me.dgvsplb.TabIndex = 781
        '
        'Pandpzk_select_sp_lb
        '
        Me.Pandpzk_select_sp_lb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pandpzk_select_sp_lb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pandpzk_select_sp_lb.Controls.Add(Me.pandpzk_lb)
        Me.Pandpzk_select_sp_lb.Controls.Add(Me.Panel2)
        Me.Pandpzk_select_sp_lb.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pandpzk_select_sp_lb.Location = New System.Drawing.Point(0, 0)
        Me.Pandpzk_select_sp_lb.Name = "Pandpzk_select_sp_lb"
        Me.Pandpzk_select_sp_lb.Size = New System.Drawing.Size(1058, 40)
        Me.Pandpzk_select_sp_lb.TabIndex = 784
        '
        'pandpzk_lb
        '
        Me.pandpzk_lb.Controls.Add(Me.Label9)
        Me.pandpzk_lb.Controls.Add(Me.txtdpzk_lbzk)
        Me.pandpzk_lb.Controls.Add(Me.btnsale_selectsplb)
        Me.pandpzk_lb.Dock = System.Windows.Forms.DockStyle.Left
        Me.pandpzk_lb.Location = New System.Drawing.Point(369, 0)
        Me.pandpzk_lb.Name = "pandpzk_lb"
        Me.pandpzk_lb.Size = New System.Drawing.Size(380, 38)
        Me.pandpzk_lb.TabIndex = 787
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 785
        Me.Label9.Text = "统一折扣："
        '
        'txtdpzk_lbzk
        '
        Me.txtdpzk_lbzk.Location = New System.Drawing.Point(86, 10)
        Me.txtdpzk_lbzk.Name = "txtdpzk_lbzk"
        Me.txtdpzk_lbzk.Size = New System.Drawing.Size(73, 21)
        Me.txtdpzk_lbzk.TabIndex = 783
        '
        'btnsale_selectsplb
        '
        Me.btnsale_selectsplb.AutoSize = True
        Me.btnsale_selectsplb.Location = New System.Drawing.Point(173, 6)
        Me.btnsale_selectsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectsplb.Name = "btnsale_selectsplb"
        Me.btnsale_selectsplb.Size = New System.Drawing.Size(121, 27)
        Me.btnsale_selectsplb.TabIndex = 782
        Me.btnsale_selectsplb.Text = "添加活动商品类别"
        Me.btnsale_selectsplb.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optdpzk_lb)
        Me.Panel2.Controls.Add(Me.optdpzk_sp)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(369, 38)
        Me.Panel2.TabIndex = 786
        '
        'optdpzk_lb
        '
        Me.optdpzk_lb.AutoSize = True
        Me.optdpzk_lb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optdpzk_lb.Location = New System.Drawing.Point(245, 13)
        Me.optdpzk_lb.Margin = New System.Windows.Forms.Padding(2)
        Me.optdpzk_lb.Name = "optdpzk_lb"
        Me.optdpzk_lb.Size = New System.Drawing.Size(108, 16)
        Me.optdpzk_lb.TabIndex = 768
        Me.optdpzk_lb.Text = "选择商品分类 "
        Me.optdpzk_lb.UseVisualStyleBackColor = True
        '
        'optdpzk_sp
        '
        Me.optdpzk_sp.AutoSize = True
        Me.optdpzk_sp.Checked = True
        Me.optdpzk_sp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optdpzk_sp.Location = New System.Drawing.Point(124, 13)
        Me.optdpzk_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.optdpzk_sp.Name = "optdpzk_sp"
        Me.optdpzk_sp.Size = New System.Drawing.Size(101, 16)
        Me.optdpzk_sp.TabIndex = 767
        Me.optdpzk_sp.TabStop = True
        Me.optdpzk_sp.Text = "选择商品明细"
        Me.optdpzk_sp.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 12)
        Me.Label8.TabIndex = 766
        Me.Label8.Text = "选择参数活动商品:"
        '
        'frmqt_hd_input_kbxs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1058, 633)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.UC_input_key1)
        Me.Controls.Add(Me.Pandpzk_select)
        Me.Controls.Add(Me.pan_maininfo)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt_hd_input_kbxs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "捆绑销售"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_maininfo.ResumeLayout(False)
        Me.pan_maininfo.PerformLayout()
        Me.Panrxspzh.ResumeLayout(False)
        Me.Panrxspzh.PerformLayout()
        Me.Panhj.ResumeLayout(False)
        Me.Panhj.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Pandpzk_select.ResumeLayout(False)
        Me.Pandpzk_splb.ResumeLayout(False)
        CType(Me.dgvsplb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pandpzk_select_sp_lb.ResumeLayout(False)
        Me.pandpzk_lb.ResumeLayout(False)
        Me.pandpzk_lb.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
