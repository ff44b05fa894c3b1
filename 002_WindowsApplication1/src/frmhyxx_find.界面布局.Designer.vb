Partial Class frmhyxx_find
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmhyxx_find))
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnSelect_Hy_2 = New System.Windows.Forms.Button()
        Me.BtnSelect_Hy_1 = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnLook = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btntool = New System.Windows.Forms.Button()
        Me.btnadd_mult = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TVLB = New System.Windows.Forms.TreeView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PanTv = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.nudkyjffw1 = New System.Windows.Forms.NumericUpDown()
        Me.chkkyjffw = New System.Windows.Forms.CheckBox()
        Me.nudkyjffw2 = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.nudknyefw1 = New System.Windows.Forms.NumericUpDown()
        Me.chkknyefw = New System.Windows.Forms.CheckBox()
        Me.nudknyefw2 = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lbrqlx_yinl_text = New System.Windows.Forms.Label()
        Me.cmbbj = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbnj = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbxx = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmbfwh_openid = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txttjr = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NUDwxf_out_day = New System.Windows.Forms.NumericUpDown()
        Me.chkwxf_out_day = New System.Windows.Forms.CheckBox()
        Me.cmbwxhy = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbstorename = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cmbdisp_mode = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnstate = New System.Windows.Forms.Button()
        Me.Pan_state = New System.Windows.Forms.Panel()
        Me.cmbstate_zfbfb = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbpass_check_mode = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbstate_pass = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbstate_xg = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbstate_yh = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbstate_stop = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbstate_sykyed = New System.Windows.Forms.ComboBox()
        Me.chkjfint = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbstate_tzje = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbstate_sjye = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbstate_lsqkwf = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbstate_knye = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUDsr_month_end = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NUDsr_day_end = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NUDsr_month_start = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPcreat_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPcreat_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.chkcreat_rq = New System.Windows.Forms.CheckBox()
        Me.chkfindsr = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.NUDsr_day_start = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtzjh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.CmbLb = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxTxm = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtdz = New System.Windows.Forms.TextBox()
        Me.txtdh = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtsj = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ContextMenuStripTool = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.批量更改折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改类别ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批理更改状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量修改允许消费上限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改所属门店ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改消费设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改会员的限购商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改年级ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改推荐人ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.批量使用积分ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量使用积分积分全部置0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量增加积分ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量撤消使用积分ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.补卡换卡ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量充值ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量充值_从excel导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.导入导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从excel文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从mdb文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.导出为mdb文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出为excel文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改会员卡号ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panmain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanTv.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        CType(Me.nudkyjffw1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudkyjffw2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudknyefw1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudknyefw2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDwxf_out_day, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_state.SuspendLayout()
        CType(Me.NUDsr_month_end, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDsr_day_end, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDsr_month_start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDsr_day_start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripTool.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(844, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 10
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(682, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 8
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(1037, 35)
        Me.panmain.TabIndex = 10
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员信息"
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(769, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 9
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnSelect_Hy_2
        '
        Me.BtnSelect_Hy_2.AutoSize = True
        Me.BtnSelect_Hy_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelect_Hy_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_Hy_2.Location = New System.Drawing.Point(502, 5)
        Me.BtnSelect_Hy_2.Name = "BtnSelect_Hy_2"
        Me.BtnSelect_Hy_2.Size = New System.Drawing.Size(81, 30)
        Me.BtnSelect_Hy_2.TabIndex = 6
        Me.BtnSelect_Hy_2.Text = "F3 多选会员"
        Me.BtnSelect_Hy_2.UseVisualStyleBackColor = True
        '
        'BtnSelect_Hy_1
        '
        Me.BtnSelect_Hy_1.AutoSize = True
        Me.BtnSelect_Hy_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelect_Hy_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_Hy_1.Location = New System.Drawing.Point(421, 5)
        Me.BtnSelect_Hy_1.Name = "BtnSelect_Hy_1"
        Me.BtnSelect_Hy_1.Size = New System.Drawing.Size(81, 30)
        Me.BtnSelect_Hy_1.TabIndex = 5
        Me.BtnSelect_Hy_1.Text = "F2 单选会员"
        Me.BtnSelect_Hy_1.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.AutoSize = True
        Me.BtnDel.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(340, 5)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(81, 30)
        Me.BtnDel.TabIndex = 4
        Me.BtnDel.Text = "F8 删除会员"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.AutoSize = True
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(160, 5)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(81, 30)
        Me.BtnAdd.TabIndex = 2
        Me.BtnAdd.Text = "F7 增加会员"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnLook
        '
        Me.BtnLook.AutoSize = True
        Me.BtnLook.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnLook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLook.Location = New System.Drawing.Point(79, 5)
        Me.BtnLook.Name = "BtnLook"
        Me.BtnLook.Size = New System.Drawing.Size(81, 30)
        Me.BtnLook.TabIndex = 1
        Me.BtnLook.Text = "F6 查看会员"
        Me.BtnLook.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btntool)
        Me.Panel2.Controls.Add(Me.BtnSelect_Hy_2)
        Me.Panel2.Controls.Add(Me.BtnSelect_Hy_1)
        Me.Panel2.Controls.Add(Me.BtnDel)
        Me.Panel2.Controls.Add(Me.btnadd_mult)
        Me.Panel2.Controls.Add(Me.BtnAdd)
        Me.Panel2.Controls.Add(Me.BtnLook)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(1033, 40)
        Me.Panel2.TabIndex = 0
        '
        'btntool
        '
        Me.btntool.AutoSize = True
        Me.btntool.Dock = System.Windows.Forms.DockStyle.Left
        Me.btntool.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntool.Location = New System.Drawing.Point(583, 5)
        Me.btntool.Name = "btntool"
        Me.btntool.Size = New System.Drawing.Size(99, 30)
        Me.btntool.TabIndex = 7
        Me.btntool.Text = "&T 工具、导入▼"
        Me.btntool.UseVisualStyleBackColor = True
        '
        'btnadd_mult
        '
        Me.btnadd_mult.AutoSize = True
        Me.btnadd_mult.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnadd_mult.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnadd_mult.Location = New System.Drawing.Point(241, 5)
        Me.btnadd_mult.Name = "btnadd_mult"
        Me.btnadd_mult.Size = New System.Drawing.Size(99, 30)
        Me.btnadd_mult.TabIndex = 3
        Me.btnadd_mult.Text = "&B 批量增加会员"
        Me.btnadd_mult.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "F5 查询"
        Me.BtnFind.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(164, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(873, 306)
        Me.DGV.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "(02,29).png")
        Me.ImageList1.Images.SetKeyName(1, "(05,14).png")
        '
        'TVLB
        '
        Me.TVLB.AllowDrop = True
        Me.TVLB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TVLB.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TVLB.ImageIndex = 0
        Me.TVLB.ImageList = Me.ImageList1
        Me.TVLB.Indent = 25
        Me.TVLB.ItemHeight = 22
        Me.TVLB.Location = New System.Drawing.Point(0, 0)
        Me.TVLB.Name = "TVLB"
        Me.TVLB.SelectedImageIndex = 0
        Me.TVLB.Size = New System.Drawing.Size(158, 306)
        Me.TVLB.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(158, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(6, 306)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'PanTv
        '
        Me.PanTv.Controls.Add(Me.TVLB)
        Me.PanTv.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanTv.Location = New System.Drawing.Point(0, 0)
        Me.PanTv.Name = "PanTv"
        Me.PanTv.Size = New System.Drawing.Size(158, 306)
        Me.PanTv.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Controls.Add(Me.Splitter1)
        Me.Panel4.Controls.Add(Me.PanTv)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 276)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1037, 306)
        Me.Panel4.TabIndex = 0
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1037, 44)
        Me.Pan_btn.TabIndex = 1
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.nudkyjffw1)
        Me.Pan_find.Controls.Add(Me.chkkyjffw)
        Me.Pan_find.Controls.Add(Me.nudkyjffw2)
        Me.Pan_find.Controls.Add(Me.Label38)
        Me.Pan_find.Controls.Add(Me.nudknyefw1)
        Me.Pan_find.Controls.Add(Me.chkknyefw)
        Me.Pan_find.Controls.Add(Me.nudknyefw2)
        Me.Pan_find.Controls.Add(Me.Label35)
        Me.Pan_find.Controls.Add(Me.lbrqlx_yinl_text)
        Me.Pan_find.Controls.Add(Me.cmbbj)
        Me.Pan_find.Controls.Add(Me.Label34)
        Me.Pan_find.Controls.Add(Me.cmbnj)
        Me.Pan_find.Controls.Add(Me.Label33)
        Me.Pan_find.Controls.Add(Me.cmbxx)
        Me.Pan_find.Controls.Add(Me.Label32)
        Me.Pan_find.Controls.Add(Me.Label31)
        Me.Pan_find.Controls.Add(Me.cmbfwh_openid)
        Me.Pan_find.Controls.Add(Me.Label30)
        Me.Pan_find.Controls.Add(Me.txttjr)
        Me.Pan_find.Controls.Add(Me.Label28)
        Me.Pan_find.Controls.Add(Me.NUDwxf_out_day)
        Me.Pan_find.Controls.Add(Me.chkwxf_out_day)
        Me.Pan_find.Controls.Add(Me.cmbwxhy)
        Me.Pan_find.Controls.Add(Me.Label27)
        Me.Pan_find.Controls.Add(Me.cmbstorename)
        Me.Pan_find.Controls.Add(Me.Label26)
        Me.Pan_find.Controls.Add(Me.cmbdisp_mode)
        Me.Pan_find.Controls.Add(Me.Label25)
        Me.Pan_find.Controls.Add(Me.Label24)
        Me.Pan_find.Controls.Add(Me.btnstate)
        Me.Pan_find.Controls.Add(Me.Pan_state)
        Me.Pan_find.Controls.Add(Me.NUDsr_month_end)
        Me.Pan_find.Controls.Add(Me.Label6)
        Me.Pan_find.Controls.Add(Me.NUDsr_day_end)
        Me.Pan_find.Controls.Add(Me.Label8)
        Me.Pan_find.Controls.Add(Me.Label4)
        Me.Pan_find.Controls.Add(Me.NUDsr_month_start)
        Me.Pan_find.Controls.Add(Me.Label2)
        Me.Pan_find.Controls.Add(Me.DTPcreat_rq2)
        Me.Pan_find.Controls.Add(Me.DTPcreat_rq1)
        Me.Pan_find.Controls.Add(Me.chkcreat_rq)
        Me.Pan_find.Controls.Add(Me.chkfindsr)
        Me.Pan_find.Controls.Add(Me.Label37)
        Me.Pan_find.Controls.Add(Me.NUDsr_day_start)
        Me.Pan_find.Controls.Add(Me.Label36)
        Me.Pan_find.Controls.Add(Me.txtzjh)
        Me.Pan_find.Controls.Add(Me.Label1)
        Me.Pan_find.Controls.Add(Me.txthykh)
        Me.Pan_find.Controls.Add(Me.CmbLb)
        Me.Pan_find.Controls.Add(Me.Label5)
        Me.Pan_find.Controls.Add(Me.Label10)
        Me.Pan_find.Controls.Add(Me.TxTxm)
        Me.Pan_find.Controls.Add(Me.Label7)
        Me.Pan_find.Controls.Add(Me.txtdz)
        Me.Pan_find.Controls.Add(Me.txtdh)
        Me.Pan_find.Controls.Add(Me.Label16)
        Me.Pan_find.Controls.Add(Me.Label3)
        Me.Pan_find.Controls.Add(Me.txtsj)
        Me.Pan_find.Controls.Add(Me.Label12)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1037, 197)
        Me.Pan_find.TabIndex = 0
        '
        'nudkyjffw1
        '
        Me.nudkyjffw1.Location = New System.Drawing.Point(700, 156)
        Me.nudkyjffw1.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.nudkyjffw1.Name = "nudkyjffw1"
        Me.nudkyjffw1.Size = New System.Drawing.Size(69, 21)
        Me.nudkyjffw1.TabIndex = 766
        Me.nudkyjffw1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkkyjffw
        '
        Me.chkkyjffw.AutoSize = True
        Me.chkkyjffw.Location = New System.Drawing.Point(591, 160)
        Me.chkkyjffw.Name = "chkkyjffw"
        Me.chkkyjffw.Size = New System.Drawing.Size(108, 16)
        Me.chkkyjffw.TabIndex = 768
        Me.chkkyjffw.Text = "可用积分范围："
        Me.chkkyjffw.UseVisualStyleBackColor = True
        '
        'nudkyjffw2
        '
        Me.nudkyjffw2.Location = New System.Drawing.Point(807, 156)
        Me.nudkyjffw2.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.nudkyjffw2.Name = "nudkyjffw2"
        Me.nudkyjffw2.Size = New System.Drawing.Size(69, 21)
        Me.nudkyjffw2.TabIndex = 767
        Me.nudkyjffw2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(780, 161)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(17, 12)
        Me.Label38.TabIndex = 765
        Me.Label38.Text = "到"
        '
        'nudknyefw1
        '
        Me.nudknyefw1.DecimalPlaces = 2
        Me.nudknyefw1.Location = New System.Drawing.Point(700, 128)
        Me.nudknyefw1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudknyefw1.Name = "nudknyefw1"
        Me.nudknyefw1.Size = New System.Drawing.Size(69, 21)
        Me.nudknyefw1.TabIndex = 762
        Me.nudknyefw1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkknyefw
        '
        Me.chkknyefw.AutoSize = True
        Me.chkknyefw.Location = New System.Drawing.Point(591, 132)
        Me.chkknyefw.Name = "chkknyefw"
        Me.chkknyefw.Size = New System.Drawing.Size(108, 16)
        Me.chkknyefw.TabIndex = 764
        Me.chkknyefw.Text = "卡内余额范围："
        Me.chkknyefw.UseVisualStyleBackColor = True
        '
        'nudknyefw2
        '
        Me.nudknyefw2.DecimalPlaces = 2
        Me.nudknyefw2.Location = New System.Drawing.Point(807, 128)
        Me.nudknyefw2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudknyefw2.Name = "nudknyefw2"
        Me.nudknyefw2.Size = New System.Drawing.Size(69, 21)
        Me.nudknyefw2.TabIndex = 763
        Me.nudknyefw2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(780, 133)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 12)
        Me.Label35.TabIndex = 761
        Me.Label35.Text = "到"
        '
        'lbrqlx_yinl_text
        '
        Me.lbrqlx_yinl_text.AutoSize = True
        Me.lbrqlx_yinl_text.Location = New System.Drawing.Point(73, 153)
        Me.lbrqlx_yinl_text.Name = "lbrqlx_yinl_text"
        Me.lbrqlx_yinl_text.Size = New System.Drawing.Size(203, 12)
        Me.lbrqlx_yinl_text.TabIndex = 760
        Me.lbrqlx_yinl_text.Text = "既 :【农历】从 11月5日 到 12月3日"
        '
        'cmbbj
        '
        Me.cmbbj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbbj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbj.FormattingEnabled = True
        Me.cmbbj.Location = New System.Drawing.Point(807, 66)
        Me.cmbbj.Name = "cmbbj"
        Me.cmbbj.Size = New System.Drawing.Size(138, 20)
        Me.cmbbj.TabIndex = 758
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(739, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(35, 12)
        Me.Label34.TabIndex = 759
        Me.Label34.Text = "班级:"
        '
        'cmbnj
        '
        Me.cmbnj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbnj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbnj.FormattingEnabled = True
        Me.cmbnj.Location = New System.Drawing.Point(807, 40)
        Me.cmbnj.Name = "cmbnj"
        Me.cmbnj.Size = New System.Drawing.Size(138, 20)
        Me.cmbnj.TabIndex = 756
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(739, 46)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(35, 12)
        Me.Label33.TabIndex = 757
        Me.Label33.Text = "年级:"
        '
        'cmbxx
        '
        Me.cmbxx.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbxx.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbxx.FormattingEnabled = True
        Me.cmbxx.Location = New System.Drawing.Point(807, 16)
        Me.cmbxx.Name = "cmbxx"
        Me.cmbxx.Size = New System.Drawing.Size(138, 20)
        Me.cmbxx.TabIndex = 754
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(739, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(35, 12)
        Me.Label32.TabIndex = 755
        Me.Label32.Text = "学校:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(956, 99)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 12)
        Me.Label31.TabIndex = 753
        Me.Label31.Text = "(推送消息)"
        '
        'cmbfwh_openid
        '
        Me.cmbfwh_openid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbfwh_openid.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbfwh_openid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfwh_openid.FormattingEnabled = True
        Me.cmbfwh_openid.Location = New System.Drawing.Point(807, 94)
        Me.cmbfwh_openid.Name = "cmbfwh_openid"
        Me.cmbfwh_openid.Size = New System.Drawing.Size(138, 20)
        Me.cmbfwh_openid.TabIndex = 751
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(730, 99)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 12)
        Me.Label30.TabIndex = 752
        Me.Label30.Text = "绑定公众号:"
        '
        'txttjr
        '
        Me.txttjr.Location = New System.Drawing.Point(591, 93)
        Me.txttjr.Name = "txttjr"
        Me.txttjr.Size = New System.Drawing.Size(129, 21)
        Me.txttjr.TabIndex = 744
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(514, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 12)
        Me.Label28.TabIndex = 745
        Me.Label28.Text = "推荐人卡号:"
        '
        'NUDwxf_out_day
        '
        Me.NUDwxf_out_day.Location = New System.Drawing.Point(416, 93)
        Me.NUDwxf_out_day.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDwxf_out_day.Name = "NUDwxf_out_day"
        Me.NUDwxf_out_day.Size = New System.Drawing.Size(56, 21)
        Me.NUDwxf_out_day.TabIndex = 8
        Me.NUDwxf_out_day.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDwxf_out_day.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'chkwxf_out_day
        '
        Me.chkwxf_out_day.AutoSize = True
        Me.chkwxf_out_day.Location = New System.Drawing.Point(271, 98)
        Me.chkwxf_out_day.Name = "chkwxf_out_day"
        Me.chkwxf_out_day.Size = New System.Drawing.Size(138, 16)
        Me.chkwxf_out_day.TabIndex = 7
        Me.chkwxf_out_day.Text = "超出天数未进行消费:"
        Me.chkwxf_out_day.UseVisualStyleBackColor = True
        '
        'cmbwxhy
        '
        Me.cmbwxhy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbwxhy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbwxhy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbwxhy.FormattingEnabled = True
        Me.cmbwxhy.Location = New System.Drawing.Point(591, 66)
        Me.cmbwxhy.Name = "cmbwxhy"
        Me.cmbwxhy.Size = New System.Drawing.Size(129, 20)
        Me.cmbwxhy.TabIndex = 18
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(526, 71)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 12)
        Me.Label27.TabIndex = 743
        Me.Label27.Text = "微信会员:"
        '
        'cmbstorename
        '
        Me.cmbstorename.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstorename.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstorename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstorename.FormattingEnabled = True
        Me.cmbstorename.Location = New System.Drawing.Point(591, 40)
        Me.cmbstorename.Name = "cmbstorename"
        Me.cmbstorename.Size = New System.Drawing.Size(129, 20)
        Me.cmbstorename.TabIndex = 17
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(526, 46)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 12)
        Me.Label26.TabIndex = 741
        Me.Label26.Text = "所属门店:"
        '
        'cmbdisp_mode
        '
        Me.cmbdisp_mode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdisp_mode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdisp_mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdisp_mode.FormattingEnabled = True
        Me.cmbdisp_mode.Location = New System.Drawing.Point(591, 15)
        Me.cmbdisp_mode.Name = "cmbdisp_mode"
        Me.cmbdisp_mode.Size = New System.Drawing.Size(129, 20)
        Me.cmbdisp_mode.TabIndex = 16
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(526, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 12)
        Me.Label25.TabIndex = 739
        Me.Label25.Text = "显示方式:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(229, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(17, 12)
        Me.Label24.TabIndex = 737
        Me.Label24.Text = "F1"
        '
        'btnstate
        '
        Me.btnstate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnstate.Font = New System.Drawing.Font("宋体", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnstate.Location = New System.Drawing.Point(507, 172)
        Me.btnstate.Margin = New System.Windows.Forms.Padding(2)
        Me.btnstate.Name = "btnstate"
        Me.btnstate.Size = New System.Drawing.Size(19, 18)
        Me.btnstate.TabIndex = 15
        Me.btnstate.Text = "▼"
        Me.btnstate.UseVisualStyleBackColor = True
        '
        'Pan_state
        '
        Me.Pan_state.Controls.Add(Me.cmbstate_zfbfb)
        Me.Pan_state.Controls.Add(Me.Label29)
        Me.Pan_state.Controls.Add(Me.cmbpass_check_mode)
        Me.Pan_state.Controls.Add(Me.Label23)
        Me.Pan_state.Controls.Add(Me.cmbstate_pass)
        Me.Pan_state.Controls.Add(Me.Label22)
        Me.Pan_state.Controls.Add(Me.Label21)
        Me.Pan_state.Controls.Add(Me.Label20)
        Me.Pan_state.Controls.Add(Me.cmbstate_xg)
        Me.Pan_state.Controls.Add(Me.Label18)
        Me.Pan_state.Controls.Add(Me.cmbstate_yh)
        Me.Pan_state.Controls.Add(Me.Label19)
        Me.Pan_state.Controls.Add(Me.cmbstate_stop)
        Me.Pan_state.Controls.Add(Me.Label17)
        Me.Pan_state.Controls.Add(Me.cmbstate_sykyed)
        Me.Pan_state.Controls.Add(Me.chkjfint)
        Me.Pan_state.Controls.Add(Me.Label15)
        Me.Pan_state.Controls.Add(Me.cmbstate_tzje)
        Me.Pan_state.Controls.Add(Me.Label13)
        Me.Pan_state.Controls.Add(Me.cmbstate_sjye)
        Me.Pan_state.Controls.Add(Me.Label14)
        Me.Pan_state.Controls.Add(Me.cmbstate_lsqkwf)
        Me.Pan_state.Controls.Add(Me.Label11)
        Me.Pan_state.Controls.Add(Me.cmbstate_knye)
        Me.Pan_state.Controls.Add(Me.Label9)
        Me.Pan_state.Location = New System.Drawing.Point(6, 196)
        Me.Pan_state.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_state.Name = "Pan_state"
        Me.Pan_state.Size = New System.Drawing.Size(761, 134)
        Me.Pan_state.TabIndex = 13
        '
        'cmbstate_zfbfb
        '
        Me.cmbstate_zfbfb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_zfbfb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_zfbfb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_zfbfb.FormattingEnabled = True
        Me.cmbstate_zfbfb.Location = New System.Drawing.Point(614, 88)
        Me.cmbstate_zfbfb.Name = "cmbstate_zfbfb"
        Me.cmbstate_zfbfb.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_zfbfb.TabIndex = 755
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(502, 94)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(107, 12)
        Me.Label29.TabIndex = 756
        Me.Label29.Text = "设有限制支付比率:"
        '
        'cmbpass_check_mode
        '
        Me.cmbpass_check_mode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbpass_check_mode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbpass_check_mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbpass_check_mode.FormattingEnabled = True
        Me.cmbpass_check_mode.Location = New System.Drawing.Point(367, 86)
        Me.cmbpass_check_mode.Name = "cmbpass_check_mode"
        Me.cmbpass_check_mode.Size = New System.Drawing.Size(113, 20)
        Me.cmbpass_check_mode.TabIndex = 6
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(262, 93)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(83, 12)
        Me.Label23.TabIndex = 754
        Me.Label23.Text = "消费验证方式:"
        '
        'cmbstate_pass
        '
        Me.cmbstate_pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_pass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_pass.FormattingEnabled = True
        Me.cmbstate_pass.Location = New System.Drawing.Point(367, 62)
        Me.cmbstate_pass.Name = "cmbstate_pass"
        Me.cmbstate_pass.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_pass.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(262, 68)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 12)
        Me.Label22.TabIndex = 752
        Me.Label22.Text = "设有消费密码:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(29, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(257, 12)
        Me.Label21.TabIndex = 750
        Me.Label21.Text = "剩余可用额度 = 实际余额 + 允话透支消费上限"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(29, 90)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(209, 12)
        Me.Label20.TabIndex = 749
        Me.Label20.Text = "实际余额 = 卡内余额 - 零售欠款未付"
        '
        'cmbstate_xg
        '
        Me.cmbstate_xg.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_xg.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_xg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_xg.FormattingEnabled = True
        Me.cmbstate_xg.Location = New System.Drawing.Point(614, 62)
        Me.cmbstate_xg.Name = "cmbstate_xg"
        Me.cmbstate_xg.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_xg.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(526, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 12)
        Me.Label18.TabIndex = 748
        Me.Label18.Text = "设有限购商品:"
        '
        'cmbstate_yh
        '
        Me.cmbstate_yh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_yh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_yh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_yh.FormattingEnabled = True
        Me.cmbstate_yh.Location = New System.Drawing.Point(614, 37)
        Me.cmbstate_yh.Name = "cmbstate_yh"
        Me.cmbstate_yh.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_yh.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(526, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 12)
        Me.Label19.TabIndex = 746
        Me.Label19.Text = "享受会员优惠:"
        '
        'cmbstate_stop
        '
        Me.cmbstate_stop.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_stop.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_stop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_stop.FormattingEnabled = True
        Me.cmbstate_stop.Location = New System.Drawing.Point(614, 12)
        Me.cmbstate_stop.Name = "cmbstate_stop"
        Me.cmbstate_stop.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_stop.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(526, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 744
        Me.Label17.Text = "停用会员:"
        '
        'cmbstate_sykyed
        '
        Me.cmbstate_sykyed.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_sykyed.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_sykyed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_sykyed.FormattingEnabled = True
        Me.cmbstate_sykyed.Location = New System.Drawing.Point(367, 37)
        Me.cmbstate_sykyed.Name = "cmbstate_sykyed"
        Me.cmbstate_sykyed.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_sykyed.TabIndex = 4
        '
        'chkjfint
        '
        Me.chkjfint.AutoSize = True
        Me.chkjfint.Location = New System.Drawing.Point(367, 113)
        Me.chkjfint.Name = "chkjfint"
        Me.chkjfint.Size = New System.Drawing.Size(72, 16)
        Me.chkjfint.TabIndex = 10
        Me.chkjfint.Text = "积分取整"
        Me.chkjfint.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(262, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 12)
        Me.Label15.TabIndex = 742
        Me.Label15.Text = "剩余可用额度:"
        '
        'cmbstate_tzje
        '
        Me.cmbstate_tzje.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_tzje.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_tzje.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_tzje.FormattingEnabled = True
        Me.cmbstate_tzje.Location = New System.Drawing.Point(367, 12)
        Me.cmbstate_tzje.Name = "cmbstate_tzje"
        Me.cmbstate_tzje.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_tzje.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(262, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 12)
        Me.Label13.TabIndex = 740
        Me.Label13.Text = "允话透支消费上限:"
        '
        'cmbstate_sjye
        '
        Me.cmbstate_sjye.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_sjye.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_sjye.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_sjye.FormattingEnabled = True
        Me.cmbstate_sjye.Location = New System.Drawing.Point(114, 62)
        Me.cmbstate_sjye.Name = "cmbstate_sjye"
        Me.cmbstate_sjye.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_sjye.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(29, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 738
        Me.Label14.Text = "实际余额:"
        '
        'cmbstate_lsqkwf
        '
        Me.cmbstate_lsqkwf.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_lsqkwf.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_lsqkwf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_lsqkwf.FormattingEnabled = True
        Me.cmbstate_lsqkwf.Location = New System.Drawing.Point(114, 37)
        Me.cmbstate_lsqkwf.Name = "cmbstate_lsqkwf"
        Me.cmbstate_lsqkwf.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_lsqkwf.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(29, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 12)
        Me.Label11.TabIndex = 736
        Me.Label11.Text = "零售欠款未付:"
        '
        'cmbstate_knye
        '
        Me.cmbstate_knye.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_knye.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_knye.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_knye.FormattingEnabled = True
        Me.cmbstate_knye.Location = New System.Drawing.Point(114, 12)
        Me.cmbstate_knye.Name = "cmbstate_knye"
        Me.cmbstate_knye.Size = New System.Drawing.Size(113, 20)
        Me.cmbstate_knye.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(29, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 734
        Me.Label9.Text = "卡内余额:"
        '
        'NUDsr_month_end
        '
        Me.NUDsr_month_end.Location = New System.Drawing.Point(358, 125)
        Me.NUDsr_month_end.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NUDsr_month_end.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDsr_month_end.Name = "NUDsr_month_end"
        Me.NUDsr_month_end.Size = New System.Drawing.Size(44, 21)
        Me.NUDsr_month_end.TabIndex = 11
        Me.NUDsr_month_end.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDsr_month_end.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(486, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 730
        Me.Label6.Text = "日"
        '
        'NUDsr_day_end
        '
        Me.NUDsr_day_end.Location = New System.Drawing.Point(436, 125)
        Me.NUDsr_day_end.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NUDsr_day_end.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDsr_day_end.Name = "NUDsr_day_end"
        Me.NUDsr_day_end.Size = New System.Drawing.Size(44, 21)
        Me.NUDsr_day_end.TabIndex = 12
        Me.NUDsr_day_end.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDsr_day_end.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(410, 132)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 729
        Me.Label8.Text = "月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(332, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 726
        Me.Label4.Text = "到"
        '
        'NUDsr_month_start
        '
        Me.NUDsr_month_start.Location = New System.Drawing.Point(172, 125)
        Me.NUDsr_month_start.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NUDsr_month_start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDsr_month_start.Name = "NUDsr_month_start"
        Me.NUDsr_month_start.Size = New System.Drawing.Size(44, 21)
        Me.NUDsr_month_start.TabIndex = 9
        Me.NUDsr_month_start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDsr_month_start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 725
        Me.Label2.Text = "到"
        '
        'DTPcreat_rq2
        '
        Me.DTPcreat_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPcreat_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPcreat_rq2.Location = New System.Drawing.Point(316, 170)
        Me.DTPcreat_rq2.Name = "DTPcreat_rq2"
        Me.DTPcreat_rq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPcreat_rq2.TabIndex = 14
        '
        'DTPcreat_rq1
        '
        Me.DTPcreat_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPcreat_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPcreat_rq1.Location = New System.Drawing.Point(130, 170)
        Me.DTPcreat_rq1.Name = "DTPcreat_rq1"
        Me.DTPcreat_rq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPcreat_rq1.TabIndex = 13
        '
        'chkcreat_rq
        '
        Me.chkcreat_rq.AutoSize = True
        Me.chkcreat_rq.Location = New System.Drawing.Point(21, 175)
        Me.chkcreat_rq.Name = "chkcreat_rq"
        Me.chkcreat_rq.Size = New System.Drawing.Size(96, 16)
        Me.chkcreat_rq.TabIndex = 722
        Me.chkcreat_rq.Text = "建卡日期: 从"
        Me.chkcreat_rq.UseVisualStyleBackColor = True
        '
        'chkfindsr
        '
        Me.chkfindsr.AutoSize = True
        Me.chkfindsr.Location = New System.Drawing.Point(21, 132)
        Me.chkfindsr.Name = "chkfindsr"
        Me.chkfindsr.Size = New System.Drawing.Size(144, 16)
        Me.chkfindsr.TabIndex = 721
        Me.chkfindsr.Text = "出生日期: 【阳历】从"
        Me.chkfindsr.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(300, 132)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 12)
        Me.Label37.TabIndex = 711
        Me.Label37.Text = "日"
        '
        'NUDsr_day_start
        '
        Me.NUDsr_day_start.Location = New System.Drawing.Point(250, 125)
        Me.NUDsr_day_start.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NUDsr_day_start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDsr_day_start.Name = "NUDsr_day_start"
        Me.NUDsr_day_start.Size = New System.Drawing.Size(44, 21)
        Me.NUDsr_day_start.TabIndex = 10
        Me.NUDsr_day_start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDsr_day_start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(224, 132)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 12)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "月"
        '
        'txtzjh
        '
        Me.txtzjh.Location = New System.Drawing.Point(105, 67)
        Me.txtzjh.Name = "txtzjh"
        Me.txtzjh.Size = New System.Drawing.Size(138, 21)
        Me.txtzjh.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 686
        Me.Label1.Text = "会员卡号:"
        '
        'txthykh
        '
        Me.txthykh.Location = New System.Drawing.Point(105, 14)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(119, 21)
        Me.txthykh.TabIndex = 0
        '
        'CmbLb
        '
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(336, 70)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(138, 20)
        Me.CmbLb.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(268, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 696
        Me.Label5.Text = "会员类别:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(60, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 698
        Me.Label10.Text = "姓名:"
        '
        'TxTxm
        '
        Me.TxTxm.Location = New System.Drawing.Point(105, 40)
        Me.TxTxm.Name = "TxTxm"
        Me.TxTxm.Size = New System.Drawing.Size(138, 21)
        Me.TxTxm.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 699
        Me.Label7.Text = "证件号码:"
        '
        'txtdz
        '
        Me.txtdz.Location = New System.Drawing.Point(105, 96)
        Me.txtdz.Name = "txtdz"
        Me.txtdz.Size = New System.Drawing.Size(138, 21)
        Me.txtdz.TabIndex = 6
        '
        'txtdh
        '
        Me.txtdh.Location = New System.Drawing.Point(336, 14)
        Me.txtdh.Name = "txtdh"
        Me.txtdh.Size = New System.Drawing.Size(138, 21)
        Me.txtdh.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(38, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 701
        Me.Label16.Text = "联系地址:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(268, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 693
        Me.Label3.Text = "联系电话:"
        '
        'txtsj
        '
        Me.txtsj.Location = New System.Drawing.Point(336, 40)
        Me.txtsj.Name = "txtsj"
        Me.txtsj.Size = New System.Drawing.Size(138, 21)
        Me.txtsj.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(268, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 700
        Me.Label12.Text = "手机号码:"
        '
        'ContextMenuStripTool
        '
        Me.ContextMenuStripTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.批量更改会员卡号ToolStripMenuItem, Me.批量更改折扣ToolStripMenuItem, Me.批量更改类别ToolStripMenuItem, Me.批理更改状态ToolStripMenuItem, Me.批量修改允许消费上限ToolStripMenuItem, Me.批量更改所属门店ToolStripMenuItem, Me.批量更改消费设置ToolStripMenuItem, Me.批量更改会员的限购商品ToolStripMenuItem, Me.批量更改年级ToolStripMenuItem, Me.批量更改推荐人ToolStripMenuItem5, Me.ToolStripMenuItem1, Me.批量使用积分ToolStripMenuItem, Me.批量使用积分积分全部置0ToolStripMenuItem, Me.批量增加积分ToolStripMenuItem, Me.批量撤消使用积分ToolStripMenuItem, Me.ToolStripMenuItem2, Me.补卡换卡ToolStripMenuItem, Me.批量充值ToolStripMenuItem, Me.批量充值_从excel导入ToolStripMenuItem, Me.ToolStripMenuItem4, Me.导入导出ToolStripMenuItem})
        Me.ContextMenuStripTool.Name = "ContextMenuStripTool"
        Me.ContextMenuStripTool.Size = New System.Drawing.Size(221, 440)
        '
        '批量更改折扣ToolStripMenuItem
        '
        Me.批量更改折扣ToolStripMenuItem.Name = "批量更改折扣ToolStripMenuItem"
        Me.批量更改折扣ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量更改折扣ToolStripMenuItem.Text = "批量更改折扣"
        '
        '批量更改类别ToolStripMenuItem
        '
        Me.批量更改类别ToolStripMenuItem.Name = "批量更改类别ToolStripMenuItem"
        Me.批量更改类别ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量更改类别ToolStripMenuItem.Text = "批量更改类别"
        '
        '批理更改状态ToolStripMenuItem
        '
        Me.批理更改状态ToolStripMenuItem.Name = "批理更改状态ToolStripMenuItem"
        Me.批理更改状态ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批理更改状态ToolStripMenuItem.Text = "批理更改状态"
        '
        '批量修改允许消费上限ToolStripMenuItem
        '
        Me.批量修改允许消费上限ToolStripMenuItem.Name = "批量修改允许消费上限ToolStripMenuItem"
        Me.批量修改允许消费上限ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量修改允许消费上限ToolStripMenuItem.Text = "批量修改【允许消费上限】"
        '
        '批量更改所属门店ToolStripMenuItem
        '
        Me.批量更改所属门店ToolStripMenuItem.Name = "批量更改所属门店ToolStripMenuItem"
        Me.批量更改所属门店ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量更改所属门店ToolStripMenuItem.Text = "批量更改所属门店"
        '
        '批量更改消费设置ToolStripMenuItem
        '
        Me.批量更改消费设置ToolStripMenuItem.Name = "批量更改消费设置ToolStripMenuItem"
        Me.批量更改消费设置ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量更改消费设置ToolStripMenuItem.Text = "批量更改消费设置"
        '
        '批量更改会员的限购商品ToolStripMenuItem
        '
        Me.批量更改会员的限购商品ToolStripMenuItem.Name = "批量更改会员的限购商品ToolStripMenuItem"
        Me.批量更改会员的限购商品ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量更改会员的限购商品ToolStripMenuItem.Text = "批量更改会员的限购商品"
        '
        '批量更改年级ToolStripMenuItem
        '
        Me.批量更改年级ToolStripMenuItem.Name = "批量更改年级ToolStripMenuItem"
        Me.批量更改年级ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量更改年级ToolStripMenuItem.Text = "批量更改年级"
        '
        '批量更改推荐人ToolStripMenuItem5
        '
        Me.批量更改推荐人ToolStripMenuItem5.Name = "批量更改推荐人ToolStripMenuItem5"
        Me.批量更改推荐人ToolStripMenuItem5.Size = New System.Drawing.Size(220, 22)
        Me.批量更改推荐人ToolStripMenuItem5.Text = "批量更改推荐人"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(217, 6)
        '
        '批量使用积分ToolStripMenuItem
        '
        Me.批量使用积分ToolStripMenuItem.Name = "批量使用积分ToolStripMenuItem"
        Me.批量使用积分ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量使用积分ToolStripMenuItem.Text = "批量使用积分"
        '
        '批量使用积分积分全部置0ToolStripMenuItem
        '
        Me.批量使用积分积分全部置0ToolStripMenuItem.Name = "批量使用积分积分全部置0ToolStripMenuItem"
        Me.批量使用积分积分全部置0ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量使用积分积分全部置0ToolStripMenuItem.Text = "批量使用积分_积分全部置0"
        '
        '批量增加积分ToolStripMenuItem
        '
        Me.批量增加积分ToolStripMenuItem.Name = "批量增加积分ToolStripMenuItem"
        Me.批量增加积分ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量增加积分ToolStripMenuItem.Text = "批量增加积分"
        '
        '批量撤消使用积分ToolStripMenuItem
        '
        Me.批量撤消使用积分ToolStripMenuItem.Name = "批量撤消使用积分ToolStripMenuItem"
        Me.批量撤消使用积分ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量撤消使用积分ToolStripMenuItem.Text = "批量撤消使用积分"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(217, 6)
        '
        '补卡换卡ToolStripMenuItem
        '
        Me.补卡换卡ToolStripMenuItem.Name = "补卡换卡ToolStripMenuItem"
        Me.补卡换卡ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.补卡换卡ToolStripMenuItem.Text = "补卡、换卡"
        '
        '批量充值ToolStripMenuItem
        '
        Me.批量充值ToolStripMenuItem.Name = "批量充值ToolStripMenuItem"
        Me.批量充值ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量充值ToolStripMenuItem.Text = "批量充值"
        '
        '批量充值_从excel导入ToolStripMenuItem
        '
        Me.批量充值_从excel导入ToolStripMenuItem.Name = "批量充值_从excel导入ToolStripMenuItem"
        Me.批量充值_从excel导入ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量充值_从excel导入ToolStripMenuItem.Text = "批发充值_从excel文件导入"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(217, 6)
        '
        '导入导出ToolStripMenuItem
        '
        Me.导入导出ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从excel文件导入ToolStripMenuItem, Me.从mdb文件导入ToolStripMenuItem, Me.ToolStripMenuItem3, Me.导出为mdb文件ToolStripMenuItem, Me.导出为excel文件ToolStripMenuItem})
        Me.导入导出ToolStripMenuItem.Name = "导入导出ToolStripMenuItem"
        Me.导入导出ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.导入导出ToolStripMenuItem.Text = "导入、导出"
        '
        '从excel文件导入ToolStripMenuItem
        '
        Me.从excel文件导入ToolStripMenuItem.Name = "从excel文件导入ToolStripMenuItem"
        Me.从excel文件导入ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.从excel文件导入ToolStripMenuItem.Text = "从excel文件导入会员"
        '
        '从mdb文件导入ToolStripMenuItem
        '
        Me.从mdb文件导入ToolStripMenuItem.Name = "从mdb文件导入ToolStripMenuItem"
        Me.从mdb文件导入ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.从mdb文件导入ToolStripMenuItem.Text = "从mdb文件导入会员"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(186, 6)
        '
        '导出为mdb文件ToolStripMenuItem
        '
        Me.导出为mdb文件ToolStripMenuItem.Name = "导出为mdb文件ToolStripMenuItem"
        Me.导出为mdb文件ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.导出为mdb文件ToolStripMenuItem.Text = "会员导出为mdb文件"
        '
        '导出为excel文件ToolStripMenuItem
        '
        Me.导出为excel文件ToolStripMenuItem.Name = "导出为excel文件ToolStripMenuItem"
        Me.导出为excel文件ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.导出为excel文件ToolStripMenuItem.Text = "会员导出为excel文件"
        '
        '批量更改会员卡号ToolStripMenuItem
        '
        Me.批量更改会员卡号ToolStripMenuItem.Name = "批量更改会员卡号ToolStripMenuItem"
        Me.批量更改会员卡号ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.批量更改会员卡号ToolStripMenuItem.Text = "批量更改会员卡号"
        '
        'frmhyxx_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1037, 582)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmhyxx_find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员信息"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanTv.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        CType(Me.nudkyjffw1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudkyjffw2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudknyefw1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudknyefw2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDwxf_out_day, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_state.ResumeLayout(False)
        Me.Pan_state.PerformLayout()
        CType(Me.NUDsr_month_end, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDsr_day_end, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDsr_month_start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDsr_day_start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripTool.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
