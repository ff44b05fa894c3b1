Partial Class frmpf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmpf))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtpskqx = New System.Windows.Forms.DateTimePicker()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.lblock_readme = New System.Windows.Forms.Label()
        Me.lbcjtzd = New System.Windows.Forms.Label()
        Me.txthjtcje = New System.Windows.Forms.TextBox()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.btndj_hd = New System.Windows.Forms.Button()
        Me.lbfkrq = New System.Windows.Forms.Label()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.BtnLook = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.pan_maininfo = New System.Windows.Forms.Panel()
        Me.dgvxsjr = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btndisp_xsjr = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmbthjd = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbjsr = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbdispwlxx = New System.Windows.Forms.LinkLabel()
        Me.lbkh_qkxx2 = New System.Windows.Forms.Label()
        Me.lbdispshxx = New System.Windows.Forms.LinkLabel()
        Me.lbdispic = New System.Windows.Forms.LinkLabel()
        Me.cmbchfs = New System.Windows.Forms.ComboBox()
        Me.cmbJgType = New System.Windows.Forms.ComboBox()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.txtpc = New System.Windows.Forms.TextBox()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.cmbywy = New System.Windows.Forms.ComboBox()
        Me.DTPrq = New System.Windows.Forms.DateTimePicker()
        Me.Uc_kh1 = New WindowsApplication1.Uc_kh()
        Me.lbkh_qkxx = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txthjmy = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtjqbh = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txthjsy = New System.Windows.Forms.TextBox()
        Me.txthjsl = New System.Windows.Forms.TextBox()
        Me.txtdrlsh = New System.Windows.Forms.TextBox()
        Me.Txtkhlsh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtyszk = New System.Windows.Forms.TextBox()
        Me.txtqlje = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtysje = New System.Windows.Forms.TextBox()
        Me.lbysje = New System.Windows.Forms.Label()
        Me.txtgh = New System.Windows.Forms.TextBox()
        Me.txtStoreName = New System.Windows.Forms.TextBox()
        Me.Txtdjbh = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbyszk = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Lbck = New System.Windows.Forms.Label()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnTool = New System.Windows.Forms.Button()
        Me.Btndelrow = New System.Windows.Forms.Button()
        Me.Btncls = New System.Windows.Forms.Button()
        Me.btnnextdj = New System.Windows.Forms.Button()
        Me.btnupdj = New System.Windows.Forms.Button()
        Me.btnFind_dj = New System.Windows.Forms.Button()
        Me.btnth = New System.Windows.Forms.Button()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip_tool = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.调整折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调整数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.相同商品进行合并ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.将当前记录保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.读回保存的记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.复制商品与单据到mdb文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从mdb文件导入商品与单据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从Excel文件导入商品与单据 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.批量更改商品档案ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_Look = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看单据利润ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.查看本单的操作记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.查看本单的结算记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip_xsjr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_disp_history = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.显示销售历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.显示对象ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.销售历史_所有客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.销售历史_只显示当前客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.显示方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.销售历史_汇总ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.销售历史_明细ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panshxx = New System.Windows.Forms.Panel()
        Me.btnselect_shxx = New System.Windows.Forms.Button()
        Me.txtshxx_dz = New System.Windows.Forms.TextBox()
        Me.txtshxx_sj = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtshxx_dh = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtshxx_lxr = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panwlxx = New System.Windows.Forms.Panel()
        Me.txtwl_qssj = New System.Windows.Forms.TextBox()
        Me.txtwl_qsr = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dtpqssj = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtwl_fhsj = New System.Windows.Forms.TextBox()
        Me.txtwl_dh = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbwl_gs = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dtpfhsj = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtwl_bz = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_th = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.进行提货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.查看商品的提货操作记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UC_input_key1 = New WindowsApplication1.UC_input_key()
        Me.UC_ywdj_pic_list1 = New WindowsApplication1.UC_ywdj_pic_list()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.显示商品的存放库位信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panmain.SuspendLayout()
        Me.pan_maininfo.SuspendLayout()
        CType(Me.dgvxsjr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.ContextMenuStrip_tool.SuspendLayout()
        Me.ContextMenuStrip_Look.SuspendLayout()
        Me.ContextMenuStrip_xsjr.SuspendLayout()
        Me.ContextMenuStrip_disp_history.SuspendLayout()
        Me.panshxx.SuspendLayout()
        Me.panwlxx.SuspendLayout()
        Me.ContextMenuStrip_th.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(590, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(2, 223)
        Me.Panel2.TabIndex = 707
        '
        'dtpskqx
        '
        Me.dtpskqx.CustomFormat = ""
        Me.dtpskqx.Location = New System.Drawing.Point(86, 92)
        Me.dtpskqx.Name = "dtpskqx"
        Me.dtpskqx.Size = New System.Drawing.Size(146, 21)
        Me.dtpskqx.TabIndex = 2
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.lblock_readme)
        Me.Panmain.Controls.Add(Me.lbcjtzd)
        Me.Panmain.Controls.Add(Me.txthjtcje)
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1051, 46)
        Me.Panmain.TabIndex = 672
        '
        'lblock_readme
        '
        Me.lblock_readme.AutoSize = True
        Me.lblock_readme.BackColor = System.Drawing.Color.Red
        Me.lblock_readme.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblock_readme.ForeColor = System.Drawing.Color.White
        Me.lblock_readme.Location = New System.Drawing.Point(136, 6)
        Me.lblock_readme.Name = "lblock_readme"
        Me.lblock_readme.Size = New System.Drawing.Size(412, 14)
        Me.lblock_readme.TabIndex = 733
        Me.lblock_readme.Text = "当前工号的权限不允许修改删除不是自已门店录入的业务单据"
        Me.lblock_readme.Visible = False
        '
        'lbcjtzd
        '
        Me.lbcjtzd.AutoSize = True
        Me.lbcjtzd.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcjtzd.ForeColor = System.Drawing.Color.Black
        Me.lbcjtzd.Location = New System.Drawing.Point(136, 26)
        Me.lbcjtzd.Name = "lbcjtzd"
        Me.lbcjtzd.Size = New System.Drawing.Size(316, 14)
        Me.lbcjtzd.TabIndex = 732
        Me.lbcjtzd.Text = "只影响客户的应收款(减少),不影响商品库存数"
        Me.lbcjtzd.Visible = False
        '
        'txthjtcje
        '
        Me.txthjtcje.Location = New System.Drawing.Point(564, 15)
        Me.txthjtcje.Name = "txthjtcje"
        Me.txthjtcje.ReadOnly = True
        Me.txthjtcje.Size = New System.Drawing.Size(73, 21)
        Me.txthjtcje.TabIndex = 731
        Me.txthjtcje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txthjtcje.Visible = False
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(72, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "批发单"
        '
        'btndj_hd
        '
        Me.btndj_hd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndj_hd.Location = New System.Drawing.Point(602, 0)
        Me.btndj_hd.Name = "btndj_hd"
        Me.btndj_hd.Size = New System.Drawing.Size(79, 30)
        Me.btndj_hd.TabIndex = 9
        Me.btndj_hd.Text = "商品核对"
        Me.btndj_hd.UseVisualStyleBackColor = True
        '
        'lbfkrq
        '
        Me.lbfkrq.AutoSize = True
        Me.lbfkrq.Location = New System.Drawing.Point(20, 99)
        Me.lbfkrq.Name = "lbfkrq"
        Me.lbfkrq.Size = New System.Drawing.Size(59, 12)
        Me.lbfkrq.TabIndex = 706
        Me.lbfkrq.Text = "收款期限:"
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(318, 116)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(102, 20)
        Me.cmbjsfs.TabIndex = 8
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(831, 0)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(60, 30)
        Me.BtnHelp.TabIndex = 12
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(768, 0)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(63, 30)
        Me.BtnDgvSet.TabIndex = 11
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(681, 0)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 10
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'BtnLook
        '
        Me.BtnLook.AutoSize = True
        Me.BtnLook.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnLook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLook.Location = New System.Drawing.Point(140, 0)
        Me.BtnLook.Name = "BtnLook"
        Me.BtnLook.Size = New System.Drawing.Size(63, 30)
        Me.BtnLook.TabIndex = 2
        Me.BtnLook.Text = "&L 查看▼"
        Me.BtnLook.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(0, 0)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(60, 30)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'pan_maininfo
        '
        Me.pan_maininfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pan_maininfo.Controls.Add(Me.dgvxsjr)
        Me.pan_maininfo.Controls.Add(Me.Panel4)
        Me.pan_maininfo.Controls.Add(Me.Panel3)
        Me.pan_maininfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan_maininfo.Location = New System.Drawing.Point(0, 90)
        Me.pan_maininfo.Name = "pan_maininfo"
        Me.pan_maininfo.Size = New System.Drawing.Size(1051, 225)
        Me.pan_maininfo.TabIndex = 0
        '
        'dgvxsjr
        '
        Me.dgvxsjr.AllowUserToAddRows = False
        Me.dgvxsjr.AllowUserToDeleteRows = False
        Me.dgvxsjr.AllowUserToOrderColumns = True
        Me.dgvxsjr.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvxsjr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvxsjr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvxsjr.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvxsjr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvxsjr.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvxsjr.Location = New System.Drawing.Point(782, 22)
        Me.dgvxsjr.Name = "dgvxsjr"
        Me.dgvxsjr.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvxsjr.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvxsjr.RowHeadersVisible = False
        Me.dgvxsjr.RowTemplate.Height = 23
        Me.dgvxsjr.Size = New System.Drawing.Size(269, 203)
        Me.dgvxsjr.StandardTab = True
        Me.dgvxsjr.TabIndex = 731
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btndisp_xsjr)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(782, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(269, 22)
        Me.Panel4.TabIndex = 732
        '
        'btndisp_xsjr
        '
        Me.btndisp_xsjr.AutoSize = True
        Me.btndisp_xsjr.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndisp_xsjr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndisp_xsjr.Location = New System.Drawing.Point(0, 0)
        Me.btndisp_xsjr.Margin = New System.Windows.Forms.Padding(0)
        Me.btndisp_xsjr.Name = "btndisp_xsjr"
        Me.btndisp_xsjr.Size = New System.Drawing.Size(99, 22)
        Me.btndisp_xsjr.TabIndex = 14
        Me.btndisp_xsjr.Text = "显示销售历史▼"
        Me.btndisp_xsjr.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmbthjd)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.cmbjsr)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.lbdispwlxx)
        Me.Panel3.Controls.Add(Me.lbkh_qkxx2)
        Me.Panel3.Controls.Add(Me.lbdispshxx)
        Me.Panel3.Controls.Add(Me.lbdispic)
        Me.Panel3.Controls.Add(Me.cmbchfs)
        Me.Panel3.Controls.Add(Me.cmbJgType)
        Me.Panel3.Controls.Add(Me.cmbjsfs)
        Me.Panel3.Controls.Add(Me.cmbck)
        Me.Panel3.Controls.Add(Me.txtpc)
        Me.Panel3.Controls.Add(Me.cmbdjbz)
        Me.Panel3.Controls.Add(Me.cmbywy)
        Me.Panel3.Controls.Add(Me.dtpskqx)
        Me.Panel3.Controls.Add(Me.DTPrq)
        Me.Panel3.Controls.Add(Me.Uc_kh1)
        Me.Panel3.Controls.Add(Me.lbkh_qkxx)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.txthjmy)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.txtjqbh)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lbfkrq)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.txthjsy)
        Me.Panel3.Controls.Add(Me.txthjsl)
        Me.Panel3.Controls.Add(Me.txtdrlsh)
        Me.Panel3.Controls.Add(Me.Txtkhlsh)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txtyszk)
        Me.Panel3.Controls.Add(Me.txtqlje)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.txtysje)
        Me.Panel3.Controls.Add(Me.lbysje)
        Me.Panel3.Controls.Add(Me.txtgh)
        Me.Panel3.Controls.Add(Me.txtStoreName)
        Me.Panel3.Controls.Add(Me.Txtdjbh)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lbyszk)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Lbck)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(782, 225)
        Me.Panel3.TabIndex = 729
        '
        'cmbthjd
        '
        Me.cmbthjd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbthjd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbthjd.FormattingEnabled = True
        Me.cmbthjd.Location = New System.Drawing.Point(318, 199)
        Me.cmbthjd.Name = "cmbthjd"
        Me.cmbthjd.Size = New System.Drawing.Size(102, 20)
        Me.cmbthjd.TabIndex = 897
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(254, 206)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 12)
        Me.Label28.TabIndex = 898
        Me.Label28.Text = "提货进度:"
        '
        'cmbjsr
        '
        Me.cmbjsr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(86, 199)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(146, 20)
        Me.cmbjsr.TabIndex = 742
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(31, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(47, 12)
        Me.Label23.TabIndex = 743
        Me.Label23.Text = "经手人:"
        '
        'lbdispwlxx
        '
        Me.lbdispwlxx.AutoSize = True
        Me.lbdispwlxx.Location = New System.Drawing.Point(452, 194)
        Me.lbdispwlxx.Name = "lbdispwlxx"
        Me.lbdispwlxx.Size = New System.Drawing.Size(119, 12)
        Me.lbdispwlxx.TabIndex = 741
        Me.lbdispwlxx.TabStop = True
        Me.lbdispwlxx.Text = "点击添加物流信息 ▼"
        '
        'lbkh_qkxx2
        '
        Me.lbkh_qkxx2.AutoSize = True
        Me.lbkh_qkxx2.Location = New System.Drawing.Point(84, 47)
        Me.lbkh_qkxx2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbkh_qkxx2.Name = "lbkh_qkxx2"
        Me.lbkh_qkxx2.Size = New System.Drawing.Size(83, 12)
        Me.lbkh_qkxx2.TabIndex = 740
        Me.lbkh_qkxx2.Text = "欠款:100.00元"
        '
        'lbdispshxx
        '
        Me.lbdispshxx.AutoSize = True
        Me.lbdispshxx.Location = New System.Drawing.Point(452, 173)
        Me.lbdispshxx.Name = "lbdispshxx"
        Me.lbdispshxx.Size = New System.Drawing.Size(119, 12)
        Me.lbdispshxx.TabIndex = 739
        Me.lbdispshxx.TabStop = True
        Me.lbdispshxx.Text = "点击添加收货信息 ▼"
        '
        'lbdispic
        '
        Me.lbdispic.AutoSize = True
        Me.lbdispic.Location = New System.Drawing.Point(622, 174)
        Me.lbdispic.Name = "lbdispic"
        Me.lbdispic.Size = New System.Drawing.Size(119, 12)
        Me.lbdispic.TabIndex = 738
        Me.lbdispic.TabStop = True
        Me.lbdispic.Text = "点击添加单据图片 ▼"
        '
        'cmbchfs
        '
        Me.cmbchfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbchfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbchfs.FormattingEnabled = True
        Me.cmbchfs.Location = New System.Drawing.Point(318, 144)
        Me.cmbchfs.Name = "cmbchfs"
        Me.cmbchfs.Size = New System.Drawing.Size(102, 20)
        Me.cmbchfs.TabIndex = 9
        '
        'cmbJgType
        '
        Me.cmbJgType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbJgType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbJgType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJgType.FormattingEnabled = True
        Me.cmbJgType.Location = New System.Drawing.Point(318, 64)
        Me.cmbJgType.Name = "cmbJgType"
        Me.cmbJgType.Size = New System.Drawing.Size(102, 20)
        Me.cmbJgType.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbJgType, "记忆价格:保存为正式单据（或是审核过帐）后，商品对应此客户的单价会记忆下来，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             " & _
        "      在下次对此客户销售时会优先使用这个记忆单价" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "注:0单价不会被记忆")
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(318, 90)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(102, 20)
        Me.cmbck.TabIndex = 7
        '
        'txtpc
        '
        Me.txtpc.Location = New System.Drawing.Point(86, 119)
        Me.txtpc.Name = "txtpc"
        Me.txtpc.Size = New System.Drawing.Size(146, 21)
        Me.txtpc.TabIndex = 3
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(86, 174)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(334, 20)
        Me.cmbdjbz.TabIndex = 5
        '
        'cmbywy
        '
        Me.cmbywy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbywy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbywy.FormattingEnabled = True
        Me.cmbywy.Location = New System.Drawing.Point(86, 147)
        Me.cmbywy.Name = "cmbywy"
        Me.cmbywy.Size = New System.Drawing.Size(146, 20)
        Me.cmbywy.TabIndex = 4
        '
        'DTPrq
        '
        Me.DTPrq.CustomFormat = ""
        Me.DTPrq.Location = New System.Drawing.Point(86, 64)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(146, 21)
        Me.DTPrq.TabIndex = 1
        '
        'Uc_kh1
        '
        Me.Uc_kh1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_kh1.Location = New System.Drawing.Point(39, 6)
        Me.Uc_kh1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_kh1.Name = "Uc_kh1"
        Me.Uc_kh1.Size = New System.Drawing.Size(382, 23)
        Me.Uc_kh1.TabIndex = 0
        '
        'lbkh_qkxx
        '
        Me.lbkh_qkxx.AutoSize = True
        Me.lbkh_qkxx.Location = New System.Drawing.Point(84, 33)
        Me.lbkh_qkxx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbkh_qkxx.Name = "lbkh_qkxx"
        Me.lbkh_qkxx.Size = New System.Drawing.Size(83, 12)
        Me.lbkh_qkxx.TabIndex = 2
        Me.lbkh_qkxx.Text = "欠款:100.00元"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(254, 151)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 734
        Me.Label18.Text = "出货方式:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(42, 127)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 12)
        Me.Label15.TabIndex = 732
        Me.Label15.Text = "批次:"
        '
        'txthjmy
        '
        Me.txthjmy.Location = New System.Drawing.Point(507, 35)
        Me.txthjmy.Name = "txthjmy"
        Me.txthjmy.ReadOnly = True
        Me.txthjmy.Size = New System.Drawing.Size(73, 21)
        Me.txthjmy.TabIndex = 730
        Me.txthjmy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(442, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 729
        Me.Label14.Text = "合计码洋:"
        '
        'txtjqbh
        '
        Me.txtjqbh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtjqbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjqbh.Location = New System.Drawing.Point(680, 116)
        Me.txtjqbh.Name = "txtjqbh"
        Me.txtjqbh.ReadOnly = True
        Me.txtjqbh.Size = New System.Drawing.Size(88, 14)
        Me.txtjqbh.TabIndex = 728
        Me.txtjqbh.Text = "344"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(613, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 727
        Me.Label7.Text = "机器编号:"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Silver
        Me.Panel9.Location = New System.Drawing.Point(430, 1)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(2, 222)
        Me.Panel9.TabIndex = 685
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(254, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 712
        Me.Label4.Text = "单价记忆:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(31, 153)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 12)
        Me.Label13.TabIndex = 709
        Me.Label13.Text = "业务员:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(254, 123)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 705
        Me.Label17.Text = "结算方式:"
        '
        'txthjsy
        '
        Me.txthjsy.Location = New System.Drawing.Point(507, 61)
        Me.txthjsy.Name = "txthjsy"
        Me.txthjsy.ReadOnly = True
        Me.txthjsy.Size = New System.Drawing.Size(73, 21)
        Me.txthjsy.TabIndex = 697
        Me.txthjsy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txthjsl
        '
        Me.txthjsl.Location = New System.Drawing.Point(507, 9)
        Me.txthjsl.Name = "txthjsl"
        Me.txthjsl.ReadOnly = True
        Me.txthjsl.Size = New System.Drawing.Size(73, 21)
        Me.txthjsl.TabIndex = 696
        Me.txthjsl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtdrlsh
        '
        Me.txtdrlsh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtdrlsh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtdrlsh.Location = New System.Drawing.Point(680, 64)
        Me.txtdrlsh.Name = "txtdrlsh"
        Me.txtdrlsh.ReadOnly = True
        Me.txtdrlsh.Size = New System.Drawing.Size(88, 14)
        Me.txtdrlsh.TabIndex = 695
        Me.txtdrlsh.TabStop = False
        Me.txtdrlsh.Text = "344"
        '
        'Txtkhlsh
        '
        Me.Txtkhlsh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Txtkhlsh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtkhlsh.Location = New System.Drawing.Point(680, 38)
        Me.Txtkhlsh.Name = "Txtkhlsh"
        Me.Txtkhlsh.ReadOnly = True
        Me.Txtkhlsh.Size = New System.Drawing.Size(88, 14)
        Me.Txtkhlsh.TabIndex = 693
        Me.Txtkhlsh.TabStop = False
        Me.Txtkhlsh.Text = "344"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(601, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 694
        Me.Label1.Text = "当日流水号:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(601, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 692
        Me.Label9.Text = "客户流水号:"
        '
        'txtyszk
        '
        Me.txtyszk.Location = New System.Drawing.Point(507, 139)
        Me.txtyszk.Name = "txtyszk"
        Me.txtyszk.ReadOnly = True
        Me.txtyszk.Size = New System.Drawing.Size(73, 21)
        Me.txtyszk.TabIndex = 690
        Me.txtyszk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtqlje
        '
        Me.txtqlje.Location = New System.Drawing.Point(507, 113)
        Me.txtqlje.Name = "txtqlje"
        Me.txtqlje.Size = New System.Drawing.Size(73, 21)
        Me.txtqlje.TabIndex = 14
        Me.txtqlje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(442, 120)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 689
        Me.Label16.Text = "去零金额:"
        '
        'txtysje
        '
        Me.txtysje.Location = New System.Drawing.Point(507, 87)
        Me.txtysje.Name = "txtysje"
        Me.txtysje.Size = New System.Drawing.Size(73, 21)
        Me.txtysje.TabIndex = 13
        Me.txtysje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbysje
        '
        Me.lbysje.AutoSize = True
        Me.lbysje.Location = New System.Drawing.Point(442, 94)
        Me.lbysje.Name = "lbysje"
        Me.lbysje.Size = New System.Drawing.Size(59, 12)
        Me.lbysje.TabIndex = 687
        Me.lbysje.Text = "已收金额:"
        '
        'txtgh
        '
        Me.txtgh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtgh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtgh.Location = New System.Drawing.Point(680, 142)
        Me.txtgh.Name = "txtgh"
        Me.txtgh.ReadOnly = True
        Me.txtgh.Size = New System.Drawing.Size(88, 14)
        Me.txtgh.TabIndex = 681
        Me.txtgh.TabStop = False
        Me.txtgh.Text = "344"
        '
        'txtStoreName
        '
        Me.txtStoreName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtStoreName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStoreName.Location = New System.Drawing.Point(680, 90)
        Me.txtStoreName.Name = "txtStoreName"
        Me.txtStoreName.ReadOnly = True
        Me.txtStoreName.Size = New System.Drawing.Size(88, 14)
        Me.txtStoreName.TabIndex = 679
        Me.txtStoreName.TabStop = False
        Me.txtStoreName.Text = "344"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtdjbh.Location = New System.Drawing.Point(680, 12)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.ReadOnly = True
        Me.Txtdjbh.Size = New System.Drawing.Size(88, 14)
        Me.Txtdjbh.TabIndex = 623
        Me.Txtdjbh.TabStop = False
        Me.Txtdjbh.Text = "344"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(613, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 680
        Me.Label12.Text = "制单工号:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(613, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 678
        Me.Label6.Text = "门店名称:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(613, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 625
        Me.Label10.Text = "单据编号:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(442, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 658
        Me.Label3.Text = "合计金额:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(442, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 655
        Me.Label2.Text = "合计数量:"
        '
        'lbyszk
        '
        Me.lbyszk.AutoSize = True
        Me.lbyszk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbyszk.Location = New System.Drawing.Point(442, 146)
        Me.lbyszk.Name = "lbyszk"
        Me.lbyszk.Size = New System.Drawing.Size(59, 12)
        Me.lbyszk.TabIndex = 660
        Me.lbyszk.Text = "应收金额:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 666
        Me.Label11.Text = "单据备注:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(20, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 652
        Me.Label29.Text = "制单日期:"
        '
        'Lbck
        '
        Me.Lbck.AutoSize = True
        Me.Lbck.Location = New System.Drawing.Point(254, 98)
        Me.Lbck.Name = "Lbck"
        Me.Lbck.Size = New System.Drawing.Size(59, 12)
        Me.Lbck.TabIndex = 649
        Me.Lbck.Text = "出货仓库:"
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(891, 0)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(60, 30)
        Me.Btnclose.TabIndex = 13
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 573)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(1051, 92)
        Me.DGV.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.BtnHelp)
        Me.Panel1.Controls.Add(Me.BtnDgvSet)
        Me.Panel1.Controls.Add(Me.BtnPrn)
        Me.Panel1.Controls.Add(Me.btndj_hd)
        Me.Panel1.Controls.Add(Me.btnTool)
        Me.Panel1.Controls.Add(Me.Btndelrow)
        Me.Panel1.Controls.Add(Me.Btncls)
        Me.Panel1.Controls.Add(Me.btnnextdj)
        Me.Panel1.Controls.Add(Me.btnupdj)
        Me.Panel1.Controls.Add(Me.btnFind_dj)
        Me.Panel1.Controls.Add(Me.BtnLook)
        Me.Panel1.Controls.Add(Me.btnth)
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1039, 30)
        Me.Panel1.TabIndex = 0
        '
        'btnTool
        '
        Me.btnTool.AutoSize = True
        Me.btnTool.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTool.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTool.Location = New System.Drawing.Point(539, 0)
        Me.btnTool.Name = "btnTool"
        Me.btnTool.Size = New System.Drawing.Size(63, 30)
        Me.btnTool.TabIndex = 8
        Me.btnTool.Text = "&T 工具▼"
        Me.btnTool.UseVisualStyleBackColor = True
        '
        'Btndelrow
        '
        Me.Btndelrow.AutoSize = True
        Me.Btndelrow.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btndelrow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btndelrow.Location = New System.Drawing.Point(470, 0)
        Me.Btndelrow.Name = "Btndelrow"
        Me.Btndelrow.Size = New System.Drawing.Size(69, 30)
        Me.Btndelrow.TabIndex = 7
        Me.Btndelrow.Text = "F7 删除行"
        Me.Btndelrow.UseVisualStyleBackColor = True
        '
        'Btncls
        '
        Me.Btncls.AutoSize = True
        Me.Btncls.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btncls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btncls.Location = New System.Drawing.Point(410, 0)
        Me.Btncls.Name = "Btncls"
        Me.Btncls.Size = New System.Drawing.Size(60, 30)
        Me.Btncls.TabIndex = 6
        Me.Btncls.Text = "F4 清空"
        Me.Btncls.UseVisualStyleBackColor = True
        '
        'btnnextdj
        '
        Me.btnnextdj.AutoSize = True
        Me.btnnextdj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnnextdj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnnextdj.Location = New System.Drawing.Point(347, 0)
        Me.btnnextdj.Name = "btnnextdj"
        Me.btnnextdj.Size = New System.Drawing.Size(63, 30)
        Me.btnnextdj.TabIndex = 5
        Me.btnnextdj.Text = "F11 下单"
        Me.btnnextdj.UseVisualStyleBackColor = True
        '
        'btnupdj
        '
        Me.btnupdj.AutoSize = True
        Me.btnupdj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnupdj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnupdj.Location = New System.Drawing.Point(284, 0)
        Me.btnupdj.Name = "btnupdj"
        Me.btnupdj.Size = New System.Drawing.Size(63, 30)
        Me.btnupdj.TabIndex = 4
        Me.btnupdj.Text = "F10 上单"
        Me.btnupdj.UseVisualStyleBackColor = True
        '
        'btnFind_dj
        '
        Me.btnFind_dj.AutoSize = True
        Me.btnFind_dj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnFind_dj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind_dj.Location = New System.Drawing.Point(203, 0)
        Me.btnFind_dj.Name = "btnFind_dj"
        Me.btnFind_dj.Size = New System.Drawing.Size(81, 30)
        Me.btnFind_dj.TabIndex = 3
        Me.btnFind_dj.Text = "F5 查找单据"
        Me.btnFind_dj.UseVisualStyleBackColor = True
        '
        'btnth
        '
        Me.btnth.AutoSize = True
        Me.btnth.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnth.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnth.Location = New System.Drawing.Point(60, 0)
        Me.btnth.Name = "btnth"
        Me.btnth.Size = New System.Drawing.Size(80, 30)
        Me.btnth.TabIndex = 1
        Me.btnth.Text = "商品提货▼"
        Me.btnth.UseVisualStyleBackColor = True
        Me.btnth.Visible = False
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel1)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(1051, 44)
        Me.Pan_btn.TabIndex = 3
        '
        'ContextMenuStrip_tool
        '
        Me.ContextMenuStrip_tool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调整折扣ToolStripMenuItem, Me.调整数量ToolStripMenuItem, Me.相同商品进行合并ToolStripMenuItem, Me.ToolStripSeparator2, Me.将当前记录保存ToolStripMenuItem, Me.读回保存的记录ToolStripMenuItem, Me.ToolStripMenuItem1, Me.复制商品与单据到mdb文件ToolStripMenuItem, Me.从mdb文件导入商品与单据ToolStripMenuItem, Me.从Excel文件导入商品与单据, Me.ToolStripSeparator1, Me.批量更改商品档案ToolStripMenuItem2})
        Me.ContextMenuStrip_tool.Name = "ContextMenuStrip_tool"
        Me.ContextMenuStrip_tool.Size = New System.Drawing.Size(272, 220)
        '
        '调整折扣ToolStripMenuItem
        '
        Me.调整折扣ToolStripMenuItem.Name = "调整折扣ToolStripMenuItem"
        Me.调整折扣ToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.调整折扣ToolStripMenuItem.Text = "调整折扣"
        '
        '调整数量ToolStripMenuItem
        '
        Me.调整数量ToolStripMenuItem.Name = "调整数量ToolStripMenuItem"
        Me.调整数量ToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.调整数量ToolStripMenuItem.Text = "调整数量"
        '
        '相同商品进行合并ToolStripMenuItem
        '
        Me.相同商品进行合并ToolStripMenuItem.Name = "相同商品进行合并ToolStripMenuItem"
        Me.相同商品进行合并ToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.相同商品进行合并ToolStripMenuItem.Text = "相同商品进行合并"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(268, 6)
        '
        '将当前记录保存ToolStripMenuItem
        '
        Me.将当前记录保存ToolStripMenuItem.Name = "将当前记录保存ToolStripMenuItem"
        Me.将当前记录保存ToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.将当前记录保存ToolStripMenuItem.Text = "将当前记录保存"
        '
        '读回保存的记录ToolStripMenuItem
        '
        Me.读回保存的记录ToolStripMenuItem.Name = "读回保存的记录ToolStripMenuItem"
        Me.读回保存的记录ToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.读回保存的记录ToolStripMenuItem.Text = "读回保存的记录"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(268, 6)
        '
        '复制商品与单据到mdb文件ToolStripMenuItem
        '
        Me.复制商品与单据到mdb文件ToolStripMenuItem.Name = "复制商品与单据到mdb文件ToolStripMenuItem"
        Me.复制商品与单据到mdb文件ToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.复制商品与单据到mdb文件ToolStripMenuItem.Text = "复制商品与单据到mdb文件"
        '
        '从mdb文件导入商品与单据ToolStripMenuItem
        '
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Name = "从mdb文件导入商品与单据ToolStripMenuItem"
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Text = "从mdb文件导入商品与单据"
        '
        '从Excel文件导入商品与单据
        '
        Me.从Excel文件导入商品与单据.Name = "从Excel文件导入商品与单据"
        Me.从Excel文件导入商品与单据.Size = New System.Drawing.Size(271, 22)
        Me.从Excel文件导入商品与单据.Text = "从Excel文件导入商品信息\数量\折扣"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(268, 6)
        '
        '批量更改商品档案ToolStripMenuItem2
        '
        Me.批量更改商品档案ToolStripMenuItem2.Name = "批量更改商品档案ToolStripMenuItem2"
        Me.批量更改商品档案ToolStripMenuItem2.Size = New System.Drawing.Size(271, 22)
        Me.批量更改商品档案ToolStripMenuItem2.Text = "批量更改商品档案"
        '
        'ContextMenuStrip_Look
        '
        Me.ContextMenuStrip_Look.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看单据利润ToolStripMenuItem, Me.ToolStripSeparator3, Me.查看本单的操作记录ToolStripMenuItem, Me.查看本单的结算记录ToolStripMenuItem, Me.ToolStripMenuItem2, Me.显示商品的存放库位信息ToolStripMenuItem})
        Me.ContextMenuStrip_Look.Name = "ContextMenuStrip_Look"
        Me.ContextMenuStrip_Look.Size = New System.Drawing.Size(209, 126)
        '
        '查看单据利润ToolStripMenuItem
        '
        Me.查看单据利润ToolStripMenuItem.Name = "查看单据利润ToolStripMenuItem"
        Me.查看单据利润ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.查看单据利润ToolStripMenuItem.Text = "查看单据利润"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(181, 6)
        '
        '查看本单的操作记录ToolStripMenuItem
        '
        Me.查看本单的操作记录ToolStripMenuItem.Name = "查看本单的操作记录ToolStripMenuItem"
        Me.查看本单的操作记录ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.查看本单的操作记录ToolStripMenuItem.Text = "查看本单的操作记录"
        '
        '查看本单的结算记录ToolStripMenuItem
        '
        Me.查看本单的结算记录ToolStripMenuItem.Name = "查看本单的结算记录ToolStripMenuItem"
        Me.查看本单的结算记录ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.查看本单的结算记录ToolStripMenuItem.Text = "查看本单的结算记录"
        '
        'ContextMenuStrip_xsjr
        '
        Me.ContextMenuStrip_xsjr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看客户ToolStripMenuItem})
        Me.ContextMenuStrip_xsjr.Name = "ContextMenuStrip_xsjr"
        Me.ContextMenuStrip_xsjr.Size = New System.Drawing.Size(125, 26)
        '
        '查看客户ToolStripMenuItem
        '
        Me.查看客户ToolStripMenuItem.Name = "查看客户ToolStripMenuItem"
        Me.查看客户ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.查看客户ToolStripMenuItem.Text = "查看客户"
        '
        'ContextMenuStrip_disp_history
        '
        Me.ContextMenuStrip_disp_history.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示销售历史ToolStripMenuItem, Me.显示对象ToolStripMenuItem, Me.显示方式ToolStripMenuItem})
        Me.ContextMenuStrip_disp_history.Name = "ContextMenuStrip_disp_history"
        Me.ContextMenuStrip_disp_history.Size = New System.Drawing.Size(149, 70)
        '
        '显示销售历史ToolStripMenuItem
        '
        Me.显示销售历史ToolStripMenuItem.Name = "显示销售历史ToolStripMenuItem"
        Me.显示销售历史ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.显示销售历史ToolStripMenuItem.Text = "显示销售历史"
        '
        '显示对象ToolStripMenuItem
        '
        Me.显示对象ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.销售历史_所有客户ToolStripMenuItem, Me.销售历史_只显示当前客户ToolStripMenuItem})
        Me.显示对象ToolStripMenuItem.Name = "显示对象ToolStripMenuItem"
        Me.显示对象ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.显示对象ToolStripMenuItem.Text = "显示对象"
        '
        '销售历史_所有客户ToolStripMenuItem
        '
        Me.销售历史_所有客户ToolStripMenuItem.Name = "销售历史_所有客户ToolStripMenuItem"
        Me.销售历史_所有客户ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.销售历史_所有客户ToolStripMenuItem.Text = "所有客户"
        '
        '销售历史_只显示当前客户ToolStripMenuItem
        '
        Me.销售历史_只显示当前客户ToolStripMenuItem.Name = "销售历史_只显示当前客户ToolStripMenuItem"
        Me.销售历史_只显示当前客户ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.销售历史_只显示当前客户ToolStripMenuItem.Text = "只显示当前客户"
        '
        '显示方式ToolStripMenuItem
        '
        Me.显示方式ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.销售历史_汇总ToolStripMenuItem, Me.销售历史_明细ToolStripMenuItem})
        Me.显示方式ToolStripMenuItem.Name = "显示方式ToolStripMenuItem"
        Me.显示方式ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.显示方式ToolStripMenuItem.Text = "显示方式"
        '
        '销售历史_汇总ToolStripMenuItem
        '
        Me.销售历史_汇总ToolStripMenuItem.Name = "销售历史_汇总ToolStripMenuItem"
        Me.销售历史_汇总ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.销售历史_汇总ToolStripMenuItem.Text = "汇总"
        '
        '销售历史_明细ToolStripMenuItem
        '
        Me.销售历史_明细ToolStripMenuItem.Name = "销售历史_明细ToolStripMenuItem"
        Me.销售历史_明细ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.销售历史_明细ToolStripMenuItem.Text = "明细"
        '
        'panshxx
        '
        Me.panshxx.Controls.Add(Me.btnselect_shxx)
        Me.panshxx.Controls.Add(Me.txtshxx_dz)
        Me.panshxx.Controls.Add(Me.txtshxx_sj)
        Me.panshxx.Controls.Add(Me.Label20)
        Me.panshxx.Controls.Add(Me.txtshxx_dh)
        Me.panshxx.Controls.Add(Me.Label19)
        Me.panshxx.Controls.Add(Me.txtshxx_lxr)
        Me.panshxx.Controls.Add(Me.Label8)
        Me.panshxx.Controls.Add(Me.Label5)
        Me.panshxx.Dock = System.Windows.Forms.DockStyle.Top
        Me.panshxx.Location = New System.Drawing.Point(0, 353)
        Me.panshxx.Name = "panshxx"
        Me.panshxx.Size = New System.Drawing.Size(1051, 67)
        Me.panshxx.TabIndex = 674
        Me.panshxx.Visible = False
        '
        'btnselect_shxx
        '
        Me.btnselect_shxx.Location = New System.Drawing.Point(646, 7)
        Me.btnselect_shxx.Name = "btnselect_shxx"
        Me.btnselect_shxx.Size = New System.Drawing.Size(49, 49)
        Me.btnselect_shxx.TabIndex = 4
        Me.btnselect_shxx.Text = "选择"
        Me.btnselect_shxx.UseVisualStyleBackColor = True
        '
        'txtshxx_dz
        '
        Me.txtshxx_dz.Location = New System.Drawing.Point(86, 7)
        Me.txtshxx_dz.Name = "txtshxx_dz"
        Me.txtshxx_dz.Size = New System.Drawing.Size(551, 21)
        Me.txtshxx_dz.TabIndex = 0
        '
        'txtshxx_sj
        '
        Me.txtshxx_sj.Location = New System.Drawing.Point(491, 36)
        Me.txtshxx_sj.Name = "txtshxx_sj"
        Me.txtshxx_sj.Size = New System.Drawing.Size(146, 21)
        Me.txtshxx_sj.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(449, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 12)
        Me.Label20.TabIndex = 738
        Me.Label20.Text = "手机:"
        '
        'txtshxx_dh
        '
        Me.txtshxx_dh.Location = New System.Drawing.Point(286, 36)
        Me.txtshxx_dh.Name = "txtshxx_dh"
        Me.txtshxx_dh.Size = New System.Drawing.Size(146, 21)
        Me.txtshxx_dh.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(244, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 736
        Me.Label19.Text = "电话:"
        '
        'txtshxx_lxr
        '
        Me.txtshxx_lxr.Location = New System.Drawing.Point(86, 36)
        Me.txtshxx_lxr.Name = "txtshxx_lxr"
        Me.txtshxx_lxr.Size = New System.Drawing.Size(146, 21)
        Me.txtshxx_lxr.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(32, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 734
        Me.Label8.Text = "联系人:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 668
        Me.Label5.Text = "收货地址:"
        '
        'panwlxx
        '
        Me.panwlxx.Controls.Add(Me.txtwl_qssj)
        Me.panwlxx.Controls.Add(Me.txtwl_qsr)
        Me.panwlxx.Controls.Add(Me.Label21)
        Me.panwlxx.Controls.Add(Me.dtpqssj)
        Me.panwlxx.Controls.Add(Me.Label22)
        Me.panwlxx.Controls.Add(Me.txtwl_fhsj)
        Me.panwlxx.Controls.Add(Me.txtwl_dh)
        Me.panwlxx.Controls.Add(Me.Label27)
        Me.panwlxx.Controls.Add(Me.cmbwl_gs)
        Me.panwlxx.Controls.Add(Me.Label26)
        Me.panwlxx.Controls.Add(Me.dtpfhsj)
        Me.panwlxx.Controls.Add(Me.Label25)
        Me.panwlxx.Controls.Add(Me.txtwl_bz)
        Me.panwlxx.Controls.Add(Me.Label24)
        Me.panwlxx.Dock = System.Windows.Forms.DockStyle.Top
        Me.panwlxx.Location = New System.Drawing.Point(0, 420)
        Me.panwlxx.Name = "panwlxx"
        Me.panwlxx.Size = New System.Drawing.Size(1051, 70)
        Me.panwlxx.TabIndex = 675
        Me.panwlxx.Visible = False
        '
        'txtwl_qssj
        '
        Me.txtwl_qssj.Location = New System.Drawing.Point(85, 38)
        Me.txtwl_qssj.Name = "txtwl_qssj"
        Me.txtwl_qssj.Size = New System.Drawing.Size(99, 21)
        Me.txtwl_qssj.TabIndex = 4
        '
        'txtwl_qsr
        '
        Me.txtwl_qsr.Location = New System.Drawing.Point(303, 41)
        Me.txtwl_qsr.Name = "txtwl_qsr"
        Me.txtwl_qsr.Size = New System.Drawing.Size(129, 21)
        Me.txtwl_qsr.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(239, 47)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 12)
        Me.Label21.TabIndex = 749
        Me.Label21.Text = "签收人:"
        '
        'dtpqssj
        '
        Me.dtpqssj.Location = New System.Drawing.Point(187, 39)
        Me.dtpqssj.Name = "dtpqssj"
        Me.dtpqssj.Size = New System.Drawing.Size(17, 21)
        Me.dtpqssj.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(20, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 12)
        Me.Label22.TabIndex = 747
        Me.Label22.Text = "签收时间:"
        '
        'txtwl_fhsj
        '
        Me.txtwl_fhsj.Location = New System.Drawing.Point(85, 10)
        Me.txtwl_fhsj.Name = "txtwl_fhsj"
        Me.txtwl_fhsj.Size = New System.Drawing.Size(99, 21)
        Me.txtwl_fhsj.TabIndex = 0
        '
        'txtwl_dh
        '
        Me.txtwl_dh.Location = New System.Drawing.Point(526, 11)
        Me.txtwl_dh.Name = "txtwl_dh"
        Me.txtwl_dh.Size = New System.Drawing.Size(146, 21)
        Me.txtwl_dh.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(460, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 12)
        Me.Label27.TabIndex = 744
        Me.Label27.Text = "物流单号:"
        '
        'cmbwl_gs
        '
        Me.cmbwl_gs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbwl_gs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbwl_gs.FormattingEnabled = True
        Me.cmbwl_gs.Location = New System.Drawing.Point(303, 11)
        Me.cmbwl_gs.Name = "cmbwl_gs"
        Me.cmbwl_gs.Size = New System.Drawing.Size(129, 20)
        Me.cmbwl_gs.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(239, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 12)
        Me.Label26.TabIndex = 742
        Me.Label26.Text = "物流公司:"
        '
        'dtpfhsj
        '
        Me.dtpfhsj.Location = New System.Drawing.Point(187, 11)
        Me.dtpfhsj.Name = "dtpfhsj"
        Me.dtpfhsj.Size = New System.Drawing.Size(17, 21)
        Me.dtpfhsj.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(20, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 12)
        Me.Label25.TabIndex = 740
        Me.Label25.Text = "发货时间:"
        '
        'txtwl_bz
        '
        Me.txtwl_bz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtwl_bz.Location = New System.Drawing.Point(763, 10)
        Me.txtwl_bz.Name = "txtwl_bz"
        Me.txtwl_bz.Size = New System.Drawing.Size(276, 21)
        Me.txtwl_bz.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(697, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 668
        Me.Label24.Text = "发货说明:"
        '
        'ContextMenuStrip_th
        '
        Me.ContextMenuStrip_th.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.进行提货ToolStripMenuItem, Me.ToolStripMenuItem4, Me.查看商品的提货操作记录ToolStripMenuItem})
        Me.ContextMenuStrip_th.Name = "ContextMenuStrip_th"
        Me.ContextMenuStrip_th.Size = New System.Drawing.Size(209, 54)
        '
        '进行提货ToolStripMenuItem
        '
        Me.进行提货ToolStripMenuItem.Name = "进行提货ToolStripMenuItem"
        Me.进行提货ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.进行提货ToolStripMenuItem.Text = "进行提货"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(205, 6)
        '
        '查看商品的提货操作记录ToolStripMenuItem
        '
        Me.查看商品的提货操作记录ToolStripMenuItem.Name = "查看商品的提货操作记录ToolStripMenuItem"
        Me.查看商品的提货操作记录ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.查看商品的提货操作记录ToolStripMenuItem.Text = "查看商品的提货操作记录"
        '
        'UC_input_key1
        '
        Me.UC_input_key1.BackColor = System.Drawing.Color.Silver
        Me.UC_input_key1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UC_input_key1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_input_key1.Location = New System.Drawing.Point(0, 490)
        Me.UC_input_key1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_input_key1.Name = "UC_input_key1"
        Me.UC_input_key1.Set_Dwbh = Nothing
        Me.UC_input_key1.Set_Th_Flag = False
        Me.UC_input_key1.Size = New System.Drawing.Size(1051, 83)
        Me.UC_input_key1.TabIndex = 1
        '
        'UC_ywdj_pic_list1
        '
        Me.UC_ywdj_pic_list1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_ywdj_pic_list1.Location = New System.Drawing.Point(0, 315)
        Me.UC_ywdj_pic_list1.Name = "UC_ywdj_pic_list1"
        Me.UC_ywdj_pic_list1.Size = New System.Drawing.Size(1051, 38)
        Me.UC_ywdj_pic_list1.TabIndex = 673
        Me.UC_ywdj_pic_list1.Visible = False
        Me.UC_ywdj_pic_list1.Work_db_flag = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(181, 6)
        '
        '显示商品的存放库位信息ToolStripMenuItem
        '
        Me.显示商品的存放库位信息ToolStripMenuItem.Name = "显示商品的存放库位信息ToolStripMenuItem"
        Me.显示商品的存放库位信息ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.显示商品的存放库位信息ToolStripMenuItem.Text = "显示商品的存放库位信息"
        '
        'frmpf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1051, 665)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.UC_input_key1)
        Me.Controls.Add(Me.panwlxx)
        Me.Controls.Add(Me.panshxx)
        Me.Controls.Add(Me.UC_ywdj_pic_list1)
        Me.Controls.Add(Me.pan_maininfo)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmpf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.pan_maininfo.ResumeLayout(False)
        CType(Me.dgvxsjr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.ContextMenuStrip_tool.ResumeLayout(False)
        Me.ContextMenuStrip_Look.ResumeLayout(False)
        Me.ContextMenuStrip_xsjr.ResumeLayout(False)
        Me.ContextMenuStrip_disp_history.ResumeLayout(False)
        Me.panshxx.ResumeLayout(False)
        Me.panshxx.PerformLayout()
        Me.panwlxx.ResumeLayout(False)
        Me.panwlxx.PerformLayout()
        Me.ContextMenuStrip_th.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
