<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdjj_chg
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtmc = New System.Windows.Forms.TextBox()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUDje = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUDzdxfje = New System.Windows.Forms.NumericUpDown()
        Me.cmbsyfs = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DTPyxq_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPyxq_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.cmbzt = New System.Windows.Forms.ComboBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtjhm = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkonlyhy = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpAdd_rq = New System.Windows.Forms.DateTimePicker()
        Me.txtAdd_gh = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtxfdjbh = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtzjsyrq = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.btnsale_selectallsplb = New System.Windows.Forms.Button()
        Me.Optsplb = New System.Windows.Forms.RadioButton()
        Me.OptAll = New System.Windows.Forms.RadioButton()
        Me.txtCreat_Ls_djbh = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbCreat_Sou = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnsale_selectallstorename = New System.Windows.Forms.Button()
        Me.optXFStorename_Storename = New System.Windows.Forms.RadioButton()
        Me.optXFstorename_all = New System.Windows.Forms.RadioButton()
        Me.dgvxfstorename = New System.Windows.Forms.DataGridView()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(104, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 759
        Me.Label5.Text = "券名称:"
        '
        'txtmc
        '
        Me.txtmc.Location = New System.Drawing.Point(159, 65)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(223, 21)
        Me.txtmc.TabIndex = 0
        '
        'txthykh
        '
        Me.txthykh.Location = New System.Drawing.Point(158, 289)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(92, 21)
        Me.txthykh.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 298)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 12)
        Me.Label1.TabIndex = 758
        Me.Label1.Text = "指定使用的会员卡号:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(104, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 757
        Me.Label9.Text = "券金额:"
        '
        'NUDje
        '
        Me.NUDje.DecimalPlaces = 2
        Me.NUDje.Location = New System.Drawing.Point(159, 121)
        Me.NUDje.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.NUDje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDje.Name = "NUDje"
        Me.NUDje.Size = New System.Drawing.Size(92, 21)
        Me.NUDje.TabIndex = 2
        Me.NUDje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 242)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 12)
        Me.Label8.TabIndex = 756
        Me.Label8.Text = "使用券要求最低消费金额:"
        '
        'NUDzdxfje
        '
        Me.NUDzdxfje.DecimalPlaces = 2
        Me.NUDzdxfje.Location = New System.Drawing.Point(158, 234)
        Me.NUDzdxfje.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.NUDzdxfje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDzdxfje.Name = "NUDzdxfje"
        Me.NUDzdxfje.Size = New System.Drawing.Size(92, 21)
        Me.NUDzdxfje.TabIndex = 6
        Me.NUDzdxfje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbsyfs
        '
        Me.cmbsyfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsyfs.FormattingEnabled = True
        Me.cmbsyfs.Location = New System.Drawing.Point(158, 207)
        Me.cmbsyfs.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbsyfs.Name = "cmbsyfs"
        Me.cmbsyfs.Size = New System.Drawing.Size(94, 20)
        Me.cmbsyfs.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(91, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 755
        Me.Label7.Text = "使用方式:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(104, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 754
        Me.Label6.Text = "有效期:"
        '
        'DTPyxq_rq2
        '
        Me.DTPyxq_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq2.Location = New System.Drawing.Point(159, 175)
        Me.DTPyxq_rq2.Name = "DTPyxq_rq2"
        Me.DTPyxq_rq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq2.TabIndex = 4
        '
        'DTPyxq_rq1
        '
        Me.DTPyxq_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq1.Location = New System.Drawing.Point(159, 149)
        Me.DTPyxq_rq1.Name = "DTPyxq_rq1"
        Me.DTPyxq_rq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_rq1.TabIndex = 3
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(72, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "代金券"
        '
        'cmbzt
        '
        Me.cmbzt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbzt.FormattingEnabled = True
        Me.cmbzt.Location = New System.Drawing.Point(158, 262)
        Me.cmbzt.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbzt.Name = "cmbzt"
        Me.cmbzt.Size = New System.Drawing.Size(94, 20)
        Me.cmbzt.TabIndex = 7
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(343, 513)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(77, 33)
        Me.btnclose.TabIndex = 15
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(255, 513)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(77, 33)
        Me.btnok.TabIndex = 14
        Me.btnok.Text = "&S 保存"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(104, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 752
        Me.Label2.Text = "券号码:"
        '
        'txtjhm
        '
        Me.txtjhm.Location = New System.Drawing.Point(159, 93)
        Me.txtjhm.Name = "txtjhm"
        Me.txtjhm.Size = New System.Drawing.Size(92, 21)
        Me.txtjhm.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(113, 269)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 12)
        Me.Label39.TabIndex = 751
        Me.Label39.Text = "状态:"
        '
        'chkonlyhy
        '
        Me.chkonlyhy.AutoSize = True
        Me.chkonlyhy.Location = New System.Drawing.Point(158, 318)
        Me.chkonlyhy.Name = "chkonlyhy"
        Me.chkonlyhy.Size = New System.Drawing.Size(96, 16)
        Me.chkonlyhy.TabIndex = 9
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
        Me.Panel5.Size = New System.Drawing.Size(676, 42)
        Me.Panel5.TabIndex = 750
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(90, 356)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 761
        Me.Label3.Text = "添加日期:"
        '
        'dtpAdd_rq
        '
        Me.dtpAdd_rq.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpAdd_rq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAdd_rq.Location = New System.Drawing.Point(158, 348)
        Me.dtpAdd_rq.Name = "dtpAdd_rq"
        Me.dtpAdd_rq.Size = New System.Drawing.Size(156, 21)
        Me.dtpAdd_rq.TabIndex = 10
        '
        'txtAdd_gh
        '
        Me.txtAdd_gh.Location = New System.Drawing.Point(158, 376)
        Me.txtAdd_gh.Name = "txtAdd_gh"
        Me.txtAdd_gh.Size = New System.Drawing.Size(92, 21)
        Me.txtAdd_gh.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(92, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 763
        Me.Label4.Text = "添加工号:"
        '
        'txtxfdjbh
        '
        Me.txtxfdjbh.Location = New System.Drawing.Point(158, 430)
        Me.txtxfdjbh.Name = "txtxfdjbh"
        Me.txtxfdjbh.Size = New System.Drawing.Size(92, 21)
        Me.txtxfdjbh.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(69, 438)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 12)
        Me.Label10.TabIndex = 767
        Me.Label10.Text = "消费单据编号:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(68, 410)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 12)
        Me.Label11.TabIndex = 765
        Me.Label11.Text = "最近使用日期:"
        '
        'txtzjsyrq
        '
        Me.txtzjsyrq.Location = New System.Drawing.Point(158, 402)
        Me.txtzjsyrq.Name = "txtzjsyrq"
        Me.txtzjsyrq.Size = New System.Drawing.Size(156, 21)
        Me.txtzjsyrq.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(380, 113)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(179, 12)
        Me.Label12.TabIndex = 768
        Me.Label12.Text = "可使用此券进行消费结算的商品:"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(382, 175)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.Size = New System.Drawing.Size(257, 135)
        Me.dgv.TabIndex = 769
        '
        'btnsale_selectallsplb
        '
        Me.btnsale_selectallsplb.AutoSize = True
        Me.btnsale_selectallsplb.Location = New System.Drawing.Point(576, 147)
        Me.btnsale_selectallsplb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnsale_selectallsplb.Name = "btnsale_selectallsplb"
        Me.btnsale_selectallsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallsplb.TabIndex = 770
        Me.btnsale_selectallsplb.Text = "选中所有"
        Me.btnsale_selectallsplb.UseVisualStyleBackColor = True
        '
        'Optsplb
        '
        Me.Optsplb.AutoSize = True
        Me.Optsplb.Location = New System.Drawing.Point(382, 156)
        Me.Optsplb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Optsplb.Name = "Optsplb"
        Me.Optsplb.Size = New System.Drawing.Size(167, 16)
        Me.Optsplb.TabIndex = 772
        Me.Optsplb.Text = "指定表格中的部分商品类别"
        Me.Optsplb.UseVisualStyleBackColor = True
        '
        'OptAll
        '
        Me.OptAll.AutoSize = True
        Me.OptAll.Checked = True
        Me.OptAll.Location = New System.Drawing.Point(382, 135)
        Me.OptAll.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.OptAll.Name = "OptAll"
        Me.OptAll.Size = New System.Drawing.Size(71, 16)
        Me.OptAll.TabIndex = 771
        Me.OptAll.TabStop = True
        Me.OptAll.Text = "所有商品"
        Me.OptAll.UseVisualStyleBackColor = True
        '
        'txtCreat_Ls_djbh
        '
        Me.txtCreat_Ls_djbh.Location = New System.Drawing.Point(158, 486)
        Me.txtCreat_Ls_djbh.Name = "txtCreat_Ls_djbh"
        Me.txtCreat_Ls_djbh.Size = New System.Drawing.Size(92, 21)
        Me.txtCreat_Ls_djbh.TabIndex = 774
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(46, 494)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(107, 12)
        Me.Label13.TabIndex = 776
        Me.Label13.Text = "生成券的零售单号:"
        '
        'cmbCreat_Sou
        '
        Me.cmbCreat_Sou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCreat_Sou.FormattingEnabled = True
        Me.cmbCreat_Sou.Location = New System.Drawing.Point(158, 459)
        Me.cmbCreat_Sou.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbCreat_Sou.Name = "cmbCreat_Sou"
        Me.cmbCreat_Sou.Size = New System.Drawing.Size(94, 20)
        Me.cmbCreat_Sou.TabIndex = 773
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(103, 466)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 12)
        Me.Label14.TabIndex = 775
        Me.Label14.Text = "券来源:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnsale_selectallstorename)
        Me.Panel3.Controls.Add(Me.optXFStorename_Storename)
        Me.Panel3.Controls.Add(Me.optXFstorename_all)
        Me.Panel3.Controls.Add(Me.dgvxfstorename)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Location = New System.Drawing.Point(370, 316)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(292, 192)
        Me.Panel3.TabIndex = 824
        '
        'btnsale_selectallstorename
        '
        Me.btnsale_selectallstorename.AutoSize = True
        Me.btnsale_selectallstorename.Location = New System.Drawing.Point(209, 41)
        Me.btnsale_selectallstorename.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallstorename.Name = "btnsale_selectallstorename"
        Me.btnsale_selectallstorename.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallstorename.TabIndex = 818
        Me.btnsale_selectallstorename.Text = "选中所有"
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
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(143, 12)
        Me.Label15.TabIndex = 820
        Me.Label15.Text = "可用此券消费结算的门店:"
        '
        'frmdjj_chg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(676, 555)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.txtCreat_Ls_djbh)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbCreat_Sou)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Optsplb)
        Me.Controls.Add(Me.OptAll)
        Me.Controls.Add(Me.btnsale_selectallsplb)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtzjsyrq)
        Me.Controls.Add(Me.txtxfdjbh)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtAdd_gh)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpAdd_rq)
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
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtjhm)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.chkonlyhy)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdjj_chg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "代金券"
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgvxfstorename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUDje As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUDzdxfje As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbsyfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTPyxq_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPyxq_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents cmbzt As System.Windows.Forms.ComboBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtjhm As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkonlyhy As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpAdd_rq As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAdd_gh As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtxfdjbh As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtzjsyrq As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents btnsale_selectallsplb As System.Windows.Forms.Button
    Friend WithEvents Optsplb As System.Windows.Forms.RadioButton
    Friend WithEvents OptAll As System.Windows.Forms.RadioButton
    Friend WithEvents txtCreat_Ls_djbh As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbCreat_Sou As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnsale_selectallstorename As System.Windows.Forms.Button
    Friend WithEvents optXFStorename_Storename As System.Windows.Forms.RadioButton
    Friend WithEvents optXFstorename_all As System.Windows.Forms.RadioButton
    Friend WithEvents dgvxfstorename As System.Windows.Forms.DataGridView
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
