<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdjj_add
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
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnpre = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NUDAddNum = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtjhm = New System.Windows.Forms.TextBox()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkonlyhy = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmbzt = New System.Windows.Forms.ComboBox()
        Me.DTPyxq_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPyxq_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbsyfs = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUDzdxfje = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUDje = New System.Windows.Forms.NumericUpDown()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtmc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Optsplb = New System.Windows.Forms.RadioButton()
        Me.OptAll = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectallsplb = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnsale_selectallstorename = New System.Windows.Forms.Button()
        Me.optXFStorename_Storename = New System.Windows.Forms.RadioButton()
        Me.optXFstorename_all = New System.Windows.Forms.RadioButton()
        Me.dgvxfstorename = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_select = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnsale_selectallspwsclb = New System.Windows.Forms.Button()
        Me.Optxfsplb_spwsclb = New System.Windows.Forms.RadioButton()
        CType(Me.NUDAddNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_select.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(373, 505)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(96, 50)
        Me.btnclose.TabIndex = 14
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(261, 505)
        Me.btnadd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(96, 50)
        Me.btnadd.TabIndex = 13
        Me.btnadd.Text = "&A 增加"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btnpre
        '
        Me.btnpre.AutoSize = True
        Me.btnpre.Location = New System.Drawing.Point(261, 130)
        Me.btnpre.Margin = New System.Windows.Forms.Padding(2)
        Me.btnpre.Name = "btnpre"
        Me.btnpre.Size = New System.Drawing.Size(125, 23)
        Me.btnpre.TabIndex = 3
        Me.btnpre.Text = "预览生成的号码列表"
        Me.btnpre.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 12)
        Me.Label3.TabIndex = 719
        Me.Label3.Text = "增加券的张数:"
        '
        'NUDAddNum
        '
        Me.NUDAddNum.Location = New System.Drawing.Point(164, 132)
        Me.NUDAddNum.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDAddNum.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NUDAddNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDAddNum.Name = "NUDAddNum"
        Me.NUDAddNum.Size = New System.Drawing.Size(92, 21)
        Me.NUDAddNum.TabIndex = 2
        Me.NUDAddNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDAddNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 718
        Me.Label2.Text = "起始的券号码:"
        '
        'txtjhm
        '
        Me.txtjhm.Location = New System.Drawing.Point(164, 101)
        Me.txtjhm.Name = "txtjhm"
        Me.txtjhm.Size = New System.Drawing.Size(92, 21)
        Me.txtjhm.TabIndex = 1
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "增加代金券"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(116, 348)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 12)
        Me.Label39.TabIndex = 717
        Me.Label39.Text = "状态:"
        '
        'chkonlyhy
        '
        Me.chkonlyhy.AutoSize = True
        Me.chkonlyhy.Location = New System.Drawing.Point(164, 410)
        Me.chkonlyhy.Name = "chkonlyhy"
        Me.chkonlyhy.Size = New System.Drawing.Size(96, 16)
        Me.chkonlyhy.TabIndex = 11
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
        Me.Panel5.Size = New System.Drawing.Size(844, 42)
        Me.Panel5.TabIndex = 715
        '
        'cmbzt
        '
        Me.cmbzt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbzt.FormattingEnabled = True
        Me.cmbzt.Location = New System.Drawing.Point(164, 342)
        Me.cmbzt.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbzt.Name = "cmbzt"
        Me.cmbzt.Size = New System.Drawing.Size(94, 20)
        Me.cmbzt.TabIndex = 9
        '
        'DTPyxq_rq2
        '
        Me.DTPyxq_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq2.Location = New System.Drawing.Point(164, 246)
        Me.DTPyxq_rq2.Name = "DTPyxq_rq2"
        Me.DTPyxq_rq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq2.TabIndex = 6
        '
        'DTPyxq_rq1
        '
        Me.DTPyxq_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq1.Location = New System.Drawing.Point(164, 216)
        Me.DTPyxq_rq1.Name = "DTPyxq_rq1"
        Me.DTPyxq_rq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq1.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(104, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 725
        Me.Label6.Text = "有效期:"
        '
        'cmbsyfs
        '
        Me.cmbsyfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsyfs.FormattingEnabled = True
        Me.cmbsyfs.Location = New System.Drawing.Point(164, 276)
        Me.cmbsyfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbsyfs.Name = "cmbsyfs"
        Me.cmbsyfs.Size = New System.Drawing.Size(94, 20)
        Me.cmbsyfs.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(92, 283)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 726
        Me.Label7.Text = "使用方式:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 316)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 12)
        Me.Label8.TabIndex = 729
        Me.Label8.Text = "使用券要求最低消费金额:"
        '
        'NUDzdxfje
        '
        Me.NUDzdxfje.DecimalPlaces = 2
        Me.NUDzdxfje.Location = New System.Drawing.Point(164, 308)
        Me.NUDzdxfje.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDzdxfje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDzdxfje.Name = "NUDzdxfje"
        Me.NUDzdxfje.Size = New System.Drawing.Size(92, 21)
        Me.NUDzdxfje.TabIndex = 8
        Me.NUDzdxfje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDzdxfje.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(104, 191)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 731
        Me.Label9.Text = "券金额:"
        '
        'NUDje
        '
        Me.NUDje.DecimalPlaces = 2
        Me.NUDje.Location = New System.Drawing.Point(164, 183)
        Me.NUDje.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDje.Name = "NUDje"
        Me.NUDje.Size = New System.Drawing.Size(92, 21)
        Me.NUDje.TabIndex = 4
        Me.NUDje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txthykh
        '
        Me.txthykh.Location = New System.Drawing.Point(164, 373)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(92, 21)
        Me.txthykh.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 382)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 12)
        Me.Label1.TabIndex = 733
        Me.Label1.Text = "指定使用的会员卡号:"
        '
        'txtmc
        '
        Me.txtmc.Location = New System.Drawing.Point(164, 72)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(223, 21)
        Me.txtmc.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(98, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 12)
        Me.Label5.TabIndex = 735
        Me.Label5.Text = "券名称:"
        '
        'Optsplb
        '
        Me.Optsplb.AutoSize = True
        Me.Optsplb.Location = New System.Drawing.Point(447, 116)
        Me.Optsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optsplb.Name = "Optsplb"
        Me.Optsplb.Size = New System.Drawing.Size(167, 16)
        Me.Optsplb.TabIndex = 777
        Me.Optsplb.Text = "指定表格中的部分商品类别"
        Me.Optsplb.UseVisualStyleBackColor = True
        '
        'OptAll
        '
        Me.OptAll.AutoSize = True
        Me.OptAll.Checked = True
        Me.OptAll.Location = New System.Drawing.Point(447, 95)
        Me.OptAll.Margin = New System.Windows.Forms.Padding(2)
        Me.OptAll.Name = "OptAll"
        Me.OptAll.Size = New System.Drawing.Size(71, 16)
        Me.OptAll.TabIndex = 776
        Me.OptAll.TabStop = True
        Me.OptAll.Text = "所有商品"
        Me.OptAll.UseVisualStyleBackColor = True
        '
        'btnsale_selectallsplb
        '
        Me.btnsale_selectallsplb.AutoSize = True
        Me.btnsale_selectallsplb.Location = New System.Drawing.Point(652, 108)
        Me.btnsale_selectallsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallsplb.Name = "btnsale_selectallsplb"
        Me.btnsale_selectallsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallsplb.TabIndex = 775
        Me.btnsale_selectallsplb.Text = "选取▼"
        Me.btnsale_selectallsplb.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(447, 158)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.Size = New System.Drawing.Size(257, 136)
        Me.dgv.TabIndex = 774
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(444, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(179, 12)
        Me.Label12.TabIndex = 773
        Me.Label12.Text = "可使用此券进行消费结算的商品:"
        '
        'BtnHelp
        '
        Me.BtnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(4, 543)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(77, 33)
        Me.BtnHelp.TabIndex = 778
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnsale_selectallstorename)
        Me.Panel3.Controls.Add(Me.optXFStorename_Storename)
        Me.Panel3.Controls.Add(Me.optXFstorename_all)
        Me.Panel3.Controls.Add(Me.dgvxfstorename)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(435, 299)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(292, 192)
        Me.Panel3.TabIndex = 823
        '
        'btnsale_selectallstorename
        '
        Me.btnsale_selectallstorename.AutoSize = True
        Me.btnsale_selectallstorename.Location = New System.Drawing.Point(206, 43)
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
        Me.optXFStorename_Storename.Location = New System.Drawing.Point(12, 49)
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
        Me.optXFstorename_all.Location = New System.Drawing.Point(12, 29)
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
        Me.dgvxfstorename.Location = New System.Drawing.Point(12, 69)
        Me.dgvxfstorename.Name = "dgvxfstorename"
        Me.dgvxfstorename.ReadOnly = True
        Me.dgvxfstorename.RowHeadersVisible = False
        Me.dgvxfstorename.RowTemplate.Height = 23
        Me.dgvxfstorename.Size = New System.Drawing.Size(257, 114)
        Me.dgvxfstorename.TabIndex = 819
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(143, 12)
        Me.Label4.TabIndex = 820
        Me.Label4.Text = "可用此券消费结算的门店:"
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
        Me.btnsale_selectallspwsclb.Location = New System.Drawing.Point(651, 131)
        Me.btnsale_selectallspwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallspwsclb.Name = "btnsale_selectallspwsclb"
        Me.btnsale_selectallspwsclb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallspwsclb.TabIndex = 825
        Me.btnsale_selectallspwsclb.Text = "选取▼"
        Me.btnsale_selectallspwsclb.UseVisualStyleBackColor = True
        '
        'Optxfsplb_spwsclb
        '
        Me.Optxfsplb_spwsclb.AutoSize = True
        Me.Optxfsplb_spwsclb.Location = New System.Drawing.Point(447, 137)
        Me.Optxfsplb_spwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxfsplb_spwsclb.Name = "Optxfsplb_spwsclb"
        Me.Optxfsplb_spwsclb.Size = New System.Drawing.Size(203, 16)
        Me.Optxfsplb_spwsclb.TabIndex = 824
        Me.Optxfsplb_spwsclb.Text = "指定表格中的部分商品微商城类别"
        Me.Optxfsplb_spwsclb.UseVisualStyleBackColor = True
        '
        'frmdjj_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 579)
        Me.Controls.Add(Me.btnsale_selectallspwsclb)
        Me.Controls.Add(Me.Optxfsplb_spwsclb)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.Optsplb)
        Me.Controls.Add(Me.OptAll)
        Me.Controls.Add(Me.btnsale_selectallsplb)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtmc)
        Me.Controls.Add(Me.txthykh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NUDje)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NUDzdxfje)
        Me.Controls.Add(Me.cmbsyfs)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DTPyxq_rq2)
        Me.Controls.Add(Me.DTPyxq_rq1)
        Me.Controls.Add(Me.cmbzt)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.btnpre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NUDAddNum)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtjhm)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.chkonlyhy)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdjj_add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "增加代金券"
        CType(Me.NUDAddNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_select.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btnpre As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NUDAddNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtjhm As System.Windows.Forms.TextBox
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkonlyhy As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cmbzt As System.Windows.Forms.ComboBox
    Friend WithEvents DTPyxq_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPyxq_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbsyfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUDzdxfje As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUDje As System.Windows.Forms.NumericUpDown
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Optsplb As System.Windows.Forms.RadioButton
    Friend WithEvents OptAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallsplb As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnsale_selectallstorename As System.Windows.Forms.Button
    Friend WithEvents optXFStorename_Storename As System.Windows.Forms.RadioButton
    Friend WithEvents optXFstorename_all As System.Windows.Forms.RadioButton
    Friend WithEvents dgvxfstorename As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_select As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnsale_selectallspwsclb As System.Windows.Forms.Button
    Friend WithEvents Optxfsplb_spwsclb As System.Windows.Forms.RadioButton
End Class
