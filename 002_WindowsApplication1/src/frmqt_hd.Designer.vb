<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_hd
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.LBmain = New System.Windows.Forms.Label()
		Me.Pan_btn = New System.Windows.Forms.Panel()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.Btnclose = New System.Windows.Forms.Button()
		Me.BtnHelp = New System.Windows.Forms.Button()
		Me.BtnDgvSet = New System.Windows.Forms.Button()
		Me.BtnPrn = New System.Windows.Forms.Button()
		Me.Btnfind = New System.Windows.Forms.Button()
		Me.lbcurhdtype = New System.Windows.Forms.Label()
		Me.Panmain = New System.Windows.Forms.Panel()
		Me.读回保存的记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContextMenuStrip_KH = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.查看客户信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.新增客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.更改客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.将当前记录保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DGV = New System.Windows.Forms.DataGridView()
		Me.相同商品进行合并ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContextMenuStrip_tool = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.调整折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.opthd_kbxs = New System.Windows.Forms.RadioButton()
		Me.opthd_mjzk = New System.Windows.Forms.RadioButton()
		Me.opthd_mjje = New System.Windows.Forms.RadioButton()
		Me.opthd_gspzsp = New System.Windows.Forms.RadioButton()
		Me.btnadd = New System.Windows.Forms.Button()
		Me.btnchg = New System.Windows.Forms.Button()
		Me.btndel = New System.Windows.Forms.Button()
		Me.Panel3 = New System.Windows.Forms.Panel()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Panel6 = New System.Windows.Forms.Panel()
		Me.Panel7 = New System.Windows.Forms.Panel()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.opthd_gdzhxs = New System.Windows.Forms.RadioButton()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.opthd_rxspzh = New System.Windows.Forms.RadioButton()
		Me.Panel4 = New System.Windows.Forms.Panel()
		Me.Panel5 = New System.Windows.Forms.Panel()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.opthd_dpzk = New System.Windows.Forms.RadioButton()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.panbtn = New System.Windows.Forms.Panel()
		Me.btnsort_end = New System.Windows.Forms.Button()
		Me.btnsort_first = New System.Windows.Forms.Button()
		Me.btnsort_down = New System.Windows.Forms.Button()
		Me.btnsort_up = New System.Windows.Forms.Button()
		Me.btnhd_stop = New System.Windows.Forms.Button()
		Me.btnhd_enable = New System.Windows.Forms.Button()
		Me.Pan_btn.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.Panmain.SuspendLayout()
		Me.ContextMenuStrip_KH.SuspendLayout()
		CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ContextMenuStrip_tool.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.Panel6.SuspendLayout()
		Me.Panel4.SuspendLayout()
		Me.panbtn.SuspendLayout()
		Me.SuspendLayout()
		'
		'LBmain
		'
		Me.LBmain.AutoSize = True
		Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.LBmain.ForeColor = System.Drawing.Color.Black
		Me.LBmain.Location = New System.Drawing.Point(12, 15)
		Me.LBmain.Name = "LBmain"
		Me.LBmain.Size = New System.Drawing.Size(135, 20)
		Me.LBmain.TabIndex = 0
		Me.LBmain.Text = "零售活动定义"
		'
		'Pan_btn
		'
		Me.Pan_btn.BackColor = System.Drawing.Color.Silver
		Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Pan_btn.Controls.Add(Me.Panel1)
		Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
		Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
		Me.Pan_btn.Name = "Pan_btn"
		Me.Pan_btn.Size = New System.Drawing.Size(883, 44)
		Me.Pan_btn.TabIndex = 3
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Btnclose)
		Me.Panel1.Controls.Add(Me.BtnHelp)
		Me.Panel1.Controls.Add(Me.BtnDgvSet)
		Me.Panel1.Controls.Add(Me.BtnPrn)
		Me.Panel1.Controls.Add(Me.Btnfind)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.Panel1.Size = New System.Drawing.Size(879, 40)
		Me.Panel1.TabIndex = 0
		'
		'Btnclose
		'
		Me.Btnclose.AutoSize = True
		Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
		Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btnclose.Location = New System.Drawing.Point(316, 5)
		Me.Btnclose.Name = "Btnclose"
		Me.Btnclose.Size = New System.Drawing.Size(75, 30)
		Me.Btnclose.TabIndex = 4
		Me.Btnclose.Text = "&X 关闭"
		Me.Btnclose.UseVisualStyleBackColor = True
		'
		'BtnHelp
		'
		Me.BtnHelp.AutoSize = True
		Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
		Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnHelp.Location = New System.Drawing.Point(241, 5)
		Me.BtnHelp.Name = "BtnHelp"
		Me.BtnHelp.Size = New System.Drawing.Size(75, 30)
		Me.BtnHelp.TabIndex = 3
		Me.BtnHelp.Text = "&H 帮助"
		Me.BtnHelp.UseVisualStyleBackColor = True
		'
		'BtnDgvSet
		'
		Me.BtnDgvSet.AutoSize = True
		Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
		Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnDgvSet.Location = New System.Drawing.Point(166, 5)
		Me.BtnDgvSet.Name = "BtnDgvSet"
		Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
		Me.BtnDgvSet.TabIndex = 2
		Me.BtnDgvSet.Text = "表格设置"
		Me.BtnDgvSet.UseVisualStyleBackColor = True
		'
		'BtnPrn
		'
		Me.BtnPrn.AutoSize = True
		Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
		Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnPrn.Location = New System.Drawing.Point(79, 5)
		Me.BtnPrn.Name = "BtnPrn"
		Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
		Me.BtnPrn.TabIndex = 1
		Me.BtnPrn.Text = "&P 打印、导出"
		Me.BtnPrn.UseVisualStyleBackColor = True
		'
		'Btnfind
		'
		Me.Btnfind.AutoSize = True
		Me.Btnfind.Dock = System.Windows.Forms.DockStyle.Left
		Me.Btnfind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btnfind.Location = New System.Drawing.Point(4, 5)
		Me.Btnfind.Name = "Btnfind"
		Me.Btnfind.Size = New System.Drawing.Size(75, 30)
		Me.Btnfind.TabIndex = 0
		Me.Btnfind.Text = "&R 刷新"
		Me.Btnfind.UseVisualStyleBackColor = True
		'
		'lbcurhdtype
		'
		Me.lbcurhdtype.AutoSize = True
		Me.lbcurhdtype.Location = New System.Drawing.Point(235, 22)
		Me.lbcurhdtype.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.lbcurhdtype.Name = "lbcurhdtype"
		Me.lbcurhdtype.Size = New System.Drawing.Size(113, 12)
		Me.lbcurhdtype.TabIndex = 695
		Me.lbcurhdtype.Text = "当前选中的活动名称"
		Me.lbcurhdtype.Visible = False
		'
		'Panmain
		'
		Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Panmain.Controls.Add(Me.LBmain)
		Me.Panmain.Controls.Add(Me.lbcurhdtype)
		Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panmain.Location = New System.Drawing.Point(0, 0)
		Me.Panmain.Name = "Panmain"
		Me.Panmain.Size = New System.Drawing.Size(883, 46)
		Me.Panmain.TabIndex = 681
		'
		'读回保存的记录ToolStripMenuItem
		'
		Me.读回保存的记录ToolStripMenuItem.Name = "读回保存的记录ToolStripMenuItem"
		Me.读回保存的记录ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
		Me.读回保存的记录ToolStripMenuItem.Text = "读回保存的记录"
		'
		'ContextMenuStrip_KH
		'
		Me.ContextMenuStrip_KH.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看客户信息ToolStripMenuItem, Me.ToolStripSeparator1, Me.新增客户ToolStripMenuItem, Me.更改客户ToolStripMenuItem})
		Me.ContextMenuStrip_KH.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip_KH.Size = New System.Drawing.Size(125, 76)
		'
		'查看客户信息ToolStripMenuItem
		'
		Me.查看客户信息ToolStripMenuItem.Name = "查看客户信息ToolStripMenuItem"
		Me.查看客户信息ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.查看客户信息ToolStripMenuItem.Text = "查看客户"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(121, 6)
		'
		'新增客户ToolStripMenuItem
		'
		Me.新增客户ToolStripMenuItem.Name = "新增客户ToolStripMenuItem"
		Me.新增客户ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.新增客户ToolStripMenuItem.Text = "新增客户"
		'
		'更改客户ToolStripMenuItem
		'
		Me.更改客户ToolStripMenuItem.Name = "更改客户ToolStripMenuItem"
		Me.更改客户ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
		Me.更改客户ToolStripMenuItem.Text = "更改客户"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(169, 6)
		'
		'将当前记录保存ToolStripMenuItem
		'
		Me.将当前记录保存ToolStripMenuItem.Name = "将当前记录保存ToolStripMenuItem"
		Me.将当前记录保存ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
		Me.将当前记录保存ToolStripMenuItem.Text = "将当前记录保存"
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
		Me.DGV.Location = New System.Drawing.Point(102, 256)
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
		Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.DGV.Size = New System.Drawing.Size(781, 415)
		Me.DGV.TabIndex = 1
		'
		'相同商品进行合并ToolStripMenuItem
		'
		Me.相同商品进行合并ToolStripMenuItem.Name = "相同商品进行合并ToolStripMenuItem"
		Me.相同商品进行合并ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
		Me.相同商品进行合并ToolStripMenuItem.Text = "相同商品进行合并"
		'
		'ContextMenuStrip_tool
		'
		Me.ContextMenuStrip_tool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调整折扣ToolStripMenuItem, Me.相同商品进行合并ToolStripMenuItem, Me.ToolStripSeparator2, Me.将当前记录保存ToolStripMenuItem, Me.读回保存的记录ToolStripMenuItem})
		Me.ContextMenuStrip_tool.Name = "ContextMenuStrip_tool"
		Me.ContextMenuStrip_tool.Size = New System.Drawing.Size(173, 98)
		'
		'调整折扣ToolStripMenuItem
		'
		Me.调整折扣ToolStripMenuItem.Name = "调整折扣ToolStripMenuItem"
		Me.调整折扣ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
		Me.调整折扣ToolStripMenuItem.Text = "调整折扣"
		'
		'Panel2
		'
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel2.Location = New System.Drawing.Point(0, 90)
		Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(883, 6)
		Me.Panel2.TabIndex = 685
		'
		'opthd_kbxs
		'
		Me.opthd_kbxs.AutoSize = True
		Me.opthd_kbxs.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.opthd_kbxs.Location = New System.Drawing.Point(512, 16)
		Me.opthd_kbxs.Margin = New System.Windows.Forms.Padding(2)
		Me.opthd_kbxs.Name = "opthd_kbxs"
		Me.opthd_kbxs.Size = New System.Drawing.Size(75, 16)
		Me.opthd_kbxs.TabIndex = 2
		Me.opthd_kbxs.TabStop = True
		Me.opthd_kbxs.Text = "捆绑销售"
		Me.opthd_kbxs.UseVisualStyleBackColor = True
		'
		'opthd_mjzk
		'
		Me.opthd_mjzk.AutoSize = True
		Me.opthd_mjzk.Location = New System.Drawing.Point(361, 270)
		Me.opthd_mjzk.Margin = New System.Windows.Forms.Padding(2)
		Me.opthd_mjzk.Name = "opthd_mjzk"
		Me.opthd_mjzk.Size = New System.Drawing.Size(83, 16)
		Me.opthd_mjzk.TabIndex = 4
		Me.opthd_mjzk.TabStop = True
		Me.opthd_mjzk.Text = "满就再打折"
		Me.opthd_mjzk.UseVisualStyleBackColor = True
		Me.opthd_mjzk.Visible = False
		'
		'opthd_mjje
		'
		Me.opthd_mjje.AutoSize = True
		Me.opthd_mjje.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.opthd_mjje.Location = New System.Drawing.Point(229, 114)
		Me.opthd_mjje.Margin = New System.Windows.Forms.Padding(2)
		Me.opthd_mjje.Name = "opthd_mjje"
		Me.opthd_mjje.Size = New System.Drawing.Size(88, 16)
		Me.opthd_mjje.TabIndex = 3
		Me.opthd_mjje.TabStop = True
		Me.opthd_mjje.Text = "满就减金额"
		Me.opthd_mjje.UseVisualStyleBackColor = True
		'
		'opthd_gspzsp
		'
		Me.opthd_gspzsp.AutoSize = True
		Me.opthd_gspzsp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.opthd_gspzsp.Location = New System.Drawing.Point(336, 16)
		Me.opthd_gspzsp.Margin = New System.Windows.Forms.Padding(2)
		Me.opthd_gspzsp.Name = "opthd_gspzsp"
		Me.opthd_gspzsp.Size = New System.Drawing.Size(140, 16)
		Me.opthd_gspzsp.TabIndex = 1
		Me.opthd_gspzsp.TabStop = True
		Me.opthd_gspzsp.Text = "购指定商品赠送商品"
		Me.opthd_gspzsp.UseVisualStyleBackColor = True
		'
		'btnadd
		'
		Me.btnadd.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnadd.Location = New System.Drawing.Point(0, 0)
		Me.btnadd.Margin = New System.Windows.Forms.Padding(2)
		Me.btnadd.Name = "btnadd"
		Me.btnadd.Size = New System.Drawing.Size(102, 39)
		Me.btnadd.TabIndex = 0
		Me.btnadd.Text = "&A 新增"
		Me.btnadd.UseVisualStyleBackColor = True
		'
		'btnchg
		'
		Me.btnchg.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnchg.Location = New System.Drawing.Point(0, 39)
		Me.btnchg.Margin = New System.Windows.Forms.Padding(2)
		Me.btnchg.Name = "btnchg"
		Me.btnchg.Size = New System.Drawing.Size(102, 39)
		Me.btnchg.TabIndex = 1
		Me.btnchg.Text = "&C 更改"
		Me.btnchg.UseVisualStyleBackColor = True
		'
		'btndel
		'
		Me.btndel.Dock = System.Windows.Forms.DockStyle.Top
		Me.btndel.Location = New System.Drawing.Point(0, 78)
		Me.btndel.Margin = New System.Windows.Forms.Padding(2)
		Me.btndel.Name = "btndel"
		Me.btndel.Size = New System.Drawing.Size(102, 39)
		Me.btndel.TabIndex = 2
		Me.btndel.Text = "&D 删除"
		Me.btndel.UseVisualStyleBackColor = True
		'
		'Panel3
		'
		Me.Panel3.Controls.Add(Me.Label12)
		Me.Panel3.Controls.Add(Me.Label11)
		Me.Panel3.Controls.Add(Me.Panel6)
		Me.Panel3.Controls.Add(Me.Label1)
		Me.Panel3.Controls.Add(Me.Label9)
		Me.Panel3.Controls.Add(Me.Label5)
		Me.Panel3.Controls.Add(Me.Label4)
		Me.Panel3.Controls.Add(Me.opthd_gdzhxs)
		Me.Panel3.Controls.Add(Me.Label2)
		Me.Panel3.Controls.Add(Me.opthd_rxspzh)
		Me.Panel3.Controls.Add(Me.Panel4)
		Me.Panel3.Controls.Add(Me.Label10)
		Me.Panel3.Controls.Add(Me.Label8)
		Me.Panel3.Controls.Add(Me.Label7)
		Me.Panel3.Controls.Add(Me.opthd_dpzk)
		Me.Panel3.Controls.Add(Me.Label6)
		Me.Panel3.Controls.Add(Me.Label3)
		Me.Panel3.Controls.Add(Me.opthd_gspzsp)
		Me.Panel3.Controls.Add(Me.opthd_mjje)
		Me.Panel3.Controls.Add(Me.opthd_kbxs)
		Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel3.Location = New System.Drawing.Point(0, 96)
		Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(883, 160)
		Me.Panel3.TabIndex = 0
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.ForeColor = System.Drawing.Color.Red
		Me.Label12.Location = New System.Drawing.Point(21, 133)
		Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(809, 12)
		Me.Label12.TabIndex = 712
		Me.Label12.Text = "在结算窗口会进行自动计算减免的金额，并最终将减免金额平摊到参加活动的商品的交易折扣上，如有多个活动则会依据减免金额的从大到小依次判断。"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(323, 115)
		Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(17, 12)
		Me.Label11.TabIndex = 711
		Me.Label11.Text = "F6"
		'
		'Panel6
		'
		Me.Panel6.BackColor = System.Drawing.Color.Black
		Me.Panel6.Controls.Add(Me.Panel7)
		Me.Panel6.Location = New System.Drawing.Point(25, 106)
		Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
		Me.Panel6.Name = "Panel6"
		Me.Panel6.Size = New System.Drawing.Size(770, 1)
		Me.Panel6.TabIndex = 710
		'
		'Panel7
		'
		Me.Panel7.BackColor = System.Drawing.Color.Black
		Me.Panel7.Location = New System.Drawing.Point(0, 26)
		Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
		Me.Panel7.Name = "Panel7"
		Me.Panel7.Size = New System.Drawing.Size(770, 1)
		Me.Panel7.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(22, 114)
		Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(167, 12)
		Me.Label1.TabIndex = 709
		Me.Label1.Text = "整笔交易的活动【自动参加】:"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(334, 62)
		Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(17, 12)
		Me.Label9.TabIndex = 706
		Me.Label9.Text = "F5"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.ForeColor = System.Drawing.Color.Red
		Me.Label5.Location = New System.Drawing.Point(21, 81)
		Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(353, 12)
		Me.Label5.TabIndex = 704
		Me.Label5.Text = "在零售时录入这个活动的编号，软件会自动将对应的活动商品导入"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(22, 62)
		Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(203, 12)
		Me.Label4.TabIndex = 703
		Me.Label4.Text = "商品的活动【零售时录入组合编号】:"
		'
		'opthd_gdzhxs
		'
		Me.opthd_gdzhxs.AutoSize = True
		Me.opthd_gdzhxs.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.opthd_gdzhxs.Location = New System.Drawing.Point(229, 60)
		Me.opthd_gdzhxs.Margin = New System.Windows.Forms.Padding(2)
		Me.opthd_gdzhxs.Name = "opthd_gdzhxs"
		Me.opthd_gdzhxs.Size = New System.Drawing.Size(101, 16)
		Me.opthd_gdzhxs.TabIndex = 4
		Me.opthd_gdzhxs.TabStop = True
		Me.opthd_gdzhxs.Text = "固定组合销售"
		Me.opthd_gdzhxs.UseVisualStyleBackColor = True
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(721, 20)
		Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(17, 12)
		Me.Label2.TabIndex = 701
		Me.Label2.Text = "F4"
		'
		'opthd_rxspzh
		'
		Me.opthd_rxspzh.AutoSize = True
		Me.opthd_rxspzh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.opthd_rxspzh.Location = New System.Drawing.Point(626, 17)
		Me.opthd_rxspzh.Margin = New System.Windows.Forms.Padding(2)
		Me.opthd_rxspzh.Name = "opthd_rxspzh"
		Me.opthd_rxspzh.Size = New System.Drawing.Size(101, 16)
		Me.opthd_rxspzh.TabIndex = 3
		Me.opthd_rxspzh.TabStop = True
		Me.opthd_rxspzh.Text = "任选商品组合"
		Me.opthd_rxspzh.UseVisualStyleBackColor = True
		'
		'Panel4
		'
		Me.Panel4.BackColor = System.Drawing.Color.Black
		Me.Panel4.Controls.Add(Me.Panel5)
		Me.Panel4.Location = New System.Drawing.Point(25, 55)
		Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Size = New System.Drawing.Size(770, 1)
		Me.Panel4.TabIndex = 698
		'
		'Panel5
		'
		Me.Panel5.BackColor = System.Drawing.Color.Black
		Me.Panel5.Location = New System.Drawing.Point(0, 26)
		Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Size = New System.Drawing.Size(770, 1)
		Me.Panel5.TabIndex = 699
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.ForeColor = System.Drawing.Color.Red
		Me.Label10.Location = New System.Drawing.Point(22, 38)
		Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(785, 12)
		Me.Label10.TabIndex = 696
		Me.Label10.Text = "自动参加:是指在零售时软件会自动判断适用的活动进行优惠     如果同一个商品在多个活动中都有参加，参加活动的优先级别按 从左到右 的顺序"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Location = New System.Drawing.Point(22, 18)
		Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(143, 12)
		Me.Label8.TabIndex = 694
		Me.Label8.Text = "商品的活动【自动参加】:"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Location = New System.Drawing.Point(302, 18)
		Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(17, 12)
		Me.Label7.TabIndex = 693
		Me.Label7.Text = "F1"
		'
		'opthd_dpzk
		'
		Me.opthd_dpzk.AutoSize = True
		Me.opthd_dpzk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.opthd_dpzk.Location = New System.Drawing.Point(229, 16)
		Me.opthd_dpzk.Margin = New System.Windows.Forms.Padding(2)
		Me.opthd_dpzk.Name = "opthd_dpzk"
		Me.opthd_dpzk.Size = New System.Drawing.Size(75, 16)
		Me.opthd_dpzk.TabIndex = 0
		Me.opthd_dpzk.TabStop = True
		Me.opthd_dpzk.Text = "单品打折"
		Me.opthd_dpzk.UseVisualStyleBackColor = True
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(470, 18)
		Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(17, 12)
		Me.Label6.TabIndex = 691
		Me.Label6.Text = "F2"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(581, 18)
		Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(17, 12)
		Me.Label3.TabIndex = 688
		Me.Label3.Text = "F3"
		'
		'panbtn
		'
		Me.panbtn.Controls.Add(Me.btnsort_end)
		Me.panbtn.Controls.Add(Me.btnsort_first)
		Me.panbtn.Controls.Add(Me.btnsort_down)
		Me.panbtn.Controls.Add(Me.btnsort_up)
		Me.panbtn.Controls.Add(Me.btnhd_enable)
		Me.panbtn.Controls.Add(Me.btnhd_stop)
		Me.panbtn.Controls.Add(Me.btndel)
		Me.panbtn.Controls.Add(Me.btnchg)
		Me.panbtn.Controls.Add(Me.btnadd)
		Me.panbtn.Dock = System.Windows.Forms.DockStyle.Left
		Me.panbtn.Location = New System.Drawing.Point(0, 256)
		Me.panbtn.Margin = New System.Windows.Forms.Padding(2)
		Me.panbtn.Name = "panbtn"
		Me.panbtn.Size = New System.Drawing.Size(102, 415)
		Me.panbtn.TabIndex = 2
		'
		'btnsort_end
		'
		Me.btnsort_end.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnsort_end.Location = New System.Drawing.Point(0, 312)
		Me.btnsort_end.Margin = New System.Windows.Forms.Padding(2)
		Me.btnsort_end.Name = "btnsort_end"
		Me.btnsort_end.Size = New System.Drawing.Size(102, 39)
		Me.btnsort_end.TabIndex = 8
		Me.btnsort_end.Text = "参加顺序到尾"
		Me.btnsort_end.UseVisualStyleBackColor = True
		'
		'btnsort_first
		'
		Me.btnsort_first.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnsort_first.Location = New System.Drawing.Point(0, 273)
		Me.btnsort_first.Margin = New System.Windows.Forms.Padding(2)
		Me.btnsort_first.Name = "btnsort_first"
		Me.btnsort_first.Size = New System.Drawing.Size(102, 39)
		Me.btnsort_first.TabIndex = 7
		Me.btnsort_first.Text = "参加顺序到顶"
		Me.btnsort_first.UseVisualStyleBackColor = True
		'
		'btnsort_down
		'
		Me.btnsort_down.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnsort_down.Location = New System.Drawing.Point(0, 234)
		Me.btnsort_down.Margin = New System.Windows.Forms.Padding(2)
		Me.btnsort_down.Name = "btnsort_down"
		Me.btnsort_down.Size = New System.Drawing.Size(102, 39)
		Me.btnsort_down.TabIndex = 6
		Me.btnsort_down.Text = "参加顺序下移"
		Me.btnsort_down.UseVisualStyleBackColor = True
		'
		'btnsort_up
		'
		Me.btnsort_up.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnsort_up.Location = New System.Drawing.Point(0, 195)
		Me.btnsort_up.Margin = New System.Windows.Forms.Padding(2)
		Me.btnsort_up.Name = "btnsort_up"
		Me.btnsort_up.Size = New System.Drawing.Size(102, 39)
		Me.btnsort_up.TabIndex = 5
		Me.btnsort_up.Text = "参加顺序上移"
		Me.btnsort_up.UseVisualStyleBackColor = True
		'
		'btnhd_stop
		'
		Me.btnhd_stop.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnhd_stop.ForeColor = System.Drawing.Color.Red
		Me.btnhd_stop.Location = New System.Drawing.Point(0, 117)
		Me.btnhd_stop.Margin = New System.Windows.Forms.Padding(2)
		Me.btnhd_stop.Name = "btnhd_stop"
		Me.btnhd_stop.Size = New System.Drawing.Size(102, 39)
		Me.btnhd_stop.TabIndex = 3
		Me.btnhd_stop.Text = "活动停止"
		Me.btnhd_stop.UseVisualStyleBackColor = True
		'
		'btnhd_enable
		'
		Me.btnhd_enable.Dock = System.Windows.Forms.DockStyle.Top
		Me.btnhd_enable.ForeColor = System.Drawing.Color.Blue
		Me.btnhd_enable.Location = New System.Drawing.Point(0, 156)
		Me.btnhd_enable.Margin = New System.Windows.Forms.Padding(2)
		Me.btnhd_enable.Name = "btnhd_enable"
		Me.btnhd_enable.Size = New System.Drawing.Size(102, 39)
		Me.btnhd_enable.TabIndex = 4
		Me.btnhd_enable.Text = "活动启用"
		Me.btnhd_enable.UseVisualStyleBackColor = True
		'
		'frmqt_hd
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.CancelButton = Me.Btnclose
		Me.ClientSize = New System.Drawing.Size(883, 671)
		Me.Controls.Add(Me.DGV)
		Me.Controls.Add(Me.panbtn)
		Me.Controls.Add(Me.Panel3)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Pan_btn)
		Me.Controls.Add(Me.Panmain)
		Me.Controls.Add(Me.opthd_mjzk)
		Me.KeyPreview = True
		Me.Margin = New System.Windows.Forms.Padding(2)
		Me.Name = "frmqt_hd"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "零售活动定义"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.Pan_btn.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.Panmain.ResumeLayout(False)
		Me.Panmain.PerformLayout()
		Me.ContextMenuStrip_KH.ResumeLayout(False)
		CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ContextMenuStrip_tool.ResumeLayout(False)
		Me.Panel3.ResumeLayout(False)
		Me.Panel3.PerformLayout()
		Me.Panel6.ResumeLayout(False)
		Me.Panel4.ResumeLayout(False)
		Me.panbtn.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents 读回保存的记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_KH As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查看客户信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 新增客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更改客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 将当前记录保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents 相同商品进行合并ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_tool As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 调整折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents opthd_kbxs As System.Windows.Forms.RadioButton
    Friend WithEvents opthd_mjzk As System.Windows.Forms.RadioButton
    Friend WithEvents opthd_mjje As System.Windows.Forms.RadioButton
    Friend WithEvents opthd_gspzsp As System.Windows.Forms.RadioButton
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btnchg As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents lbcurhdtype As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents panbtn As System.Windows.Forms.Panel
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents opthd_dpzk As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents opthd_rxspzh As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents opthd_gdzhxs As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Btnfind As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnsort_end As System.Windows.Forms.Button
    Friend WithEvents btnsort_first As System.Windows.Forms.Button
    Friend WithEvents btnsort_down As System.Windows.Forms.Button
    Friend WithEvents btnsort_up As System.Windows.Forms.Button
    Friend WithEvents btnhd_enable As System.Windows.Forms.Button
    Friend WithEvents btnhd_stop As System.Windows.Forms.Button
End Class
