<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdjj_auto_add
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
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Optxfsplb_splb = New System.Windows.Forms.RadioButton()
        Me.Optxfsplb_All = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectallsplb = New System.Windows.Forms.Button()
        Me.dgvxfsplb = New System.Windows.Forms.DataGridView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtmc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUDje = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUDzdxfje = New System.Windows.Forms.NumericUpDown()
        Me.cmbsyfs = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtjhm = New System.Windows.Forms.TextBox()
        Me.chkonlyhy = New System.Windows.Forms.CheckBox()
        Me.txthdmc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtpZs_end = New System.Windows.Forms.DateTimePicker()
        Me.dtpZs_start = New System.Windows.Forms.DateTimePicker()
        Me.optHDSplb_splb = New System.Windows.Forms.RadioButton()
        Me.optHDSplb_all = New System.Windows.Forms.RadioButton()
        Me.dgvhdsplb = New System.Windows.Forms.DataGridView()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.nudJyje_Min = New System.Windows.Forms.NumericUpDown()
        Me.chkOnlyHy_Zs = New System.Windows.Forms.CheckBox()
        Me.nudts = New System.Windows.Forms.NumericUpDown()
        Me.DTPyxq_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPyxq_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.optyxq_mode_qx = New System.Windows.Forms.RadioButton()
        Me.optyxq_mode_ts = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkOnlyHy_MyUse = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.panhdsplb = New System.Windows.Forms.Panel()
        Me.btnhd_selectallsplb = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.optzssl_bs = New System.Windows.Forms.RadioButton()
        Me.optzssl_val = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudzssl_val = New System.Windows.Forms.NumericUpDown()
        Me.panhdstorename = New System.Windows.Forms.Panel()
        Me.btnhd_selectallstorename = New System.Windows.Forms.Button()
        Me.optHDStorename_Storename = New System.Windows.Forms.RadioButton()
        Me.optHDstorename_all = New System.Windows.Forms.RadioButton()
        Me.dgvhdstorename = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkxssp_zk_nozs = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnsale_selectallstorename = New System.Windows.Forms.Button()
        Me.optXFStorename_Storename = New System.Windows.Forms.RadioButton()
        Me.optXFstorename_all = New System.Windows.Forms.RadioButton()
        Me.dgvxfstorename = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtnext_new_jhm = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip_select = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnsale_selectallspwsclb = New System.Windows.Forms.Button()
        Me.Optxfsplb_spwsclb = New System.Windows.Forms.RadioButton()
        Me.btnhd_selectallspwsclb = New System.Windows.Forms.Button()
        Me.optHDSplb_spwsclb = New System.Windows.Forms.RadioButton()
        Me.Panel5.SuspendLayout()
        CType(Me.dgvxfsplb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvhdsplb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJyje_Min, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.panhdsplb.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.nudzssl_val, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panhdstorename.SuspendLayout()
        CType(Me.dgvhdstorename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip_select.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(880, 42)
        Me.Panel5.TabIndex = 716
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(177, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "零售交易自动赠券"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 101)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 717
        Me.Label2.Text = "赠券活动名称:"
        '
        'Optxfsplb_splb
        '
        Me.Optxfsplb_splb.AutoSize = True
        Me.Optxfsplb_splb.Location = New System.Drawing.Point(158, 23)
        Me.Optxfsplb_splb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxfsplb_splb.Name = "Optxfsplb_splb"
        Me.Optxfsplb_splb.Size = New System.Drawing.Size(167, 16)
        Me.Optxfsplb_splb.TabIndex = 12
        Me.Optxfsplb_splb.Text = "指定表格中的部分商品类别"
        Me.Optxfsplb_splb.UseVisualStyleBackColor = True
        '
        'Optxfsplb_All
        '
        Me.Optxfsplb_All.AutoSize = True
        Me.Optxfsplb_All.Checked = True
        Me.Optxfsplb_All.Location = New System.Drawing.Point(158, 3)
        Me.Optxfsplb_All.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxfsplb_All.Name = "Optxfsplb_All"
        Me.Optxfsplb_All.Size = New System.Drawing.Size(71, 16)
        Me.Optxfsplb_All.TabIndex = 11
        Me.Optxfsplb_All.TabStop = True
        Me.Optxfsplb_All.Text = "所有商品"
        Me.Optxfsplb_All.UseVisualStyleBackColor = True
        '
        'btnsale_selectallsplb
        '
        Me.btnsale_selectallsplb.AutoSize = True
        Me.btnsale_selectallsplb.Location = New System.Drawing.Point(362, 15)
        Me.btnsale_selectallsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallsplb.Name = "btnsale_selectallsplb"
        Me.btnsale_selectallsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallsplb.TabIndex = 13
        Me.btnsale_selectallsplb.Text = "选取▼"
        Me.btnsale_selectallsplb.UseVisualStyleBackColor = True
        '
        'dgvxfsplb
        '
        Me.dgvxfsplb.AllowUserToAddRows = False
        Me.dgvxfsplb.AllowUserToDeleteRows = False
        Me.dgvxfsplb.AllowUserToResizeRows = False
        Me.dgvxfsplb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvxfsplb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvxfsplb.Location = New System.Drawing.Point(158, 63)
        Me.dgvxfsplb.Name = "dgvxfsplb"
        Me.dgvxfsplb.ReadOnly = True
        Me.dgvxfsplb.RowHeadersVisible = False
        Me.dgvxfsplb.RowTemplate.Height = 23
        Me.dgvxfsplb.Size = New System.Drawing.Size(258, 116)
        Me.dgvxfsplb.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(143, 12)
        Me.Label12.TabIndex = 799
        Me.Label12.Text = "可用此券消费结算的商品:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(100, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 798
        Me.Label5.Text = "券名称:"
        '
        'txtmc
        '
        Me.txtmc.Location = New System.Drawing.Point(158, 22)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(223, 21)
        Me.txtmc.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(100, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 796
        Me.Label9.Text = "券金额:"
        '
        'NUDje
        '
        Me.NUDje.DecimalPlaces = 2
        Me.NUDje.Location = New System.Drawing.Point(158, 77)
        Me.NUDje.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDje.Name = "NUDje"
        Me.NUDje.Size = New System.Drawing.Size(92, 21)
        Me.NUDje.TabIndex = 3
        Me.NUDje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 139)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 12)
        Me.Label8.TabIndex = 795
        Me.Label8.Text = "使用券要求最低消费金额:"
        '
        'NUDzdxfje
        '
        Me.NUDzdxfje.DecimalPlaces = 2
        Me.NUDzdxfje.Location = New System.Drawing.Point(158, 131)
        Me.NUDzdxfje.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDzdxfje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDzdxfje.Name = "NUDzdxfje"
        Me.NUDzdxfje.Size = New System.Drawing.Size(92, 21)
        Me.NUDzdxfje.TabIndex = 5
        Me.NUDzdxfje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDzdxfje.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmbsyfs
        '
        Me.cmbsyfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsyfs.FormattingEnabled = True
        Me.cmbsyfs.Location = New System.Drawing.Point(158, 105)
        Me.cmbsyfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbsyfs.Name = "cmbsyfs"
        Me.cmbsyfs.Size = New System.Drawing.Size(94, 20)
        Me.cmbsyfs.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 794
        Me.Label7.Text = "使用方式:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(66, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 12)
        Me.Label10.TabIndex = 791
        Me.Label10.Text = "起始的券号码:"
        '
        'txtjhm
        '
        Me.txtjhm.Location = New System.Drawing.Point(158, 49)
        Me.txtjhm.Name = "txtjhm"
        Me.txtjhm.Size = New System.Drawing.Size(92, 21)
        Me.txtjhm.TabIndex = 1
        '
        'chkonlyhy
        '
        Me.chkonlyhy.AutoSize = True
        Me.chkonlyhy.Location = New System.Drawing.Point(290, 54)
        Me.chkonlyhy.Name = "chkonlyhy"
        Me.chkonlyhy.Size = New System.Drawing.Size(96, 16)
        Me.chkonlyhy.TabIndex = 2
        Me.chkonlyhy.Text = "仅限会员使用"
        Me.chkonlyhy.UseVisualStyleBackColor = True
        '
        'txthdmc
        '
        Me.txthdmc.Location = New System.Drawing.Point(121, 97)
        Me.txthdmc.Name = "txthdmc"
        Me.txthdmc.Size = New System.Drawing.Size(316, 21)
        Me.txthdmc.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(26, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 808
        Me.Label13.Text = "赠送时间范围:"
        '
        'dtpZs_end
        '
        Me.dtpZs_end.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpZs_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpZs_end.Location = New System.Drawing.Point(118, 104)
        Me.dtpZs_end.Name = "dtpZs_end"
        Me.dtpZs_end.Size = New System.Drawing.Size(156, 21)
        Me.dtpZs_end.TabIndex = 3
        '
        'dtpZs_start
        '
        Me.dtpZs_start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpZs_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpZs_start.Location = New System.Drawing.Point(118, 78)
        Me.dtpZs_start.Name = "dtpZs_start"
        Me.dtpZs_start.Size = New System.Drawing.Size(156, 21)
        Me.dtpZs_start.TabIndex = 2
        '
        'optHDSplb_splb
        '
        Me.optHDSplb_splb.AutoSize = True
        Me.optHDSplb_splb.Location = New System.Drawing.Point(110, 24)
        Me.optHDSplb_splb.Margin = New System.Windows.Forms.Padding(2)
        Me.optHDSplb_splb.Name = "optHDSplb_splb"
        Me.optHDSplb_splb.Size = New System.Drawing.Size(167, 16)
        Me.optHDSplb_splb.TabIndex = 7
        Me.optHDSplb_splb.Text = "指定表格中的部分商品类别"
        Me.optHDSplb_splb.UseVisualStyleBackColor = True
        '
        'optHDSplb_all
        '
        Me.optHDSplb_all.AutoSize = True
        Me.optHDSplb_all.Checked = True
        Me.optHDSplb_all.Location = New System.Drawing.Point(110, 4)
        Me.optHDSplb_all.Margin = New System.Windows.Forms.Padding(2)
        Me.optHDSplb_all.Name = "optHDSplb_all"
        Me.optHDSplb_all.Size = New System.Drawing.Size(71, 16)
        Me.optHDSplb_all.TabIndex = 6
        Me.optHDSplb_all.TabStop = True
        Me.optHDSplb_all.Text = "所有商品"
        Me.optHDSplb_all.UseVisualStyleBackColor = True
        '
        'dgvhdsplb
        '
        Me.dgvhdsplb.AllowUserToAddRows = False
        Me.dgvhdsplb.AllowUserToDeleteRows = False
        Me.dgvhdsplb.AllowUserToResizeRows = False
        Me.dgvhdsplb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvhdsplb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvhdsplb.Location = New System.Drawing.Point(110, 69)
        Me.dgvhdsplb.Name = "dgvhdsplb"
        Me.dgvhdsplb.ReadOnly = True
        Me.dgvhdsplb.RowHeadersVisible = False
        Me.dgvhdsplb.RowTemplate.Height = 23
        Me.dgvhdsplb.Size = New System.Drawing.Size(244, 118)
        Me.dgvhdsplb.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 12)
        Me.Label14.TabIndex = 809
        Me.Label14.Text = "指定消费的商品:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 12)
        Me.Label15.TabIndex = 814
        Me.Label15.Text = "交易的金额至少:"
        '
        'nudJyje_Min
        '
        Me.nudJyje_Min.DecimalPlaces = 2
        Me.nudJyje_Min.Location = New System.Drawing.Point(118, 135)
        Me.nudJyje_Min.Margin = New System.Windows.Forms.Padding(2)
        Me.nudJyje_Min.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudJyje_Min.Name = "nudJyje_Min"
        Me.nudJyje_Min.Size = New System.Drawing.Size(92, 21)
        Me.nudJyje_Min.TabIndex = 4
        Me.nudJyje_Min.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkOnlyHy_Zs
        '
        Me.chkOnlyHy_Zs.AutoSize = True
        Me.chkOnlyHy_Zs.Location = New System.Drawing.Point(118, 29)
        Me.chkOnlyHy_Zs.Name = "chkOnlyHy_Zs"
        Me.chkOnlyHy_Zs.Size = New System.Drawing.Size(144, 16)
        Me.chkOnlyHy_Zs.TabIndex = 0
        Me.chkOnlyHy_Zs.Text = "只有会员消费才会赠券"
        Me.chkOnlyHy_Zs.UseVisualStyleBackColor = True
        '
        'nudts
        '
        Me.nudts.Location = New System.Drawing.Point(374, 155)
        Me.nudts.Margin = New System.Windows.Forms.Padding(2)
        Me.nudts.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudts.Name = "nudts"
        Me.nudts.Size = New System.Drawing.Size(52, 21)
        Me.nudts.TabIndex = 7
        Me.nudts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudts.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'DTPyxq_rq2
        '
        Me.DTPyxq_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq2.Location = New System.Drawing.Point(272, 208)
        Me.DTPyxq_rq2.Name = "DTPyxq_rq2"
        Me.DTPyxq_rq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq2.TabIndex = 10
        '
        'DTPyxq_rq1
        '
        Me.DTPyxq_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq1.Location = New System.Drawing.Point(272, 182)
        Me.DTPyxq_rq1.Name = "DTPyxq_rq1"
        Me.DTPyxq_rq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq1.TabIndex = 9
        '
        'optyxq_mode_qx
        '
        Me.optyxq_mode_qx.AutoSize = True
        Me.optyxq_mode_qx.Location = New System.Drawing.Point(158, 185)
        Me.optyxq_mode_qx.Margin = New System.Windows.Forms.Padding(2)
        Me.optyxq_mode_qx.Name = "optyxq_mode_qx"
        Me.optyxq_mode_qx.Size = New System.Drawing.Size(101, 16)
        Me.optyxq_mode_qx.TabIndex = 8
        Me.optyxq_mode_qx.Text = "固定一个期限:"
        Me.optyxq_mode_qx.UseVisualStyleBackColor = True
        '
        'optyxq_mode_ts
        '
        Me.optyxq_mode_ts.AutoSize = True
        Me.optyxq_mode_ts.Checked = True
        Me.optyxq_mode_ts.Location = New System.Drawing.Point(158, 161)
        Me.optyxq_mode_ts.Margin = New System.Windows.Forms.Padding(2)
        Me.optyxq_mode_ts.Name = "optyxq_mode_ts"
        Me.optyxq_mode_ts.Size = New System.Drawing.Size(209, 16)
        Me.optyxq_mode_ts.TabIndex = 6
        Me.optyxq_mode_ts.TabStop = True
        Me.optyxq_mode_ts.Text = "从交易当天开始，有效期（天数）:"
        Me.optyxq_mode_ts.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(77, 163)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 12)
        Me.Label17.TabIndex = 822
        Me.Label17.Text = "券的有效期:"
        '
        'chkOnlyHy_MyUse
        '
        Me.chkOnlyHy_MyUse.AutoSize = True
        Me.chkOnlyHy_MyUse.Location = New System.Drawing.Point(118, 51)
        Me.chkOnlyHy_MyUse.Name = "chkOnlyHy_MyUse"
        Me.chkOnlyHy_MyUse.Size = New System.Drawing.Size(192, 16)
        Me.chkOnlyHy_MyUse.TabIndex = 1
        Me.chkOnlyHy_MyUse.Text = "赠送的券只有会员本人可以使用"
        Me.chkOnlyHy_MyUse.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.panhdsplb)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.panhdstorename)
        Me.GroupBox1.Controls.Add(Me.chkxssp_zk_nozs)
        Me.GroupBox1.Controls.Add(Me.chkOnlyHy_MyUse)
        Me.GroupBox1.Controls.Add(Me.chkOnlyHy_Zs)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.nudJyje_Min)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.dtpZs_end)
        Me.GroupBox1.Controls.Add(Me.dtpZs_start)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 128)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(383, 588)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "满足赠券的条件:"
        '
        'panhdsplb
        '
        Me.panhdsplb.Controls.Add(Me.btnhd_selectallspwsclb)
        Me.panhdsplb.Controls.Add(Me.optHDSplb_spwsclb)
        Me.panhdsplb.Controls.Add(Me.btnhd_selectallsplb)
        Me.panhdsplb.Controls.Add(Me.optHDSplb_splb)
        Me.panhdsplb.Controls.Add(Me.optHDSplb_all)
        Me.panhdsplb.Controls.Add(Me.dgvhdsplb)
        Me.panhdsplb.Controls.Add(Me.Label14)
        Me.panhdsplb.Location = New System.Drawing.Point(8, 228)
        Me.panhdsplb.Name = "panhdsplb"
        Me.panhdsplb.Size = New System.Drawing.Size(369, 191)
        Me.panhdsplb.TabIndex = 825
        '
        'btnhd_selectallsplb
        '
        Me.btnhd_selectallsplb.AutoSize = True
        Me.btnhd_selectallsplb.Location = New System.Drawing.Point(314, 16)
        Me.btnhd_selectallsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnhd_selectallsplb.Name = "btnhd_selectallsplb"
        Me.btnhd_selectallsplb.Size = New System.Drawing.Size(51, 23)
        Me.btnhd_selectallsplb.TabIndex = 8
        Me.btnhd_selectallsplb.Text = "选取▼"
        Me.btnhd_selectallsplb.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.optzssl_bs)
        Me.Panel6.Controls.Add(Me.optzssl_val)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.nudzssl_val)
        Me.Panel6.Location = New System.Drawing.Point(17, 159)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(361, 42)
        Me.Panel6.TabIndex = 824
        '
        'optzssl_bs
        '
        Me.optzssl_bs.AutoSize = True
        Me.optzssl_bs.Checked = True
        Me.optzssl_bs.Location = New System.Drawing.Point(102, 24)
        Me.optzssl_bs.Margin = New System.Windows.Forms.Padding(2)
        Me.optzssl_bs.Name = "optzssl_bs"
        Me.optzssl_bs.Size = New System.Drawing.Size(215, 16)
        Me.optzssl_bs.TabIndex = 825
        Me.optzssl_bs.TabStop = True
        Me.optzssl_bs.Text = "按满足金额的倍数，赠送多张代金券"
        Me.optzssl_bs.UseVisualStyleBackColor = True
        '
        'optzssl_val
        '
        Me.optzssl_val.AutoSize = True
        Me.optzssl_val.Checked = True
        Me.optzssl_val.Location = New System.Drawing.Point(102, 5)
        Me.optzssl_val.Margin = New System.Windows.Forms.Padding(2)
        Me.optzssl_val.Name = "optzssl_val"
        Me.optzssl_val.Size = New System.Drawing.Size(77, 16)
        Me.optzssl_val.TabIndex = 824
        Me.optzssl_val.TabStop = True
        Me.optzssl_val.Text = "固定张数:"
        Me.optzssl_val.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 12)
        Me.Label6.TabIndex = 823
        Me.Label6.Text = "赠送券张数:"
        '
        'nudzssl_val
        '
        Me.nudzssl_val.Location = New System.Drawing.Point(183, 2)
        Me.nudzssl_val.Margin = New System.Windows.Forms.Padding(2)
        Me.nudzssl_val.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudzssl_val.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudzssl_val.Name = "nudzssl_val"
        Me.nudzssl_val.Size = New System.Drawing.Size(56, 21)
        Me.nudzssl_val.TabIndex = 822
        Me.nudzssl_val.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudzssl_val.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'panhdstorename
        '
        Me.panhdstorename.Controls.Add(Me.btnhd_selectallstorename)
        Me.panhdstorename.Controls.Add(Me.optHDStorename_Storename)
        Me.panhdstorename.Controls.Add(Me.optHDstorename_all)
        Me.panhdstorename.Controls.Add(Me.dgvhdstorename)
        Me.panhdstorename.Controls.Add(Me.Label1)
        Me.panhdstorename.Location = New System.Drawing.Point(5, 422)
        Me.panhdstorename.Name = "panhdstorename"
        Me.panhdstorename.Size = New System.Drawing.Size(374, 157)
        Me.panhdstorename.TabIndex = 821
        '
        'btnhd_selectallstorename
        '
        Me.btnhd_selectallstorename.AutoSize = True
        Me.btnhd_selectallstorename.Location = New System.Drawing.Point(298, 16)
        Me.btnhd_selectallstorename.Margin = New System.Windows.Forms.Padding(2)
        Me.btnhd_selectallstorename.Name = "btnhd_selectallstorename"
        Me.btnhd_selectallstorename.Size = New System.Drawing.Size(63, 23)
        Me.btnhd_selectallstorename.TabIndex = 818
        Me.btnhd_selectallstorename.Text = "选取▼"
        Me.btnhd_selectallstorename.UseVisualStyleBackColor = True
        '
        'optHDStorename_Storename
        '
        Me.optHDStorename_Storename.AutoSize = True
        Me.optHDStorename_Storename.Location = New System.Drawing.Point(113, 24)
        Me.optHDStorename_Storename.Margin = New System.Windows.Forms.Padding(2)
        Me.optHDStorename_Storename.Name = "optHDStorename_Storename"
        Me.optHDStorename_Storename.Size = New System.Drawing.Size(143, 16)
        Me.optHDStorename_Storename.TabIndex = 817
        Me.optHDStorename_Storename.Text = "指定表格中的部分门店"
        Me.optHDStorename_Storename.UseVisualStyleBackColor = True
        '
        'optHDstorename_all
        '
        Me.optHDstorename_all.AutoSize = True
        Me.optHDstorename_all.Checked = True
        Me.optHDstorename_all.Location = New System.Drawing.Point(113, 4)
        Me.optHDstorename_all.Margin = New System.Windows.Forms.Padding(2)
        Me.optHDstorename_all.Name = "optHDstorename_all"
        Me.optHDstorename_all.Size = New System.Drawing.Size(71, 16)
        Me.optHDstorename_all.TabIndex = 816
        Me.optHDstorename_all.TabStop = True
        Me.optHDstorename_all.Text = "所有门店"
        Me.optHDstorename_all.UseVisualStyleBackColor = True
        '
        'dgvhdstorename
        '
        Me.dgvhdstorename.AllowUserToAddRows = False
        Me.dgvhdstorename.AllowUserToDeleteRows = False
        Me.dgvhdstorename.AllowUserToResizeRows = False
        Me.dgvhdstorename.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvhdstorename.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvhdstorename.Location = New System.Drawing.Point(113, 51)
        Me.dgvhdstorename.Name = "dgvhdstorename"
        Me.dgvhdstorename.ReadOnly = True
        Me.dgvhdstorename.RowHeadersVisible = False
        Me.dgvhdstorename.RowTemplate.Height = 23
        Me.dgvhdstorename.Size = New System.Drawing.Size(244, 98)
        Me.dgvhdstorename.TabIndex = 819
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 820
        Me.Label1.Text = "参加赠券的门店:"
        '
        'chkxssp_zk_nozs
        '
        Me.chkxssp_zk_nozs.AutoSize = True
        Me.chkxssp_zk_nozs.Location = New System.Drawing.Point(118, 209)
        Me.chkxssp_zk_nozs.Name = "chkxssp_zk_nozs"
        Me.chkxssp_zk_nozs.Size = New System.Drawing.Size(198, 16)
        Me.chkxssp_zk_nozs.TabIndex = 815
        Me.chkxssp_zk_nozs.Text = "销售的商品进行了折扣,则不赠券"
        Me.chkxssp_zk_nozs.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.optyxq_mode_qx)
        Me.GroupBox2.Controls.Add(Me.optyxq_mode_ts)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.DTPyxq_rq2)
        Me.GroupBox2.Controls.Add(Me.DTPyxq_rq1)
        Me.GroupBox2.Controls.Add(Me.nudts)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtmc)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.NUDje)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.NUDzdxfje)
        Me.GroupBox2.Controls.Add(Me.cmbsyfs)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtjhm)
        Me.GroupBox2.Controls.Add(Me.chkonlyhy)
        Me.GroupBox2.Location = New System.Drawing.Point(404, 128)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(446, 588)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "赠券使用说明:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnsale_selectallspwsclb)
        Me.Panel4.Controls.Add(Me.Optxfsplb_splb)
        Me.Panel4.Controls.Add(Me.Optxfsplb_spwsclb)
        Me.Panel4.Controls.Add(Me.Optxfsplb_All)
        Me.Panel4.Controls.Add(Me.btnsale_selectallsplb)
        Me.Panel4.Controls.Add(Me.dgvxfsplb)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Location = New System.Drawing.Point(3, 234)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(437, 182)
        Me.Panel4.TabIndex = 823
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnsale_selectallstorename)
        Me.Panel3.Controls.Add(Me.optXFStorename_Storename)
        Me.Panel3.Controls.Add(Me.optXFstorename_all)
        Me.Panel3.Controls.Add(Me.dgvxfstorename)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(5, 422)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(436, 157)
        Me.Panel3.TabIndex = 822
        '
        'btnsale_selectallstorename
        '
        Me.btnsale_selectallstorename.AutoSize = True
        Me.btnsale_selectallstorename.Location = New System.Drawing.Point(354, 16)
        Me.btnsale_selectallstorename.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallstorename.Name = "btnsale_selectallstorename"
        Me.btnsale_selectallstorename.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallstorename.TabIndex = 818
        Me.btnsale_selectallstorename.Text = "选取▼"
        Me.btnsale_selectallstorename.UseVisualStyleBackColor = True
        '
        'optXFStorename_Storename
        '
        Me.optXFStorename_Storename.AutoSize = True
        Me.optXFStorename_Storename.Location = New System.Drawing.Point(157, 24)
        Me.optXFStorename_Storename.Margin = New System.Windows.Forms.Padding(2)
        Me.optXFStorename_Storename.Name = "optXFStorename_Storename"
        Me.optXFStorename_Storename.Size = New System.Drawing.Size(143, 16)
        Me.optXFStorename_Storename.TabIndex = 817
        Me.optXFStorename_Storename.Text = "指定表格中的部分门店"
        Me.optXFStorename_Storename.UseVisualStyleBackColor = True
        '
        'optXFstorename_all
        '
        Me.optXFstorename_all.AutoSize = True
        Me.optXFstorename_all.Checked = True
        Me.optXFstorename_all.Location = New System.Drawing.Point(157, 4)
        Me.optXFstorename_all.Margin = New System.Windows.Forms.Padding(2)
        Me.optXFstorename_all.Name = "optXFstorename_all"
        Me.optXFstorename_all.Size = New System.Drawing.Size(71, 16)
        Me.optXFstorename_all.TabIndex = 816
        Me.optXFstorename_all.TabStop = True
        Me.optXFstorename_all.Text = "所有门店"
        Me.optXFstorename_all.UseVisualStyleBackColor = True
        '
        'dgvxfstorename
        '
        Me.dgvxfstorename.AllowUserToAddRows = False
        Me.dgvxfstorename.AllowUserToDeleteRows = False
        Me.dgvxfstorename.AllowUserToResizeRows = False
        Me.dgvxfstorename.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvxfstorename.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvxfstorename.Location = New System.Drawing.Point(157, 44)
        Me.dgvxfstorename.Name = "dgvxfstorename"
        Me.dgvxfstorename.ReadOnly = True
        Me.dgvxfstorename.RowHeadersVisible = False
        Me.dgvxfstorename.RowTemplate.Height = 23
        Me.dgvxfstorename.Size = New System.Drawing.Size(257, 105)
        Me.dgvxfstorename.TabIndex = 819
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 12)
        Me.Label3.TabIndex = 820
        Me.Label3.Text = "可用此券消费结算的门店:"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 42)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(880, 44)
        Me.Pan_btn.TabIndex = 828
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.Btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(821, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(79, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.AutoSize = True
        Me.Btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnsave.Location = New System.Drawing.Point(4, 5)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(75, 30)
        Me.Btnsave.TabIndex = 0
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(639, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 830
        Me.Label4.Text = "下张新赠券号:"
        Me.Label4.Visible = False
        '
        'txtnext_new_jhm
        '
        Me.txtnext_new_jhm.Location = New System.Drawing.Point(731, 101)
        Me.txtnext_new_jhm.Name = "txtnext_new_jhm"
        Me.txtnext_new_jhm.Size = New System.Drawing.Size(92, 21)
        Me.txtnext_new_jhm.TabIndex = 829
        Me.txtnext_new_jhm.Visible = False
        '
        'ContextMenuStrip_select
        '
        Me.ContextMenuStrip_select.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选取所有行ToolStripMenuItem, Me.反向选取ToolStripMenuItem, Me.取消所有选取ToolStripMenuItem})
        Me.ContextMenuStrip_select.Name = "ContextMenuStrip_select"
        Me.ContextMenuStrip_select.Size = New System.Drawing.Size(149, 70)
        '
        '选取所有行ToolStripMenuItem
        '
        Me.选取所有行ToolStripMenuItem.Name = "选取所有行ToolStripMenuItem"
        Me.选取所有行ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.选取所有行ToolStripMenuItem.Text = "选取所有行"
        '
        '反向选取ToolStripMenuItem
        '
        Me.反向选取ToolStripMenuItem.Name = "反向选取ToolStripMenuItem"
        Me.反向选取ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.反向选取ToolStripMenuItem.Text = "反向选取"
        '
        '取消所有选取ToolStripMenuItem
        '
        Me.取消所有选取ToolStripMenuItem.Name = "取消所有选取ToolStripMenuItem"
        Me.取消所有选取ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.取消所有选取ToolStripMenuItem.Text = "取消所有选取"
        '
        'btnsale_selectallspwsclb
        '
        Me.btnsale_selectallspwsclb.AutoSize = True
        Me.btnsale_selectallspwsclb.Location = New System.Drawing.Point(363, 37)
        Me.btnsale_selectallspwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallspwsclb.Name = "btnsale_selectallspwsclb"
        Me.btnsale_selectallspwsclb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallspwsclb.TabIndex = 811
        Me.btnsale_selectallspwsclb.Text = "选取▼"
        Me.btnsale_selectallspwsclb.UseVisualStyleBackColor = True
        '
        'Optxfsplb_spwsclb
        '
        Me.Optxfsplb_spwsclb.AutoSize = True
        Me.Optxfsplb_spwsclb.Location = New System.Drawing.Point(159, 43)
        Me.Optxfsplb_spwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxfsplb_spwsclb.Name = "Optxfsplb_spwsclb"
        Me.Optxfsplb_spwsclb.Size = New System.Drawing.Size(203, 16)
        Me.Optxfsplb_spwsclb.TabIndex = 810
        Me.Optxfsplb_spwsclb.Text = "指定表格中的部分商品微商城类别"
        Me.Optxfsplb_spwsclb.UseVisualStyleBackColor = True
        '
        'btnhd_selectallspwsclb
        '
        Me.btnhd_selectallspwsclb.AutoSize = True
        Me.btnhd_selectallspwsclb.Location = New System.Drawing.Point(315, 38)
        Me.btnhd_selectallspwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnhd_selectallspwsclb.Name = "btnhd_selectallspwsclb"
        Me.btnhd_selectallspwsclb.Size = New System.Drawing.Size(51, 23)
        Me.btnhd_selectallspwsclb.TabIndex = 811
        Me.btnhd_selectallspwsclb.Text = "选取▼"
        Me.btnhd_selectallspwsclb.UseVisualStyleBackColor = True
        '
        'optHDSplb_spwsclb
        '
        Me.optHDSplb_spwsclb.AutoSize = True
        Me.optHDSplb_spwsclb.Location = New System.Drawing.Point(111, 44)
        Me.optHDSplb_spwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.optHDSplb_spwsclb.Name = "optHDSplb_spwsclb"
        Me.optHDSplb_spwsclb.Size = New System.Drawing.Size(203, 16)
        Me.optHDSplb_spwsclb.TabIndex = 810
        Me.optHDSplb_spwsclb.Text = "指定表格中的部分商品微商城类别"
        Me.optHDSplb_spwsclb.UseVisualStyleBackColor = True
        '
        'frmdjj_auto_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 730)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtnext_new_jhm)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txthdmc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel5)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmdjj_auto_add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "零售交易自动赠券"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dgvxfsplb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvhdsplb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJyje_Min, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panhdsplb.ResumeLayout(False)
        Me.panhdsplb.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.nudzssl_val, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panhdstorename.ResumeLayout(False)
        Me.panhdstorename.PerformLayout()
        CType(Me.dgvhdstorename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ContextMenuStrip_select.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Optxfsplb_splb As System.Windows.Forms.RadioButton
    Friend WithEvents Optxfsplb_All As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallsplb As System.Windows.Forms.Button
    Friend WithEvents dgvxfsplb As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUDje As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUDzdxfje As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbsyfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtjhm As System.Windows.Forms.TextBox
    Friend WithEvents chkonlyhy As System.Windows.Forms.CheckBox
    Friend WithEvents txthdmc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtpZs_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpZs_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents optHDSplb_splb As System.Windows.Forms.RadioButton
    Friend WithEvents optHDSplb_all As System.Windows.Forms.RadioButton
    Friend WithEvents dgvhdsplb As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nudJyje_Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkOnlyHy_Zs As System.Windows.Forms.CheckBox
    Friend WithEvents nudts As System.Windows.Forms.NumericUpDown
    Friend WithEvents DTPyxq_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPyxq_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents optyxq_mode_qx As System.Windows.Forms.RadioButton
    Friend WithEvents optyxq_mode_ts As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkOnlyHy_MyUse As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents btnhd_selectallsplb As System.Windows.Forms.Button
    Friend WithEvents chkxssp_zk_nozs As System.Windows.Forms.CheckBox
    Friend WithEvents btnhd_selectallstorename As System.Windows.Forms.Button
    Friend WithEvents optHDStorename_Storename As System.Windows.Forms.RadioButton
    Friend WithEvents optHDstorename_all As System.Windows.Forms.RadioButton
    Friend WithEvents dgvhdstorename As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panhdstorename As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnsale_selectallstorename As System.Windows.Forms.Button
    Friend WithEvents optXFStorename_Storename As System.Windows.Forms.RadioButton
    Friend WithEvents optXFstorename_all As System.Windows.Forms.RadioButton
    Friend WithEvents dgvxfstorename As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtnext_new_jhm As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip_select As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudzssl_val As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents optzssl_bs As System.Windows.Forms.RadioButton
    Friend WithEvents optzssl_val As System.Windows.Forms.RadioButton
    Friend WithEvents panhdsplb As System.Windows.Forms.Panel
    Friend WithEvents btnhd_selectallspwsclb As System.Windows.Forms.Button
    Friend WithEvents optHDSplb_spwsclb As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallspwsclb As System.Windows.Forms.Button
    Friend WithEvents Optxfsplb_spwsclb As System.Windows.Forms.RadioButton
End Class
