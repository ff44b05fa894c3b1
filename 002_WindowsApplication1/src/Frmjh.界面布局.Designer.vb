Partial Class Frmjh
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.lblock_readme = New System.Windows.Forms.Label()
        Me.lbcjtzd = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.btnTool = New System.Windows.Forms.Button()
        Me.Btndelrow = New System.Windows.Forms.Button()
        Me.Btncls = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtgh = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.txtStoreName = New System.Windows.Forms.TextBox()
        Me.Txtdjbh = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.btnprnbjq = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnnextdj = New System.Windows.Forms.Button()
        Me.btnupdj = New System.Windows.Forms.Button()
        Me.btnFind_dj = New System.Windows.Forms.Button()
        Me.BtnLook = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DTPrq = New System.Windows.Forms.DateTimePicker()
        Me.Lbck = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.pan_maininfo = New System.Windows.Forms.Panel()
        Me.Panrec = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.dgvdocjginfo = New System.Windows.Forms.DataGridView()
        Me.dgvjhjr = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btndisp_jhjr = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmbjsr = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lbgys_qkxx2 = New System.Windows.Forms.Label()
        Me.lbdispic = New System.Windows.Forms.LinkLabel()
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys()
        Me.txtlhdh = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtpc = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbjhfs = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txthjmy = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtjqbh = New System.Windows.Forms.TextBox()
        Me.txtdrlsh = New System.Windows.Forms.TextBox()
        Me.Txtgyslsh = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbJgType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbgys_qkxx = New System.Windows.Forms.Label()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.dtpfkqx = New System.Windows.Forms.DateTimePicker()
        Me.lbfkrq = New System.Windows.Forms.Label()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txthjsy = New System.Windows.Forms.TextBox()
        Me.txthjsl = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtyfzk = New System.Windows.Forms.TextBox()
        Me.txtqlje = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtyfje = New System.Windows.Forms.TextBox()
        Me.lbyfje = New System.Windows.Forms.Label()
        Me.lbyfzk = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_tool = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.调整折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调整数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.相同商品进行合并ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.将当前记录保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.读回保存的记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.复制商品与单据到mdb文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从mdb文件导入商品与单据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从Excel文件导入商品与单据 = New System.Windows.Forms.ToolStripMenuItem()
        Me.从Excel文件导入商品信息数量折扣金研ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.批量更改商品档案ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_Look = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看本单的操作记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.查看本单的结算记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.显示商品的存放库位信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip_jhjr = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看供应商ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_disp_history = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.显示进货历史ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.显示对象ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货历史_所有供应商ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货历史_只显示当前供应商ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.显示方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货历史_汇总ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货历史_明细ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UC_input_key1 = New WindowsApplication1.UC_input_key()
        Me.UC_ywdj_pic_list1 = New WindowsApplication1.UC_ywdj_pic_list()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.将有图片的商品勾选ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panmain.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pan_maininfo.SuspendLayout()
        Me.Panrec.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvdocjginfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvjhjr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip_tool.SuspendLayout()
        Me.ContextMenuStrip_Look.SuspendLayout()
        Me.ContextMenuStrip_jhjr.SuspendLayout()
        Me.ContextMenuStrip_disp_history.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.lblock_readme)
        Me.Panmain.Controls.Add(Me.lbcjtzd)
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1049, 46)
        Me.Panmain.TabIndex = 667
        '
        'lblock_readme
        '
        Me.lblock_readme.AutoSize = True
        Me.lblock_readme.BackColor = System.Drawing.Color.Red
        Me.lblock_readme.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblock_readme.ForeColor = System.Drawing.Color.White
        Me.lblock_readme.Location = New System.Drawing.Point(178, 3)
        Me.lblock_readme.Name = "lblock_readme"
        Me.lblock_readme.Size = New System.Drawing.Size(412, 14)
        Me.lblock_readme.TabIndex = 3
        Me.lblock_readme.Text = "当前工号的权限不允许修改删除不是自已门店录入的业务单据"
        Me.lblock_readme.Visible = False
        '
        'lbcjtzd
        '
        Me.lbcjtzd.AutoSize = True
        Me.lbcjtzd.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcjtzd.ForeColor = System.Drawing.Color.Black
        Me.lbcjtzd.Location = New System.Drawing.Point(178, 22)
        Me.lbcjtzd.Name = "lbcjtzd"
        Me.lbcjtzd.Size = New System.Drawing.Size(331, 14)
        Me.lbcjtzd.TabIndex = 2
        Me.lbcjtzd.Text = "只影响供货商的应付款(减少),不影响商品库存数"
        Me.lbcjtzd.Visible = False
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "采购进货单"
        '
        'btnTool
        '
        Me.btnTool.AutoSize = True
        Me.btnTool.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnTool.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTool.Location = New System.Drawing.Point(467, 5)
        Me.btnTool.Name = "btnTool"
        Me.btnTool.Size = New System.Drawing.Size(63, 30)
        Me.btnTool.TabIndex = 7
        Me.btnTool.Text = "&T 工具▼"
        Me.btnTool.UseVisualStyleBackColor = True
        '
        'Btndelrow
        '
        Me.Btndelrow.AutoSize = True
        Me.Btndelrow.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btndelrow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btndelrow.Location = New System.Drawing.Point(398, 5)
        Me.Btndelrow.Name = "Btndelrow"
        Me.Btndelrow.Size = New System.Drawing.Size(69, 30)
        Me.Btndelrow.TabIndex = 6
        Me.Btndelrow.Text = "F7 删除行"
        Me.Btndelrow.UseVisualStyleBackColor = True
        '
        'Btncls
        '
        Me.Btncls.AutoSize = True
        Me.Btncls.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btncls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btncls.Location = New System.Drawing.Point(336, 5)
        Me.Btncls.Name = "Btncls"
        Me.Btncls.Size = New System.Drawing.Size(62, 30)
        Me.Btncls.TabIndex = 5
        Me.Btncls.Text = "F4 清空"
        Me.Btncls.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Silver
        Me.Panel9.Location = New System.Drawing.Point(400, 2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(2, 217)
        Me.Panel9.TabIndex = 685
        '
        'txtgh
        '
        Me.txtgh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtgh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtgh.Location = New System.Drawing.Point(636, 131)
        Me.txtgh.Name = "txtgh"
        Me.txtgh.ReadOnly = True
        Me.txtgh.Size = New System.Drawing.Size(76, 14)
        Me.txtgh.TabIndex = 681
        Me.txtgh.TabStop = False
        Me.txtgh.Text = "344"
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
        Me.DGV.Location = New System.Drawing.Point(0, 431)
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
        Me.DGV.Size = New System.Drawing.Size(1049, 407)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 1
        '
        'txtStoreName
        '
        Me.txtStoreName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtStoreName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStoreName.Location = New System.Drawing.Point(636, 85)
        Me.txtStoreName.Name = "txtStoreName"
        Me.txtStoreName.ReadOnly = True
        Me.txtStoreName.Size = New System.Drawing.Size(76, 14)
        Me.txtStoreName.TabIndex = 679
        Me.txtStoreName.TabStop = False
        Me.txtStoreName.Text = "344"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtdjbh.Location = New System.Drawing.Point(636, 11)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.ReadOnly = True
        Me.Txtdjbh.Size = New System.Drawing.Size(76, 14)
        Me.Txtdjbh.TabIndex = 623
        Me.Txtdjbh.TabStop = False
        Me.Txtdjbh.Text = "344"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(573, 132)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 680
        Me.Label12.Text = "制单工号:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(573, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 678
        Me.Label6.Text = "门店名称:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(573, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 625
        Me.Label10.Text = "单据编号:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(408, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 658
        Me.Label3.Text = "合计实洋:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(408, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 655
        Me.Label2.Text = "合计数量:"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel1)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1049, 44)
        Me.Pan_btn.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.BtnHelp)
        Me.Panel1.Controls.Add(Me.BtnDgvSet)
        Me.Panel1.Controls.Add(Me.btnprnbjq)
        Me.Panel1.Controls.Add(Me.BtnPrn)
        Me.Panel1.Controls.Add(Me.btnTool)
        Me.Panel1.Controls.Add(Me.Btndelrow)
        Me.Panel1.Controls.Add(Me.Btncls)
        Me.Panel1.Controls.Add(Me.btnnextdj)
        Me.Panel1.Controls.Add(Me.btnupdj)
        Me.Panel1.Controls.Add(Me.btnFind_dj)
        Me.Panel1.Controls.Add(Me.BtnLook)
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Size = New System.Drawing.Size(1045, 40)
        Me.Panel1.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(815, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(62, 30)
        Me.Btnclose.TabIndex = 12
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(755, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(60, 30)
        Me.BtnHelp.TabIndex = 11
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(680, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 10
        Me.BtnDgvSet.Text = "&T 表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'btnprnbjq
        '
        Me.btnprnbjq.AutoSize = True
        Me.btnprnbjq.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprnbjq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprnbjq.Location = New System.Drawing.Point(617, 5)
        Me.btnprnbjq.Name = "btnprnbjq"
        Me.btnprnbjq.Size = New System.Drawing.Size(63, 30)
        Me.btnprnbjq.TabIndex = 9
        Me.btnprnbjq.Text = "&T 打标签"
        Me.btnprnbjq.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(530, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 8
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnnextdj
        '
        Me.btnnextdj.AutoSize = True
        Me.btnnextdj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnnextdj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnnextdj.Location = New System.Drawing.Point(273, 5)
        Me.btnnextdj.Name = "btnnextdj"
        Me.btnnextdj.Size = New System.Drawing.Size(63, 30)
        Me.btnnextdj.TabIndex = 4
        Me.btnnextdj.Text = "F11 下单"
        Me.btnnextdj.UseVisualStyleBackColor = True
        '
        'btnupdj
        '
        Me.btnupdj.AutoSize = True
        Me.btnupdj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnupdj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnupdj.Location = New System.Drawing.Point(210, 5)
        Me.btnupdj.Name = "btnupdj"
        Me.btnupdj.Size = New System.Drawing.Size(63, 30)
        Me.btnupdj.TabIndex = 3
        Me.btnupdj.Text = "F10 上单"
        Me.btnupdj.UseVisualStyleBackColor = True
        '
        'btnFind_dj
        '
        Me.btnFind_dj.AutoSize = True
        Me.btnFind_dj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnFind_dj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind_dj.Location = New System.Drawing.Point(129, 5)
        Me.btnFind_dj.Name = "btnFind_dj"
        Me.btnFind_dj.Size = New System.Drawing.Size(81, 30)
        Me.btnFind_dj.TabIndex = 2
        Me.btnFind_dj.Text = "F5 查找单据"
        Me.btnFind_dj.UseVisualStyleBackColor = True
        '
        'BtnLook
        '
        Me.BtnLook.AutoSize = True
        Me.BtnLook.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnLook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLook.Location = New System.Drawing.Point(66, 5)
        Me.BtnLook.Name = "BtnLook"
        Me.BtnLook.Size = New System.Drawing.Size(63, 30)
        Me.BtnLook.TabIndex = 1
        Me.BtnLook.Text = "&L 查看▼"
        Me.BtnLook.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(4, 5)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(62, 30)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'DTPrq
        '
        Me.DTPrq.CustomFormat = ""
        Me.DTPrq.Location = New System.Drawing.Point(80, 61)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(143, 21)
        Me.DTPrq.TabIndex = 1
        '
        'Lbck
        '
        Me.Lbck.AutoSize = True
        Me.Lbck.Location = New System.Drawing.Point(242, 94)
        Me.Lbck.Name = "Lbck"
        Me.Lbck.Size = New System.Drawing.Size(59, 12)
        Me.Lbck.TabIndex = 649
        Me.Lbck.Text = "存放仓库:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(14, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 652
        Me.Label29.Text = "制单日期:"
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(306, 88)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(89, 20)
        Me.cmbck.TabIndex = 7
        '
        'pan_maininfo
        '
        Me.pan_maininfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pan_maininfo.Controls.Add(Me.Panrec)
        Me.pan_maininfo.Controls.Add(Me.Panel3)
        Me.pan_maininfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan_maininfo.Location = New System.Drawing.Point(0, 90)
        Me.pan_maininfo.Name = "pan_maininfo"
        Me.pan_maininfo.Size = New System.Drawing.Size(1049, 220)
        Me.pan_maininfo.TabIndex = 0
        '
        'Panrec
        '
        Me.Panrec.Controls.Add(Me.SplitContainer1)
        Me.Panrec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panrec.Location = New System.Drawing.Point(722, 0)
        Me.Panrec.Margin = New System.Windows.Forms.Padding(2)
        Me.Panrec.Name = "Panrec"
        Me.Panrec.Size = New System.Drawing.Size(327, 220)
        Me.Panrec.TabIndex = 718
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvdocjginfo)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvjhjr)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Size = New System.Drawing.Size(327, 220)
        Me.SplitContainer1.SplitterDistance = 122
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 4
        '
        'dgvdocjginfo
        '
        Me.dgvdocjginfo.AllowUserToAddRows = False
        Me.dgvdocjginfo.AllowUserToDeleteRows = False
        Me.dgvdocjginfo.AllowUserToOrderColumns = True
        Me.dgvdocjginfo.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvdocjginfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvdocjginfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvdocjginfo.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvdocjginfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvdocjginfo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvdocjginfo.Location = New System.Drawing.Point(0, 0)
        Me.dgvdocjginfo.Name = "dgvdocjginfo"
        Me.dgvdocjginfo.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvdocjginfo.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvdocjginfo.RowHeadersVisible = False
        Me.dgvdocjginfo.RowTemplate.Height = 23
        Me.dgvdocjginfo.Size = New System.Drawing.Size(122, 220)
        Me.dgvdocjginfo.StandardTab = True
        Me.dgvdocjginfo.TabIndex = 763
        '
        'dgvjhjr
        '
        Me.dgvjhjr.AllowUserToAddRows = False
        Me.dgvjhjr.AllowUserToDeleteRows = False
        Me.dgvjhjr.AllowUserToOrderColumns = True
        Me.dgvjhjr.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvjhjr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvjhjr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvjhjr.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvjhjr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvjhjr.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvjhjr.Location = New System.Drawing.Point(0, 25)
        Me.dgvjhjr.Name = "dgvjhjr"
        Me.dgvjhjr.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvjhjr.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvjhjr.RowHeadersVisible = False
        Me.dgvjhjr.RowTemplate.Height = 23
        Me.dgvjhjr.Size = New System.Drawing.Size(202, 195)
        Me.dgvjhjr.StandardTab = True
        Me.dgvjhjr.TabIndex = 3
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btndisp_jhjr)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(202, 25)
        Me.Panel5.TabIndex = 5
        '
        'btndisp_jhjr
        '
        Me.btndisp_jhjr.AutoSize = True
        Me.btndisp_jhjr.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndisp_jhjr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndisp_jhjr.Location = New System.Drawing.Point(0, 0)
        Me.btndisp_jhjr.Margin = New System.Windows.Forms.Padding(0)
        Me.btndisp_jhjr.Name = "btndisp_jhjr"
        Me.btndisp_jhjr.Size = New System.Drawing.Size(99, 25)
        Me.btndisp_jhjr.TabIndex = 13
        Me.btndisp_jhjr.Text = "显示进货历史▼"
        Me.btndisp_jhjr.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmbjsr)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.lbgys_qkxx2)
        Me.Panel3.Controls.Add(Me.lbdispic)
        Me.Panel3.Controls.Add(Me.Uc_Gys1)
        Me.Panel3.Controls.Add(Me.txtlhdh)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.txtpc)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.cmbjhfs)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.txthjmy)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.txtjqbh)
        Me.Panel3.Controls.Add(Me.txtdrlsh)
        Me.Panel3.Controls.Add(Me.Txtgyslsh)
        Me.Panel3.Controls.Add(Me.txtgh)
        Me.Panel3.Controls.Add(Me.txtStoreName)
        Me.Panel3.Controls.Add(Me.Txtdjbh)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Controls.Add(Me.cmbJgType)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lbgys_qkxx)
        Me.Panel3.Controls.Add(Me.cmbdjbz)
        Me.Panel3.Controls.Add(Me.dtpfkqx)
        Me.Panel3.Controls.Add(Me.lbfkrq)
        Me.Panel3.Controls.Add(Me.cmbjsfs)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.txthjsy)
        Me.Panel3.Controls.Add(Me.txthjsl)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txtyfzk)
        Me.Panel3.Controls.Add(Me.txtqlje)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.txtyfje)
        Me.Panel3.Controls.Add(Me.lbyfje)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lbyfzk)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.DTPrq)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.cmbck)
        Me.Panel3.Controls.Add(Me.Lbck)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(722, 220)
        Me.Panel3.TabIndex = 0
        '
        'cmbjsr
        '
        Me.cmbjsr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(80, 193)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(143, 20)
        Me.cmbjsr.TabIndex = 744
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(26, 199)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(47, 12)
        Me.Label23.TabIndex = 745
        Me.Label23.Text = "经手人:"
        '
        'lbgys_qkxx2
        '
        Me.lbgys_qkxx2.AutoSize = True
        Me.lbgys_qkxx2.Location = New System.Drawing.Point(78, 47)
        Me.lbgys_qkxx2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbgys_qkxx2.Name = "lbgys_qkxx2"
        Me.lbgys_qkxx2.Size = New System.Drawing.Size(83, 12)
        Me.lbgys_qkxx2.TabIndex = 738
        Me.lbgys_qkxx2.Text = "欠款:100.00元"
        '
        'lbdispic
        '
        Me.lbdispic.AutoSize = True
        Me.lbdispic.Location = New System.Drawing.Point(569, 154)
        Me.lbdispic.Name = "lbdispic"
        Me.lbdispic.Size = New System.Drawing.Size(119, 12)
        Me.lbdispic.TabIndex = 737
        Me.lbdispic.TabStop = True
        Me.lbdispic.Text = "点击添加单据图片 ▼"
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(23, 5)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(366, 24)
        Me.Uc_Gys1.TabIndex = 0
        '
        'txtlhdh
        '
        Me.txtlhdh.Location = New System.Drawing.Point(306, 139)
        Me.txtlhdh.Name = "txtlhdh"
        Me.txtlhdh.Size = New System.Drawing.Size(89, 21)
        Me.txtlhdh.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(242, 145)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 736
        Me.Label18.Text = "来货单号:"
        '
        'txtpc
        '
        Me.txtpc.Location = New System.Drawing.Point(80, 114)
        Me.txtpc.Name = "txtpc"
        Me.txtpc.Size = New System.Drawing.Size(143, 21)
        Me.txtpc.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 12)
        Me.Label15.TabIndex = 734
        Me.Label15.Text = "批次:"
        '
        'cmbjhfs
        '
        Me.cmbjhfs.FormattingEnabled = True
        Me.cmbjhfs.Location = New System.Drawing.Point(80, 141)
        Me.cmbjhfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbjhfs.Name = "cmbjhfs"
        Me.cmbjhfs.Size = New System.Drawing.Size(143, 20)
        Me.cmbjhfs.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 147)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 720
        Me.Label14.Text = "进货方式:"
        '
        'txthjmy
        '
        Me.txthjmy.Location = New System.Drawing.Point(472, 35)
        Me.txthjmy.Name = "txthjmy"
        Me.txthjmy.ReadOnly = True
        Me.txthjmy.Size = New System.Drawing.Size(75, 21)
        Me.txthjmy.TabIndex = 718
        Me.txthjmy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(408, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 717
        Me.Label13.Text = "合计码洋:"
        '
        'txtjqbh
        '
        Me.txtjqbh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtjqbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjqbh.Location = New System.Drawing.Point(636, 108)
        Me.txtjqbh.Name = "txtjqbh"
        Me.txtjqbh.ReadOnly = True
        Me.txtjqbh.Size = New System.Drawing.Size(76, 14)
        Me.txtjqbh.TabIndex = 716
        Me.txtjqbh.Text = "344"
        '
        'txtdrlsh
        '
        Me.txtdrlsh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtdrlsh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtdrlsh.Location = New System.Drawing.Point(636, 60)
        Me.txtdrlsh.Name = "txtdrlsh"
        Me.txtdrlsh.ReadOnly = True
        Me.txtdrlsh.Size = New System.Drawing.Size(76, 14)
        Me.txtdrlsh.TabIndex = 695
        Me.txtdrlsh.TabStop = False
        Me.txtdrlsh.Text = "344"
        '
        'Txtgyslsh
        '
        Me.Txtgyslsh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Txtgyslsh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtgyslsh.Location = New System.Drawing.Point(636, 35)
        Me.Txtgyslsh.Name = "Txtgyslsh"
        Me.Txtgyslsh.ReadOnly = True
        Me.Txtgyslsh.Size = New System.Drawing.Size(76, 14)
        Me.Txtgyslsh.TabIndex = 693
        Me.Txtgyslsh.TabStop = False
        Me.Txtgyslsh.Text = "344"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(553, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(2, 217)
        Me.Panel2.TabIndex = 707
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(573, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 715
        Me.Label7.Text = "机器编号:"
        '
        'cmbJgType
        '
        Me.cmbJgType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbJgType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbJgType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJgType.FormattingEnabled = True
        Me.cmbJgType.Location = New System.Drawing.Point(306, 62)
        Me.cmbJgType.Name = "cmbJgType"
        Me.cmbJgType.Size = New System.Drawing.Size(89, 20)
        Me.cmbJgType.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmbJgType, "记忆价格:保存为正式单据（或是审核过帐）后，商品对应此供应商的单价会记忆下来，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                   在下次对此供应商进" & _
        "货时会优先使用这个记忆单价" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "注:0单价不会被记忆")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(242, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 710
        Me.Label4.Text = "单价记忆:"
        '
        'lbgys_qkxx
        '
        Me.lbgys_qkxx.AutoSize = True
        Me.lbgys_qkxx.Location = New System.Drawing.Point(78, 33)
        Me.lbgys_qkxx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbgys_qkxx.Name = "lbgys_qkxx"
        Me.lbgys_qkxx.Size = New System.Drawing.Size(83, 12)
        Me.lbgys_qkxx.TabIndex = 708
        Me.lbgys_qkxx.Text = "欠款:100.00元"
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(80, 168)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(315, 20)
        Me.cmbdjbz.TabIndex = 5
        '
        'dtpfkqx
        '
        Me.dtpfkqx.CustomFormat = ""
        Me.dtpfkqx.Location = New System.Drawing.Point(80, 88)
        Me.dtpfkqx.Name = "dtpfkqx"
        Me.dtpfkqx.Size = New System.Drawing.Size(143, 21)
        Me.dtpfkqx.TabIndex = 2
        '
        'lbfkrq
        '
        Me.lbfkrq.AutoSize = True
        Me.lbfkrq.Location = New System.Drawing.Point(14, 95)
        Me.lbfkrq.Name = "lbfkrq"
        Me.lbfkrq.Size = New System.Drawing.Size(59, 12)
        Me.lbfkrq.TabIndex = 706
        Me.lbfkrq.Text = "付款期限:"
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(306, 114)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(89, 20)
        Me.cmbjsfs.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(242, 121)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 705
        Me.Label17.Text = "结算方式:"
        '
        'txthjsy
        '
        Me.txthjsy.Location = New System.Drawing.Point(472, 61)
        Me.txthjsy.Name = "txthjsy"
        Me.txthjsy.ReadOnly = True
        Me.txthjsy.Size = New System.Drawing.Size(75, 21)
        Me.txthjsy.TabIndex = 697
        Me.txthjsy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txthjsl
        '
        Me.txthjsl.Location = New System.Drawing.Point(472, 8)
        Me.txthjsl.Name = "txthjsl"
        Me.txthjsl.ReadOnly = True
        Me.txthjsl.Size = New System.Drawing.Size(75, 21)
        Me.txthjsl.TabIndex = 0
        Me.txthjsl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(561, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 694
        Me.Label1.Text = "当日流水号:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(561, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 12)
        Me.Label9.TabIndex = 692
        Me.Label9.Text = "供应商流水:"
        '
        'txtyfzk
        '
        Me.txtyfzk.Location = New System.Drawing.Point(472, 142)
        Me.txtyfzk.Name = "txtyfzk"
        Me.txtyfzk.ReadOnly = True
        Me.txtyfzk.Size = New System.Drawing.Size(75, 21)
        Me.txtyfzk.TabIndex = 690
        Me.txtyfzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtqlje
        '
        Me.txtqlje.Location = New System.Drawing.Point(472, 115)
        Me.txtqlje.Name = "txtqlje"
        Me.txtqlje.Size = New System.Drawing.Size(75, 21)
        Me.txtqlje.TabIndex = 14
        Me.txtqlje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(407, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 689
        Me.Label16.Text = "去零金额:"
        '
        'txtyfje
        '
        Me.txtyfje.Location = New System.Drawing.Point(472, 88)
        Me.txtyfje.Name = "txtyfje"
        Me.txtyfje.Size = New System.Drawing.Size(75, 21)
        Me.txtyfje.TabIndex = 13
        Me.txtyfje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbyfje
        '
        Me.lbyfje.AutoSize = True
        Me.lbyfje.Location = New System.Drawing.Point(408, 95)
        Me.lbyfje.Name = "lbyfje"
        Me.lbyfje.Size = New System.Drawing.Size(59, 12)
        Me.lbyfje.TabIndex = 687
        Me.lbyfje.Text = "已付金额:"
        '
        'lbyfzk
        '
        Me.lbyfzk.AutoSize = True
        Me.lbyfzk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbyfzk.Location = New System.Drawing.Point(408, 149)
        Me.lbyfzk.Name = "lbyfzk"
        Me.lbyfzk.Size = New System.Drawing.Size(59, 12)
        Me.lbyfzk.TabIndex = 660
        Me.lbyfzk.Text = "应付金额:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(14, 174)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 666
        Me.Label11.Text = "单据备注:"
        '
        'ContextMenuStrip_tool
        '
        Me.ContextMenuStrip_tool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调整折扣ToolStripMenuItem, Me.调整数量ToolStripMenuItem, Me.相同商品进行合并ToolStripMenuItem, Me.ToolStripMenuItem1, Me.将当前记录保存ToolStripMenuItem, Me.读回保存的记录ToolStripMenuItem, Me.ToolStripMenuItem2, Me.复制商品与单据到mdb文件ToolStripMenuItem, Me.从mdb文件导入商品与单据ToolStripMenuItem, Me.从Excel文件导入商品与单据, Me.从Excel文件导入商品信息数量折扣金研ToolStripMenuItem, Me.ToolStripMenuItem3, Me.批量更改商品档案ToolStripMenuItem, Me.ToolStripMenuItem5, Me.将有图片的商品勾选ToolStripMenuItem})
        Me.ContextMenuStrip_tool.Name = "ContextMenuStrip_tool"
        Me.ContextMenuStrip_tool.Size = New System.Drawing.Size(304, 292)
        '
        '调整折扣ToolStripMenuItem
        '
        Me.调整折扣ToolStripMenuItem.Name = "调整折扣ToolStripMenuItem"
        Me.调整折扣ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.调整折扣ToolStripMenuItem.Text = "调整折扣"
        '
        '调整数量ToolStripMenuItem
        '
        Me.调整数量ToolStripMenuItem.Name = "调整数量ToolStripMenuItem"
        Me.调整数量ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.调整数量ToolStripMenuItem.Text = "调整数量"
        '
        '相同商品进行合并ToolStripMenuItem
        '
        Me.相同商品进行合并ToolStripMenuItem.Name = "相同商品进行合并ToolStripMenuItem"
        Me.相同商品进行合并ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.相同商品进行合并ToolStripMenuItem.Text = "相同商品进行合并"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(300, 6)
        '
        '将当前记录保存ToolStripMenuItem
        '
        Me.将当前记录保存ToolStripMenuItem.Name = "将当前记录保存ToolStripMenuItem"
        Me.将当前记录保存ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.将当前记录保存ToolStripMenuItem.Text = "将当前记录保存"
        '
        '读回保存的记录ToolStripMenuItem
        '
        Me.读回保存的记录ToolStripMenuItem.Name = "读回保存的记录ToolStripMenuItem"
        Me.读回保存的记录ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.读回保存的记录ToolStripMenuItem.Text = "读回保存的记录"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(300, 6)
        '
        '复制商品与单据到mdb文件ToolStripMenuItem
        '
        Me.复制商品与单据到mdb文件ToolStripMenuItem.Name = "复制商品与单据到mdb文件ToolStripMenuItem"
        Me.复制商品与单据到mdb文件ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.复制商品与单据到mdb文件ToolStripMenuItem.Text = "复制商品与单据到mdb文件"
        '
        '从mdb文件导入商品与单据ToolStripMenuItem
        '
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Name = "从mdb文件导入商品与单据ToolStripMenuItem"
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.从mdb文件导入商品与单据ToolStripMenuItem.Text = "从mdb文件导入商品与单据"
        '
        '从Excel文件导入商品与单据
        '
        Me.从Excel文件导入商品与单据.Name = "从Excel文件导入商品与单据"
        Me.从Excel文件导入商品与单据.Size = New System.Drawing.Size(303, 22)
        Me.从Excel文件导入商品与单据.Text = "从Excel文件导入商品信息\数量\折扣"
        '
        '从Excel文件导入商品信息数量折扣金研ToolStripMenuItem
        '
        Me.从Excel文件导入商品信息数量折扣金研ToolStripMenuItem.Name = "从Excel文件导入商品信息数量折扣金研ToolStripMenuItem"
        Me.从Excel文件导入商品信息数量折扣金研ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.从Excel文件导入商品信息数量折扣金研ToolStripMenuItem.Text = "从Excel文件导入商品信息\数量\折扣(bridavia)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(300, 6)
        '
        '批量更改商品档案ToolStripMenuItem
        '
        Me.批量更改商品档案ToolStripMenuItem.Name = "批量更改商品档案ToolStripMenuItem"
        Me.批量更改商品档案ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.批量更改商品档案ToolStripMenuItem.Text = "批量更改商品档案"
        '
        'ContextMenuStrip_Look
        '
        Me.ContextMenuStrip_Look.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看本单的操作记录ToolStripMenuItem, Me.查看本单的结算记录ToolStripMenuItem, Me.ToolStripMenuItem4, Me.显示商品的存放库位信息ToolStripMenuItem})
        Me.ContextMenuStrip_Look.Name = "ContextMenuStrip_Look"
        Me.ContextMenuStrip_Look.Size = New System.Drawing.Size(209, 76)
        '
        '查看本单的操作记录ToolStripMenuItem
        '
        Me.查看本单的操作记录ToolStripMenuItem.Name = "查看本单的操作记录ToolStripMenuItem"
        Me.查看本单的操作记录ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.查看本单的操作记录ToolStripMenuItem.Text = "查看本单的操作记录"
        '
        '查看本单的结算记录ToolStripMenuItem
        '
        Me.查看本单的结算记录ToolStripMenuItem.Name = "查看本单的结算记录ToolStripMenuItem"
        Me.查看本单的结算记录ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.查看本单的结算记录ToolStripMenuItem.Text = "查看本单的结算记录"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(205, 6)
        '
        '显示商品的存放库位信息ToolStripMenuItem
        '
        Me.显示商品的存放库位信息ToolStripMenuItem.Name = "显示商品的存放库位信息ToolStripMenuItem"
        Me.显示商品的存放库位信息ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.显示商品的存放库位信息ToolStripMenuItem.Text = "显示商品的存放库位信息"
        '
        'ContextMenuStrip_jhjr
        '
        Me.ContextMenuStrip_jhjr.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看供应商ToolStripMenuItem})
        Me.ContextMenuStrip_jhjr.Name = "ContextMenuStrip_xsjr"
        Me.ContextMenuStrip_jhjr.Size = New System.Drawing.Size(137, 26)
        '
        '查看供应商ToolStripMenuItem
        '
        Me.查看供应商ToolStripMenuItem.Name = "查看供应商ToolStripMenuItem"
        Me.查看供应商ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.查看供应商ToolStripMenuItem.Text = "查看供应商"
        '
        'ContextMenuStrip_disp_history
        '
        Me.ContextMenuStrip_disp_history.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示进货历史ToolStripMenuItem, Me.显示对象ToolStripMenuItem, Me.显示方式ToolStripMenuItem})
        Me.ContextMenuStrip_disp_history.Name = "ContextMenuStrip_disp_history"
        Me.ContextMenuStrip_disp_history.Size = New System.Drawing.Size(149, 70)
        '
        '显示进货历史ToolStripMenuItem
        '
        Me.显示进货历史ToolStripMenuItem.Name = "显示进货历史ToolStripMenuItem"
        Me.显示进货历史ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.显示进货历史ToolStripMenuItem.Text = "显示进货历史"
        '
        '显示对象ToolStripMenuItem
        '
        Me.显示对象ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.进货历史_所有供应商ToolStripMenuItem, Me.进货历史_只显示当前供应商ToolStripMenuItem})
        Me.显示对象ToolStripMenuItem.Name = "显示对象ToolStripMenuItem"
        Me.显示对象ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.显示对象ToolStripMenuItem.Text = "显示对象"
        '
        '进货历史_所有供应商ToolStripMenuItem
        '
        Me.进货历史_所有供应商ToolStripMenuItem.Name = "进货历史_所有供应商ToolStripMenuItem"
        Me.进货历史_所有供应商ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.进货历史_所有供应商ToolStripMenuItem.Text = "所有供应商"
        '
        '进货历史_只显示当前供应商ToolStripMenuItem
        '
        Me.进货历史_只显示当前供应商ToolStripMenuItem.Name = "进货历史_只显示当前供应商ToolStripMenuItem"
        Me.进货历史_只显示当前供应商ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.进货历史_只显示当前供应商ToolStripMenuItem.Text = "只显示当前供应商"
        '
        '显示方式ToolStripMenuItem
        '
        Me.显示方式ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.进货历史_汇总ToolStripMenuItem, Me.进货历史_明细ToolStripMenuItem})
        Me.显示方式ToolStripMenuItem.Name = "显示方式ToolStripMenuItem"
        Me.显示方式ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.显示方式ToolStripMenuItem.Text = "显示方式"
        '
        '进货历史_汇总ToolStripMenuItem
        '
        Me.进货历史_汇总ToolStripMenuItem.Name = "进货历史_汇总ToolStripMenuItem"
        Me.进货历史_汇总ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.进货历史_汇总ToolStripMenuItem.Text = "汇总"
        '
        '进货历史_明细ToolStripMenuItem
        '
        Me.进货历史_明细ToolStripMenuItem.Name = "进货历史_明细ToolStripMenuItem"
        Me.进货历史_明细ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.进货历史_明细ToolStripMenuItem.Text = "明细"
        '
        'UC_input_key1
        '
        Me.UC_input_key1.BackColor = System.Drawing.Color.Silver
        Me.UC_input_key1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UC_input_key1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_input_key1.Location = New System.Drawing.Point(0, 348)
        Me.UC_input_key1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_input_key1.Name = "UC_input_key1"
        Me.UC_input_key1.Set_Dwbh = Nothing
        Me.UC_input_key1.Set_Th_Flag = False
        Me.UC_input_key1.Size = New System.Drawing.Size(1049, 83)
        Me.UC_input_key1.TabIndex = 1
        '
        'UC_ywdj_pic_list1
        '
        Me.UC_ywdj_pic_list1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_ywdj_pic_list1.Location = New System.Drawing.Point(0, 310)
        Me.UC_ywdj_pic_list1.Name = "UC_ywdj_pic_list1"
        Me.UC_ywdj_pic_list1.Size = New System.Drawing.Size(1049, 38)
        Me.UC_ywdj_pic_list1.TabIndex = 0
        Me.UC_ywdj_pic_list1.Visible = False
        Me.UC_ywdj_pic_list1.Work_db_flag = False
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(300, 6)
        '
        '将有图片的商品勾选ToolStripMenuItem
        '
        Me.将有图片的商品勾选ToolStripMenuItem.Name = "将有图片的商品勾选ToolStripMenuItem"
        Me.将有图片的商品勾选ToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.将有图片的商品勾选ToolStripMenuItem.Text = "将有图片的商品勾选"
        '
        'Frmjh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1049, 838)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.UC_input_key1)
        Me.Controls.Add(Me.UC_ywdj_pic_list1)
        Me.Controls.Add(Me.pan_maininfo)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.KeyPreview = True
        Me.Name = "Frmjh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pan_maininfo.ResumeLayout(False)
        Me.Panrec.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvdocjginfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvjhjr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ContextMenuStrip_tool.ResumeLayout(False)
        Me.ContextMenuStrip_Look.ResumeLayout(False)
        Me.ContextMenuStrip_jhjr.ResumeLayout(False)
        Me.ContextMenuStrip_disp_history.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
