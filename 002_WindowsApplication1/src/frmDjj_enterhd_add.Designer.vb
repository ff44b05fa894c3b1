<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDjj_enterhd_add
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optyxq_mode_ts = New System.Windows.Forms.RadioButton()
        Me.Optxfsplb_splb = New System.Windows.Forms.RadioButton()
        Me.Optxfsplb_All = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectallsplb = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtmc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUDje = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUDzdxfje = New System.Windows.Forms.NumericUpDown()
        Me.ContextMenuStrip_select = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtnext_new_jhm = New System.Windows.Forms.TextBox()
        Me.optXFstorename_all = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbsyfs = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txthdmc = New System.Windows.Forms.TextBox()
        Me.txtjhm = New System.Windows.Forms.TextBox()
        Me.chkonlyhy = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnsale_selectallstorename = New System.Windows.Forms.Button()
        Me.optXFStorename_Storename = New System.Windows.Forms.RadioButton()
        Me.dgvxfstorename = New System.Windows.Forms.DataGridView()
        Me.optyxq_mode_qx = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DTPyxq_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPyxq_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtpZs_end = New System.Windows.Forms.DateTimePicker()
        Me.nudts = New System.Windows.Forms.NumericUpDown()
        Me.dtpZs_start = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvxfsplb = New System.Windows.Forms.DataGridView()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optzs_jf = New System.Windows.Forms.RadioButton()
        Me.optzs_djj = New System.Windows.Forms.RadioButton()
        Me.nudzsjfnum = New System.Windows.Forms.NumericUpDown()
        Me.Optxfsplb_spwsclb = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectallspwsclb = New System.Windows.Forms.Button()
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_select.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvxfsplb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudzsjfnum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 12)
        Me.Label3.TabIndex = 820
        Me.Label3.Text = "可用此券消费结算的门店:"
        '
        'optyxq_mode_ts
        '
        Me.optyxq_mode_ts.AutoSize = True
        Me.optyxq_mode_ts.Checked = True
        Me.optyxq_mode_ts.Location = New System.Drawing.Point(158, 164)
        Me.optyxq_mode_ts.Margin = New System.Windows.Forms.Padding(2)
        Me.optyxq_mode_ts.Name = "optyxq_mode_ts"
        Me.optyxq_mode_ts.Size = New System.Drawing.Size(209, 16)
        Me.optyxq_mode_ts.TabIndex = 6
        Me.optyxq_mode_ts.TabStop = True
        Me.optyxq_mode_ts.Text = "从交易当天开始，有效期（天数）:"
        Me.optyxq_mode_ts.UseVisualStyleBackColor = True
        '
        'Optxfsplb_splb
        '
        Me.Optxfsplb_splb.AutoSize = True
        Me.Optxfsplb_splb.Location = New System.Drawing.Point(8, 25)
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
        Me.Optxfsplb_All.Location = New System.Drawing.Point(8, 4)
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
        Me.btnsale_selectallsplb.Location = New System.Drawing.Point(211, 18)
        Me.btnsale_selectallsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallsplb.Name = "btnsale_selectallsplb"
        Me.btnsale_selectallsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallsplb.TabIndex = 13
        Me.btnsale_selectallsplb.Text = "选取▼"
        Me.btnsale_selectallsplb.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(611, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 848
        Me.Label4.Text = "下张新领券号:"
        Me.Label4.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 113)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 845
        Me.Label2.Text = "活动名称:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 247)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(143, 12)
        Me.Label12.TabIndex = 799
        Me.Label12.Text = "可用此券消费结算的商品:"
        '
        'txtmc
        '
        Me.txtmc.Location = New System.Drawing.Point(158, 22)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(268, 21)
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
        'ContextMenuStrip_select
        '
        Me.ContextMenuStrip_select.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.选取所有行ToolStripMenuItem, Me.反向选取ToolStripMenuItem, Me.取消所有选取ToolStripMenuItem})
        Me.ContextMenuStrip_select.Name = "ContextMenuStrip_select"
        Me.ContextMenuStrip_select.Size = New System.Drawing.Size(153, 92)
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
        'txtnext_new_jhm
        '
        Me.txtnext_new_jhm.Location = New System.Drawing.Point(703, 30)
        Me.txtnext_new_jhm.Name = "txtnext_new_jhm"
        Me.txtnext_new_jhm.Size = New System.Drawing.Size(92, 21)
        Me.txtnext_new_jhm.TabIndex = 847
        Me.txtnext_new_jhm.Visible = False
        '
        'optXFstorename_all
        '
        Me.optXFstorename_all.AutoSize = True
        Me.optXFstorename_all.Checked = True
        Me.optXFstorename_all.Location = New System.Drawing.Point(17, 23)
        Me.optXFstorename_all.Margin = New System.Windows.Forms.Padding(2)
        Me.optXFstorename_all.Name = "optXFstorename_all"
        Me.optXFstorename_all.Size = New System.Drawing.Size(71, 16)
        Me.optXFstorename_all.TabIndex = 816
        Me.optXFstorename_all.TabStop = True
        Me.optXFstorename_all.Text = "所有门店"
        Me.optXFstorename_all.UseVisualStyleBackColor = True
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
        'txthdmc
        '
        Me.txthdmc.Location = New System.Drawing.Point(95, 106)
        Me.txthdmc.Name = "txthdmc"
        Me.txthdmc.Size = New System.Drawing.Size(335, 21)
        Me.txthdmc.TabIndex = 842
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
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(896, 42)
        Me.Panel5.TabIndex = 844
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "登录商城活动"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnsale_selectallstorename)
        Me.Panel3.Controls.Add(Me.optXFStorename_Storename)
        Me.Panel3.Controls.Add(Me.optXFstorename_all)
        Me.Panel3.Controls.Add(Me.dgvxfstorename)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(447, 243)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(348, 226)
        Me.Panel3.TabIndex = 822
        '
        'btnsale_selectallstorename
        '
        Me.btnsale_selectallstorename.AutoSize = True
        Me.btnsale_selectallstorename.Location = New System.Drawing.Point(214, 36)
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
        Me.optXFStorename_Storename.Location = New System.Drawing.Point(17, 43)
        Me.optXFStorename_Storename.Margin = New System.Windows.Forms.Padding(2)
        Me.optXFStorename_Storename.Name = "optXFStorename_Storename"
        Me.optXFStorename_Storename.Size = New System.Drawing.Size(143, 16)
        Me.optXFStorename_Storename.TabIndex = 817
        Me.optXFStorename_Storename.Text = "指定表格中的部分门店"
        Me.optXFStorename_Storename.UseVisualStyleBackColor = True
        '
        'dgvxfstorename
        '
        Me.dgvxfstorename.AllowUserToAddRows = False
        Me.dgvxfstorename.AllowUserToDeleteRows = False
        Me.dgvxfstorename.AllowUserToResizeRows = False
        Me.dgvxfstorename.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvxfstorename.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvxfstorename.Location = New System.Drawing.Point(35, 63)
        Me.dgvxfstorename.Name = "dgvxfstorename"
        Me.dgvxfstorename.ReadOnly = True
        Me.dgvxfstorename.RowHeadersVisible = False
        Me.dgvxfstorename.RowTemplate.Height = 23
        Me.dgvxfstorename.Size = New System.Drawing.Size(297, 149)
        Me.dgvxfstorename.TabIndex = 819
        '
        'optyxq_mode_qx
        '
        Me.optyxq_mode_qx.AutoSize = True
        Me.optyxq_mode_qx.Location = New System.Drawing.Point(158, 188)
        Me.optyxq_mode_qx.Margin = New System.Windows.Forms.Padding(2)
        Me.optyxq_mode_qx.Name = "optyxq_mode_qx"
        Me.optyxq_mode_qx.Size = New System.Drawing.Size(101, 16)
        Me.optyxq_mode_qx.TabIndex = 8
        Me.optyxq_mode_qx.Text = "固定一个期限:"
        Me.optyxq_mode_qx.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(77, 166)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 12)
        Me.Label17.TabIndex = 822
        Me.Label17.Text = "券的有效期:"
        '
        'DTPyxq_rq2
        '
        Me.DTPyxq_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq2.Location = New System.Drawing.Point(272, 211)
        Me.DTPyxq_rq2.Name = "DTPyxq_rq2"
        Me.DTPyxq_rq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq2.TabIndex = 10
        '
        'DTPyxq_rq1
        '
        Me.DTPyxq_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq1.Location = New System.Drawing.Point(272, 185)
        Me.DTPyxq_rq1.Name = "DTPyxq_rq1"
        Me.DTPyxq_rq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq1.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(29, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 841
        Me.Label13.Text = "活动时间:"
        '
        'dtpZs_end
        '
        Me.dtpZs_end.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpZs_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpZs_end.Location = New System.Drawing.Point(274, 143)
        Me.dtpZs_end.Name = "dtpZs_end"
        Me.dtpZs_end.Size = New System.Drawing.Size(156, 21)
        Me.dtpZs_end.TabIndex = 840
        '
        'nudts
        '
        Me.nudts.Location = New System.Drawing.Point(374, 159)
        Me.nudts.Margin = New System.Windows.Forms.Padding(2)
        Me.nudts.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudts.Name = "nudts"
        Me.nudts.Size = New System.Drawing.Size(52, 21)
        Me.nudts.TabIndex = 7
        Me.nudts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudts.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'dtpZs_start
        '
        Me.dtpZs_start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpZs_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpZs_start.Location = New System.Drawing.Point(95, 142)
        Me.dtpZs_start.Name = "dtpZs_start"
        Me.dtpZs_start.Size = New System.Drawing.Size(156, 21)
        Me.dtpZs_start.TabIndex = 839
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnsale_selectallspwsclb)
        Me.Panel1.Controls.Add(Me.Optxfsplb_spwsclb)
        Me.Panel1.Controls.Add(Me.Optxfsplb_splb)
        Me.Panel1.Controls.Add(Me.Optxfsplb_All)
        Me.Panel1.Controls.Add(Me.btnsale_selectallsplb)
        Me.Panel1.Controls.Add(Me.dgvxfsplb)
        Me.Panel1.Location = New System.Drawing.Point(153, 239)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(288, 230)
        Me.Panel1.TabIndex = 823
        '
        'dgvxfsplb
        '
        Me.dgvxfsplb.AllowUserToAddRows = False
        Me.dgvxfsplb.AllowUserToDeleteRows = False
        Me.dgvxfsplb.AllowUserToResizeRows = False
        Me.dgvxfsplb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvxfsplb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvxfsplb.Location = New System.Drawing.Point(30, 68)
        Me.dgvxfsplb.Name = "dgvxfsplb"
        Me.dgvxfsplb.ReadOnly = True
        Me.dgvxfsplb.RowHeadersVisible = False
        Me.dgvxfsplb.RowTemplate.Height = 23
        Me.dgvxfsplb.Size = New System.Drawing.Size(241, 151)
        Me.dgvxfsplb.TabIndex = 14
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 42)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(896, 44)
        Me.Pan_btn.TabIndex = 846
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.txtnext_new_jhm)
        Me.GroupBox2.Controls.Add(Me.optyxq_mode_qx)
        Me.GroupBox2.Controls.Add(Me.optyxq_mode_ts)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.DTPyxq_rq2)
        Me.GroupBox2.Controls.Add(Me.DTPyxq_rq1)
        Me.GroupBox2.Controls.Add(Me.nudts)
        Me.GroupBox2.Controls.Add(Me.Label12)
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
        Me.GroupBox2.Location = New System.Drawing.Point(63, 251)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(807, 477)
        Me.GroupBox2.TabIndex = 843
        Me.GroupBox2.TabStop = False
        '
        'optzs_jf
        '
        Me.optzs_jf.AutoSize = True
        Me.optzs_jf.Location = New System.Drawing.Point(32, 204)
        Me.optzs_jf.Name = "optzs_jf"
        Me.optzs_jf.Size = New System.Drawing.Size(173, 16)
        Me.optzs_jf.TabIndex = 847
        Me.optzs_jf.TabStop = True
        Me.optzs_jf.Text = "1、登录微商城，赠送积分："
        Me.optzs_jf.UseVisualStyleBackColor = True
        '
        'optzs_djj
        '
        Me.optzs_djj.AutoSize = True
        Me.optzs_djj.Location = New System.Drawing.Point(32, 233)
        Me.optzs_djj.Name = "optzs_djj"
        Me.optzs_djj.Size = New System.Drawing.Size(185, 16)
        Me.optzs_djj.TabIndex = 848
        Me.optzs_djj.TabStop = True
        Me.optzs_djj.Text = "2、登录微商城，赠送代金券："
        Me.optzs_djj.UseVisualStyleBackColor = True
        '
        'nudzsjfnum
        '
        Me.nudzsjfnum.Location = New System.Drawing.Point(236, 199)
        Me.nudzsjfnum.Margin = New System.Windows.Forms.Padding(2)
        Me.nudzsjfnum.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudzsjfnum.Name = "nudzsjfnum"
        Me.nudzsjfnum.Size = New System.Drawing.Size(92, 21)
        Me.nudzsjfnum.TabIndex = 849
        Me.nudzsjfnum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudzsjfnum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Optxfsplb_spwsclb
        '
        Me.Optxfsplb_spwsclb.AutoSize = True
        Me.Optxfsplb_spwsclb.Location = New System.Drawing.Point(8, 47)
        Me.Optxfsplb_spwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxfsplb_spwsclb.Name = "Optxfsplb_spwsclb"
        Me.Optxfsplb_spwsclb.Size = New System.Drawing.Size(203, 16)
        Me.Optxfsplb_spwsclb.TabIndex = 15
        Me.Optxfsplb_spwsclb.Text = "指定表格中的部分商品微商城类别"
        Me.Optxfsplb_spwsclb.UseVisualStyleBackColor = True
        '
        'btnsale_selectallspwsclb
        '
        Me.btnsale_selectallspwsclb.AutoSize = True
        Me.btnsale_selectallspwsclb.Location = New System.Drawing.Point(212, 41)
        Me.btnsale_selectallspwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallspwsclb.Name = "btnsale_selectallspwsclb"
        Me.btnsale_selectallspwsclb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallspwsclb.TabIndex = 16
        Me.btnsale_selectallspwsclb.Text = "选取▼"
        Me.btnsale_selectallspwsclb.UseVisualStyleBackColor = True
        '
        'frmDjj_enterhd_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 746)
        Me.Controls.Add(Me.optzs_djj)
        Me.Controls.Add(Me.nudzsjfnum)
        Me.Controls.Add(Me.optzs_jf)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txthdmc)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.dtpZs_end)
        Me.Controls.Add(Me.dtpZs_start)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "frmDjj_enterhd_add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "登录商城活动"
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_select.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvxfsplb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudzsjfnum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optyxq_mode_ts As System.Windows.Forms.RadioButton
    Friend WithEvents Optxfsplb_splb As System.Windows.Forms.RadioButton
    Friend WithEvents Optxfsplb_All As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallsplb As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUDje As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUDzdxfje As System.Windows.Forms.NumericUpDown
    Friend WithEvents ContextMenuStrip_select As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtnext_new_jhm As System.Windows.Forms.TextBox
    Friend WithEvents optXFstorename_all As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbsyfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txthdmc As System.Windows.Forms.TextBox
    Friend WithEvents txtjhm As System.Windows.Forms.TextBox
    Friend WithEvents chkonlyhy As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnsale_selectallstorename As System.Windows.Forms.Button
    Friend WithEvents optXFStorename_Storename As System.Windows.Forms.RadioButton
    Friend WithEvents dgvxfstorename As System.Windows.Forms.DataGridView
    Friend WithEvents optyxq_mode_qx As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DTPyxq_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPyxq_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtpZs_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents nudts As System.Windows.Forms.NumericUpDown
    Friend WithEvents dtpZs_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvxfsplb As System.Windows.Forms.DataGridView
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optzs_jf As System.Windows.Forms.RadioButton
    Friend WithEvents optzs_djj As System.Windows.Forms.RadioButton
    Friend WithEvents nudzsjfnum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Optxfsplb_spwsclb As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallspwsclb As System.Windows.Forms.Button
End Class
