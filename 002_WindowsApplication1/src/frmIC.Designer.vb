Partial Class frmIC
    Inherits System.Windows.Forms.Form


    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnread = New System.Windows.Forms.Button
        Me.btnfk = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtic_fk_kh = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnczje = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btndecje = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtic_fk_xm = New System.Windows.Forms.TextBox
        Me.Panmain = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_find = New System.Windows.Forms.TabPage
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Pan_find = New System.Windows.Forms.Panel
        Me.cmbfind_stop = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.nudfind_je2 = New System.Windows.Forms.NumericUpDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.chkfind_je = New System.Windows.Forms.CheckBox
        Me.nudfind_je1 = New System.Windows.Forms.NumericUpDown
        Me.NUDwxf_out_day = New System.Windows.Forms.NumericUpDown
        Me.chkwxf_out_day = New System.Windows.Forms.CheckBox
        Me.cmbfind_storename = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.DTPcreat_rq2 = New System.Windows.Forms.DateTimePicker
        Me.DTPcreat_rq1 = New System.Windows.Forms.DateTimePicker
        Me.chkcreat_rq = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtfind_kh = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtfind_xm = New System.Windows.Forms.TextBox
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnDgvSet = New System.Windows.Forms.Button
        Me.BtnPrn = New System.Windows.Forms.Button
        Me.btnNoStop = New System.Windows.Forms.Button
        Me.Btnstop = New System.Windows.Forms.Button
        Me.BtnFind = New System.Windows.Forms.Button
        Me.TabPage_read = New System.Windows.Forms.TabPage
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtic_read_jqbh = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtic_read_storename = New System.Windows.Forms.TextBox
        Me.txtic_read_bz = New System.Windows.Forms.RichTextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtic_read_fkrq = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtic_read_stop = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtic_read_xfrq = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtic_read_no = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtic_read_kh = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtic_read_je = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtic_read_xm = New System.Windows.Forms.TextBox
        Me.TabPage_fk = New System.Windows.Forms.TabPage
        Me.Label55 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnpre = New System.Windows.Forms.Button
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.nudic_multfk_num = New System.Windows.Forms.NumericUpDown
        Me.Label48 = New System.Windows.Forms.Label
        Me.nudic_multfk_je = New System.Windows.Forms.NumericUpDown
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtic_multfk_startkh = New System.Windows.Forms.TextBox
        Me.txtic_multfk_xm = New System.Windows.Forms.TextBox
        Me.btnmultfk = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.nudic_fk_je = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbfk_jsfs = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TabPage_cz = New System.Windows.Forms.TabPage
        Me.cmbcz_jsfs = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.nudic_dec_je = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.nudic_cz_je = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabPage_bk = New System.Windows.Forms.TabPage
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtic_bk_new_kh = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnbk = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtic_bk_sou_kh = New System.Windows.Forms.TextBox
        Me.btnbk_check = New System.Windows.Forms.Button
        Me.TabPage_set = New System.Windows.Forms.TabPage
        Me.Label29 = New System.Windows.Forms.Label
        Me.nudickhleng = New System.Windows.Forms.NumericUpDown
        Me.Label28 = New System.Windows.Forms.Label
        Me.btnConnect = New System.Windows.Forms.Button
        Me.cmbcardtype = New System.Windows.Forms.ComboBox
        Me.lbHardVer = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cmbreadertype = New System.Windows.Forms.ComboBox
        Me.lbBaud = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lbPort = New System.Windows.Forms.Label
        Me.comboBaud = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Btnsave = New System.Windows.Forms.Button
        Me.comboPort = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.nudic_fk_zs = New System.Windows.Forms.NumericUpDown
        Me.Label56 = New System.Windows.Forms.Label
        Me.nudic_multfk_zs = New System.Windows.Forms.NumericUpDown
        Me.Label57 = New System.Windows.Forms.Label
        Me.nudic_cz_zs = New System.Windows.Forms.NumericUpDown
        Me.Label58 = New System.Windows.Forms.Label
        Me.Panmain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_find.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_find.SuspendLayout()
        CType(Me.nudfind_je2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudfind_je1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDwxf_out_day, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage_read.SuspendLayout()
        Me.TabPage_fk.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudic_multfk_num, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudic_multfk_je, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudic_fk_je, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_cz.SuspendLayout()
        CType(Me.nudic_dec_je, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudic_cz_je, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_bk.SuspendLayout()
        Me.TabPage_set.SuspendLayout()
        CType(Me.nudickhleng, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudic_fk_zs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudic_multfk_zs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudic_cz_zs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnread
        '
        Me.btnread.Location = New System.Drawing.Point(307, 30)
        Me.btnread.Name = "btnread"
        Me.btnread.Size = New System.Drawing.Size(93, 45)
        Me.btnread.TabIndex = 37
        Me.btnread.Text = "读 卡"
        Me.btnread.UseVisualStyleBackColor = True
        '
        'btnfk
        '
        Me.btnfk.Location = New System.Drawing.Point(175, 166)
        Me.btnfk.Name = "btnfk"
        Me.btnfk.Size = New System.Drawing.Size(98, 47)
        Me.btnfk.TabIndex = 4
        Me.btnfk.Text = "发 卡"
        Me.btnfk.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(76, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "卡号:"
        '
        'txtic_fk_kh
        '
        Me.txtic_fk_kh.Location = New System.Drawing.Point(130, 42)
        Me.txtic_fk_kh.Name = "txtic_fk_kh"
        Me.txtic_fk_kh.Size = New System.Drawing.Size(143, 21)
        Me.txtic_fk_kh.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(62, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "充值:"
        '
        'btnczje
        '
        Me.btnczje.Location = New System.Drawing.Point(280, 57)
        Me.btnczje.Name = "btnczje"
        Me.btnczje.Size = New System.Drawing.Size(93, 84)
        Me.btnczje.TabIndex = 3
        Me.btnczje.Text = "充值金额"
        Me.btnczje.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(157, 342)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "消费:"
        Me.Label4.Visible = False
        '
        'btndecje
        '
        Me.btndecje.Location = New System.Drawing.Point(328, 325)
        Me.btndecje.Name = "btndecje"
        Me.btndecje.Size = New System.Drawing.Size(108, 33)
        Me.btndecje.TabIndex = 28
        Me.btndecje.Text = "消费减"
        Me.btndecje.UseVisualStyleBackColor = True
        Me.btndecje.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(76, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "金额:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(76, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "姓名:"
        '
        'txtic_fk_xm
        '
        Me.txtic_fk_xm.Location = New System.Drawing.Point(130, 73)
        Me.txtic_fk_xm.Name = "txtic_fk_xm"
        Me.txtic_fk_xm.Size = New System.Drawing.Size(143, 21)
        Me.txtic_fk_xm.TabIndex = 1
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1002, 46)
        Me.Panmain.TabIndex = 682
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(94, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "IC卡管理"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage_find)
        Me.TabControl1.Controls.Add(Me.TabPage_read)
        Me.TabControl1.Controls.Add(Me.TabPage_fk)
        Me.TabControl1.Controls.Add(Me.TabPage_cz)
        Me.TabControl1.Controls.Add(Me.TabPage_bk)
        Me.TabControl1.Controls.Add(Me.TabPage_set)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(60, 33)
        Me.TabControl1.Location = New System.Drawing.Point(0, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1002, 642)
        Me.TabControl1.TabIndex = 683
        '
        'TabPage_find
        '
        Me.TabPage_find.Controls.Add(Me.DGV)
        Me.TabPage_find.Controls.Add(Me.Pan_find)
        Me.TabPage_find.Controls.Add(Me.Pan_btn)
        Me.TabPage_find.Location = New System.Drawing.Point(4, 37)
        Me.TabPage_find.Name = "TabPage_find"
        Me.TabPage_find.Size = New System.Drawing.Size(994, 551)
        Me.TabPage_find.TabIndex = 4
        Me.TabPage_find.Text = "IC卡查询\管理 "
        Me.TabPage_find.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(0, 182)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(994, 369)
        Me.DGV.TabIndex = 0
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.cmbfind_stop)
        Me.Pan_find.Controls.Add(Me.Label21)
        Me.Pan_find.Controls.Add(Me.nudfind_je2)
        Me.Pan_find.Controls.Add(Me.Label25)
        Me.Pan_find.Controls.Add(Me.chkfind_je)
        Me.Pan_find.Controls.Add(Me.nudfind_je1)
        Me.Pan_find.Controls.Add(Me.NUDwxf_out_day)
        Me.Pan_find.Controls.Add(Me.chkwxf_out_day)
        Me.Pan_find.Controls.Add(Me.cmbfind_storename)
        Me.Pan_find.Controls.Add(Me.Label26)
        Me.Pan_find.Controls.Add(Me.Label40)
        Me.Pan_find.Controls.Add(Me.DTPcreat_rq2)
        Me.Pan_find.Controls.Add(Me.DTPcreat_rq1)
        Me.Pan_find.Controls.Add(Me.chkcreat_rq)
        Me.Pan_find.Controls.Add(Me.Label43)
        Me.Pan_find.Controls.Add(Me.txtfind_kh)
        Me.Pan_find.Controls.Add(Me.Label45)
        Me.Pan_find.Controls.Add(Me.txtfind_xm)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 44)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(994, 138)
        Me.Pan_find.TabIndex = 2
        '
        'cmbfind_stop
        '
        Me.cmbfind_stop.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbfind_stop.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbfind_stop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfind_stop.FormattingEnabled = True
        Me.cmbfind_stop.Location = New System.Drawing.Point(86, 105)
        Me.cmbfind_stop.Name = "cmbfind_stop"
        Me.cmbfind_stop.Size = New System.Drawing.Size(138, 20)
        Me.cmbfind_stop.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(41, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 750
        Me.Label21.Text = "状态:"
        '
        'nudfind_je2
        '
        Me.nudfind_je2.DecimalPlaces = 2
        Me.nudfind_je2.Location = New System.Drawing.Point(570, 83)
        Me.nudfind_je2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudfind_je2.Name = "nudfind_je2"
        Me.nudfind_je2.Size = New System.Drawing.Size(114, 21)
        Me.nudfind_je2.TabIndex = 11
        Me.nudfind_je2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(544, 89)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 12)
        Me.Label25.TabIndex = 747
        Me.Label25.Text = "到"
        '
        'chkfind_je
        '
        Me.chkfind_je.AutoSize = True
        Me.chkfind_je.Location = New System.Drawing.Point(275, 88)
        Me.chkfind_je.Name = "chkfind_je"
        Me.chkfind_je.Size = New System.Drawing.Size(96, 16)
        Me.chkfind_je.TabIndex = 9
        Me.chkfind_je.Text = "卡内余额: 从"
        Me.chkfind_je.UseVisualStyleBackColor = True
        '
        'nudfind_je1
        '
        Me.nudfind_je1.DecimalPlaces = 2
        Me.nudfind_je1.Location = New System.Drawing.Point(384, 83)
        Me.nudfind_je1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudfind_je1.Name = "nudfind_je1"
        Me.nudfind_je1.Size = New System.Drawing.Size(114, 21)
        Me.nudfind_je1.TabIndex = 10
        Me.nudfind_je1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NUDwxf_out_day
        '
        Me.NUDwxf_out_day.Location = New System.Drawing.Point(420, 15)
        Me.NUDwxf_out_day.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDwxf_out_day.Name = "NUDwxf_out_day"
        Me.NUDwxf_out_day.Size = New System.Drawing.Size(78, 21)
        Me.NUDwxf_out_day.TabIndex = 5
        Me.NUDwxf_out_day.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDwxf_out_day.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'chkwxf_out_day
        '
        Me.chkwxf_out_day.AutoSize = True
        Me.chkwxf_out_day.Location = New System.Drawing.Point(274, 20)
        Me.chkwxf_out_day.Name = "chkwxf_out_day"
        Me.chkwxf_out_day.Size = New System.Drawing.Size(138, 16)
        Me.chkwxf_out_day.TabIndex = 4
        Me.chkwxf_out_day.Text = "超出天数未进行消费:"
        Me.chkwxf_out_day.UseVisualStyleBackColor = True
        '
        'cmbfind_storename
        '
        Me.cmbfind_storename.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbfind_storename.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbfind_storename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfind_storename.FormattingEnabled = True
        Me.cmbfind_storename.Location = New System.Drawing.Point(86, 75)
        Me.cmbfind_storename.Name = "cmbfind_storename"
        Me.cmbfind_storename.Size = New System.Drawing.Size(138, 20)
        Me.cmbfind_storename.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(18, 82)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 12)
        Me.Label26.TabIndex = 743
        Me.Label26.Text = "发卡门店:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(544, 54)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 12)
        Me.Label40.TabIndex = 725
        Me.Label40.Text = "到"
        '
        'DTPcreat_rq2
        '
        Me.DTPcreat_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPcreat_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPcreat_rq2.Location = New System.Drawing.Point(570, 49)
        Me.DTPcreat_rq2.Name = "DTPcreat_rq2"
        Me.DTPcreat_rq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPcreat_rq2.TabIndex = 8
        '
        'DTPcreat_rq1
        '
        Me.DTPcreat_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPcreat_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPcreat_rq1.Location = New System.Drawing.Point(384, 49)
        Me.DTPcreat_rq1.Name = "DTPcreat_rq1"
        Me.DTPcreat_rq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPcreat_rq1.TabIndex = 7
        '
        'chkcreat_rq
        '
        Me.chkcreat_rq.AutoSize = True
        Me.chkcreat_rq.Location = New System.Drawing.Point(275, 54)
        Me.chkcreat_rq.Name = "chkcreat_rq"
        Me.chkcreat_rq.Size = New System.Drawing.Size(96, 16)
        Me.chkcreat_rq.TabIndex = 6
        Me.chkcreat_rq.Text = "发卡日期: 从"
        Me.chkcreat_rq.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(41, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(35, 12)
        Me.Label43.TabIndex = 686
        Me.Label43.Text = "卡号:"
        '
        'txtfind_kh
        '
        Me.txtfind_kh.Location = New System.Drawing.Point(86, 13)
        Me.txtfind_kh.Name = "txtfind_kh"
        Me.txtfind_kh.Size = New System.Drawing.Size(138, 21)
        Me.txtfind_kh.TabIndex = 0
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(41, 52)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(35, 12)
        Me.Label45.TabIndex = 698
        Me.Label45.Text = "姓名:"
        '
        'txtfind_xm
        '
        Me.txtfind_xm.Location = New System.Drawing.Point(86, 44)
        Me.txtfind_xm.Name = "txtfind_xm"
        Me.txtfind_xm.Size = New System.Drawing.Size(138, 21)
        Me.txtfind_xm.TabIndex = 1
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 0)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(994, 44)
        Me.Pan_btn.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btnNoStop)
        Me.Panel2.Controls.Add(Me.Btnstop)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(990, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(403, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(328, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 4
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(241, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 3
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnNoStop
        '
        Me.btnNoStop.AutoSize = True
        Me.btnNoStop.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNoStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNoStop.Location = New System.Drawing.Point(160, 5)
        Me.btnNoStop.Name = "btnNoStop"
        Me.btnNoStop.Size = New System.Drawing.Size(81, 30)
        Me.btnNoStop.TabIndex = 2
        Me.btnNoStop.Text = "卡取消停用"
        Me.btnNoStop.UseVisualStyleBackColor = True
        '
        'Btnstop
        '
        Me.Btnstop.AutoSize = True
        Me.Btnstop.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnstop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnstop.Location = New System.Drawing.Point(79, 5)
        Me.Btnstop.Name = "Btnstop"
        Me.Btnstop.Size = New System.Drawing.Size(81, 30)
        Me.Btnstop.TabIndex = 1
        Me.Btnstop.Text = "卡停用"
        Me.Btnstop.UseVisualStyleBackColor = True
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
        'TabPage_read
        '
        Me.TabPage_read.Controls.Add(Me.Label37)
        Me.TabPage_read.Controls.Add(Me.txtic_read_jqbh)
        Me.TabPage_read.Controls.Add(Me.Label38)
        Me.TabPage_read.Controls.Add(Me.txtic_read_storename)
        Me.TabPage_read.Controls.Add(Me.txtic_read_bz)
        Me.TabPage_read.Controls.Add(Me.Label36)
        Me.TabPage_read.Controls.Add(Me.Label33)
        Me.TabPage_read.Controls.Add(Me.txtic_read_fkrq)
        Me.TabPage_read.Controls.Add(Me.Label34)
        Me.TabPage_read.Controls.Add(Me.txtic_read_stop)
        Me.TabPage_read.Controls.Add(Me.Label35)
        Me.TabPage_read.Controls.Add(Me.txtic_read_xfrq)
        Me.TabPage_read.Controls.Add(Me.Label20)
        Me.TabPage_read.Controls.Add(Me.txtic_read_no)
        Me.TabPage_read.Controls.Add(Me.Label19)
        Me.TabPage_read.Controls.Add(Me.Label13)
        Me.TabPage_read.Controls.Add(Me.Label1)
        Me.TabPage_read.Controls.Add(Me.txtic_read_kh)
        Me.TabPage_read.Controls.Add(Me.Label7)
        Me.TabPage_read.Controls.Add(Me.txtic_read_je)
        Me.TabPage_read.Controls.Add(Me.Label8)
        Me.TabPage_read.Controls.Add(Me.txtic_read_xm)
        Me.TabPage_read.Controls.Add(Me.btnread)
        Me.TabPage_read.Location = New System.Drawing.Point(4, 37)
        Me.TabPage_read.Name = "TabPage_read"
        Me.TabPage_read.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_read.Size = New System.Drawing.Size(994, 551)
        Me.TabPage_read.TabIndex = 0
        Me.TabPage_read.Text = "读卡"
        Me.TabPage_read.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(58, 368)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 12)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "发卡机器:"
        '
        'txtic_read_jqbh
        '
        Me.txtic_read_jqbh.Location = New System.Drawing.Point(130, 365)
        Me.txtic_read_jqbh.Name = "txtic_read_jqbh"
        Me.txtic_read_jqbh.ReadOnly = True
        Me.txtic_read_jqbh.Size = New System.Drawing.Size(197, 21)
        Me.txtic_read_jqbh.TabIndex = 59
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(58, 339)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 12)
        Me.Label38.TabIndex = 58
        Me.Label38.Text = "发卡门店:"
        '
        'txtic_read_storename
        '
        Me.txtic_read_storename.Location = New System.Drawing.Point(130, 334)
        Me.txtic_read_storename.Name = "txtic_read_storename"
        Me.txtic_read_storename.ReadOnly = True
        Me.txtic_read_storename.Size = New System.Drawing.Size(197, 21)
        Me.txtic_read_storename.TabIndex = 57
        '
        'txtic_read_bz
        '
        Me.txtic_read_bz.Location = New System.Drawing.Point(130, 228)
        Me.txtic_read_bz.Name = "txtic_read_bz"
        Me.txtic_read_bz.ReadOnly = True
        Me.txtic_read_bz.Size = New System.Drawing.Size(583, 97)
        Me.txtic_read_bz.TabIndex = 56
        Me.txtic_read_bz.Text = ""
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(82, 228)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(35, 12)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "备注:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(58, 139)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 12)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "发卡日期:"
        '
        'txtic_read_fkrq
        '
        Me.txtic_read_fkrq.Location = New System.Drawing.Point(130, 134)
        Me.txtic_read_fkrq.Name = "txtic_read_fkrq"
        Me.txtic_read_fkrq.ReadOnly = True
        Me.txtic_read_fkrq.Size = New System.Drawing.Size(197, 21)
        Me.txtic_read_fkrq.TabIndex = 52
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(58, 201)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(59, 12)
        Me.Label34.TabIndex = 51
        Me.Label34.Text = "是否停用:"
        '
        'txtic_read_stop
        '
        Me.txtic_read_stop.Location = New System.Drawing.Point(130, 196)
        Me.txtic_read_stop.Name = "txtic_read_stop"
        Me.txtic_read_stop.ReadOnly = True
        Me.txtic_read_stop.Size = New System.Drawing.Size(134, 21)
        Me.txtic_read_stop.TabIndex = 50
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(34, 170)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(83, 12)
        Me.Label35.TabIndex = 49
        Me.Label35.Text = "最新消费日期:"
        '
        'txtic_read_xfrq
        '
        Me.txtic_read_xfrq.Location = New System.Drawing.Point(130, 165)
        Me.txtic_read_xfrq.Name = "txtic_read_xfrq"
        Me.txtic_read_xfrq.ReadOnly = True
        Me.txtic_read_xfrq.Size = New System.Drawing.Size(197, 21)
        Me.txtic_read_xfrq.TabIndex = 48
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(70, 400)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 12)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "卡序号:"
        '
        'txtic_read_no
        '
        Me.txtic_read_no.Location = New System.Drawing.Point(130, 395)
        Me.txtic_read_no.Name = "txtic_read_no"
        Me.txtic_read_no.ReadOnly = True
        Me.txtic_read_no.Size = New System.Drawing.Size(197, 21)
        Me.txtic_read_no.TabIndex = 46
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(426, 59)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(173, 12)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "2.只可以读取已经发卡过的IC卡"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(426, 37)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(191, 12)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "1.读卡前请先将IC卡放在读卡器上."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(82, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "卡号:"
        '
        'txtic_read_kh
        '
        Me.txtic_read_kh.Location = New System.Drawing.Point(130, 41)
        Me.txtic_read_kh.Name = "txtic_read_kh"
        Me.txtic_read_kh.ReadOnly = True
        Me.txtic_read_kh.Size = New System.Drawing.Size(134, 21)
        Me.txtic_read_kh.TabIndex = 42
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(82, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "金额:"
        '
        'txtic_read_je
        '
        Me.txtic_read_je.Location = New System.Drawing.Point(130, 104)
        Me.txtic_read_je.Name = "txtic_read_je"
        Me.txtic_read_je.ReadOnly = True
        Me.txtic_read_je.Size = New System.Drawing.Size(134, 21)
        Me.txtic_read_je.TabIndex = 40
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(82, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "姓名:"
        '
        'txtic_read_xm
        '
        Me.txtic_read_xm.Location = New System.Drawing.Point(130, 72)
        Me.txtic_read_xm.Name = "txtic_read_xm"
        Me.txtic_read_xm.ReadOnly = True
        Me.txtic_read_xm.Size = New System.Drawing.Size(134, 21)
        Me.txtic_read_xm.TabIndex = 38
        '
        'TabPage_fk
        '
        Me.TabPage_fk.Controls.Add(Me.Label55)
        Me.TabPage_fk.Controls.Add(Me.GroupBox2)
        Me.TabPage_fk.Controls.Add(Me.GroupBox1)
        Me.TabPage_fk.Controls.Add(Me.cmbfk_jsfs)
        Me.TabPage_fk.Controls.Add(Me.Label31)
        Me.TabPage_fk.Location = New System.Drawing.Point(4, 37)
        Me.TabPage_fk.Name = "TabPage_fk"
        Me.TabPage_fk.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_fk.Size = New System.Drawing.Size(994, 601)
        Me.TabPage_fk.TabIndex = 1
        Me.TabPage_fk.Text = "发卡"
        Me.TabPage_fk.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.Location = New System.Drawing.Point(349, 34)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(353, 12)
        Me.Label55.TabIndex = 746
        Me.Label55.Text = "注 : 不可以将两张IC卡片同时(或是挨的很近)放在刷卡器上"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nudic_multfk_zs)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.btnpre)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.nudic_multfk_num)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.nudic_multfk_je)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.txtic_multfk_startkh)
        Me.GroupBox2.Controls.Add(Me.txtic_multfk_xm)
        Me.GroupBox2.Controls.Add(Me.btnmultfk)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Location = New System.Drawing.Point(26, 316)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(915, 271)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "批量发卡"
        '
        'btnpre
        '
        Me.btnpre.AutoSize = True
        Me.btnpre.Location = New System.Drawing.Point(29, 230)
        Me.btnpre.Margin = New System.Windows.Forms.Padding(2)
        Me.btnpre.Name = "btnpre"
        Me.btnpre.Size = New System.Drawing.Size(125, 23)
        Me.btnpre.TabIndex = 6
        Me.btnpre.Text = "预览生成的号码列表"
        Me.btnpre.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(323, 184)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(239, 12)
        Me.Label54.TabIndex = 50
        Me.Label54.Text = " （卡片的编号 要与 软件提示的编号相同）"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(336, 143)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(419, 12)
        Me.Label53.TabIndex = 49
        Me.Label53.Text = "点击确定,读卡器会有【嘀】,完成第一张卡的发卡.（如果发卡失败会有提示）"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(325, 206)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(239, 12)
        Me.Label52.TabIndex = 48
        Me.Label52.Text = "6.重复 5 操作，一直到所有的卡完成发卡。"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(325, 165)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(353, 12)
        Me.Label51.TabIndex = 47
        Me.Label51.Text = "5.然后再第二张要充值的卡放到读卡器上，点击确认，开始发卡  "
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(325, 124)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(419, 12)
        Me.Label50.TabIndex = 46
        Me.Label50.Text = "4.点击【批量发卡】按钮，软件会弹窗提示，请放卡号=xxxxxx的卡到读卡器上"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(325, 102)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(239, 12)
        Me.Label49.TabIndex = 45
        Me.Label49.Text = "3.金额 : 是指发卡充值到每一张卡里的金额"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(325, 80)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(365, 12)
        Me.Label41.TabIndex = 44
        Me.Label41.Text = "2.姓名 : 可以空白,不录入如果录入了则所有的卡里写入相同的名字"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(325, 58)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(383, 12)
        Me.Label39.TabIndex = 43
        Me.Label39.Text = "1.先设置起始卡号, 和需要充值的张数( 如起始：002000 , 张数: 100)"
        '
        'nudic_multfk_num
        '
        Me.nudic_multfk_num.Location = New System.Drawing.Point(130, 77)
        Me.nudic_multfk_num.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_multfk_num.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudic_multfk_num.Name = "nudic_multfk_num"
        Me.nudic_multfk_num.Size = New System.Drawing.Size(143, 21)
        Me.nudic_multfk_num.TabIndex = 1
        Me.nudic_multfk_num.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudic_multfk_num.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(52, 87)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 12)
        Me.Label48.TabIndex = 41
        Me.Label48.Text = "充值的张数:"
        '
        'nudic_multfk_je
        '
        Me.nudic_multfk_je.DecimalPlaces = 2
        Me.nudic_multfk_je.Location = New System.Drawing.Point(130, 143)
        Me.nudic_multfk_je.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_multfk_je.Name = "nudic_multfk_je"
        Me.nudic_multfk_je.Size = New System.Drawing.Size(143, 21)
        Me.nudic_multfk_je.TabIndex = 3
        Me.nudic_multfk_je.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.Location = New System.Drawing.Point(325, 33)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(83, 12)
        Me.Label42.TabIndex = 37
        Me.Label42.Text = "批量发卡方法" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtic_multfk_startkh
        '
        Me.txtic_multfk_startkh.Location = New System.Drawing.Point(130, 42)
        Me.txtic_multfk_startkh.Name = "txtic_multfk_startkh"
        Me.txtic_multfk_startkh.Size = New System.Drawing.Size(143, 21)
        Me.txtic_multfk_startkh.TabIndex = 0
        '
        'txtic_multfk_xm
        '
        Me.txtic_multfk_xm.Location = New System.Drawing.Point(130, 112)
        Me.txtic_multfk_xm.Name = "txtic_multfk_xm"
        Me.txtic_multfk_xm.Size = New System.Drawing.Size(143, 21)
        Me.txtic_multfk_xm.TabIndex = 2
        '
        'btnmultfk
        '
        Me.btnmultfk.Location = New System.Drawing.Point(175, 206)
        Me.btnmultfk.Name = "btnmultfk"
        Me.btnmultfk.Size = New System.Drawing.Size(98, 47)
        Me.btnmultfk.TabIndex = 5
        Me.btnmultfk.Text = "批量发卡"
        Me.btnmultfk.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(76, 119)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(35, 12)
        Me.Label44.TabIndex = 25
        Me.Label44.Text = "姓名:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(52, 49)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(59, 12)
        Me.Label46.TabIndex = 35
        Me.Label46.Text = "起始卡号:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(76, 151)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(35, 12)
        Me.Label47.TabIndex = 27
        Me.Label47.Text = "金额:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nudic_fk_zs)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.nudic_fk_je)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtic_fk_kh)
        Me.GroupBox1.Controls.Add(Me.txtic_fk_xm)
        Me.GroupBox1.Controls.Add(Me.btnfk)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(915, 231)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "单张卡发卡"
        '
        'nudic_fk_je
        '
        Me.nudic_fk_je.DecimalPlaces = 2
        Me.nudic_fk_je.Location = New System.Drawing.Point(130, 104)
        Me.nudic_fk_je.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_fk_je.Name = "nudic_fk_je"
        Me.nudic_fk_je.Size = New System.Drawing.Size(143, 21)
        Me.nudic_fk_je.TabIndex = 2
        Me.nudic_fk_je.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(325, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(185, 12)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "3.金额是指发卡后充值进去的金额"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(325, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(113, 12)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "2.卡姓名可以不填写"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(325, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(287, 12)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "1.卡号作为查询消费记录、补卡的号码,要求进行填写"
        '
        'cmbfk_jsfs
        '
        Me.cmbfk_jsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbfk_jsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbfk_jsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbfk_jsfs.FormattingEnabled = True
        Me.cmbfk_jsfs.Location = New System.Drawing.Point(104, 26)
        Me.cmbfk_jsfs.Name = "cmbfk_jsfs"
        Me.cmbfk_jsfs.Size = New System.Drawing.Size(195, 20)
        Me.cmbfk_jsfs.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label31.Location = New System.Drawing.Point(33, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 12)
        Me.Label31.TabIndex = 745
        Me.Label31.Text = "付款方式:"
        '
        'TabPage_cz
        '
        Me.TabPage_cz.Controls.Add(Me.nudic_cz_zs)
        Me.TabPage_cz.Controls.Add(Me.Label58)
        Me.TabPage_cz.Controls.Add(Me.cmbcz_jsfs)
        Me.TabPage_cz.Controls.Add(Me.Label32)
        Me.TabPage_cz.Controls.Add(Me.nudic_dec_je)
        Me.TabPage_cz.Controls.Add(Me.Label15)
        Me.TabPage_cz.Controls.Add(Me.nudic_cz_je)
        Me.TabPage_cz.Controls.Add(Me.Label14)
        Me.TabPage_cz.Controls.Add(Me.btnczje)
        Me.TabPage_cz.Controls.Add(Me.Label4)
        Me.TabPage_cz.Controls.Add(Me.Label5)
        Me.TabPage_cz.Controls.Add(Me.btndecje)
        Me.TabPage_cz.Location = New System.Drawing.Point(4, 37)
        Me.TabPage_cz.Name = "TabPage_cz"
        Me.TabPage_cz.Size = New System.Drawing.Size(994, 601)
        Me.TabPage_cz.TabIndex = 2
        Me.TabPage_cz.Text = "充值"
        Me.TabPage_cz.UseVisualStyleBackColor = True
        '
        'cmbcz_jsfs
        '
        Me.cmbcz_jsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbcz_jsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcz_jsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcz_jsfs.FormattingEnabled = True
        Me.cmbcz_jsfs.Location = New System.Drawing.Point(109, 122)
        Me.cmbcz_jsfs.Name = "cmbcz_jsfs"
        Me.cmbcz_jsfs.Size = New System.Drawing.Size(143, 20)
        Me.cmbcz_jsfs.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(38, 129)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 12)
        Me.Label32.TabIndex = 747
        Me.Label32.Text = "付款方式:"
        '
        'nudic_dec_je
        '
        Me.nudic_dec_je.DecimalPlaces = 2
        Me.nudic_dec_je.Location = New System.Drawing.Point(213, 333)
        Me.nudic_dec_je.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_dec_je.Name = "nudic_dec_je"
        Me.nudic_dec_je.Size = New System.Drawing.Size(94, 21)
        Me.nudic_dec_je.TabIndex = 48
        Me.nudic_dec_je.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudic_dec_je.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(64, 212)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(263, 12)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "2.充值只针对已经发卡的IC卡,空白卡不可以充值"
        '
        'nudic_cz_je
        '
        Me.nudic_cz_je.DecimalPlaces = 2
        Me.nudic_cz_je.Location = New System.Drawing.Point(109, 57)
        Me.nudic_cz_je.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_cz_je.Name = "nudic_cz_je"
        Me.nudic_cz_je.Size = New System.Drawing.Size(94, 21)
        Me.nudic_cz_je.TabIndex = 0
        Me.nudic_cz_je.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(64, 177)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(191, 12)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "1.充值前请先将IC卡放在读卡器上."
        '
        'TabPage_bk
        '
        Me.TabPage_bk.Controls.Add(Me.Label23)
        Me.TabPage_bk.Controls.Add(Me.txtic_bk_new_kh)
        Me.TabPage_bk.Controls.Add(Me.Label22)
        Me.TabPage_bk.Controls.Add(Me.Label16)
        Me.TabPage_bk.Controls.Add(Me.Label17)
        Me.TabPage_bk.Controls.Add(Me.Label18)
        Me.TabPage_bk.Controls.Add(Me.btnbk)
        Me.TabPage_bk.Controls.Add(Me.Label9)
        Me.TabPage_bk.Controls.Add(Me.txtic_bk_sou_kh)
        Me.TabPage_bk.Controls.Add(Me.btnbk_check)
        Me.TabPage_bk.Location = New System.Drawing.Point(4, 37)
        Me.TabPage_bk.Name = "TabPage_bk"
        Me.TabPage_bk.Size = New System.Drawing.Size(994, 601)
        Me.TabPage_bk.TabIndex = 3
        Me.TabPage_bk.Text = "补卡"
        Me.TabPage_bk.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(75, 276)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(377, 12)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "旧卡的信息将不存在,旧卡的信息全部复制到新卡,消费记录都在新卡上"
        '
        'txtic_bk_new_kh
        '
        Me.txtic_bk_new_kh.Location = New System.Drawing.Point(125, 135)
        Me.txtic_bk_new_kh.Name = "txtic_bk_new_kh"
        Me.txtic_bk_new_kh.Size = New System.Drawing.Size(143, 21)
        Me.txtic_bk_new_kh.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(63, 142)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 12)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "新卡号:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(63, 255)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(425, 12)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "3.将新卡片放在读卡器上，输入新IC卡的卡号，点击 【补卡】 ，完成补卡操作"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(63, 227)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(305, 12)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "2.可先点击 【检查卡号】 ,检查录入的原卡号是否正确."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(63, 199)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(317, 12)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "1.补卡前先录入原卡号 ( 原卡号是指发卡时录入的卡号  )"
        '
        'btnbk
        '
        Me.btnbk.Location = New System.Drawing.Point(281, 128)
        Me.btnbk.Name = "btnbk"
        Me.btnbk.Size = New System.Drawing.Size(73, 33)
        Me.btnbk.TabIndex = 3
        Me.btnbk.Text = "补卡"
        Me.btnbk.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(63, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "原卡号:"
        '
        'txtic_bk_sou_kh
        '
        Me.txtic_bk_sou_kh.Location = New System.Drawing.Point(125, 64)
        Me.txtic_bk_sou_kh.Name = "txtic_bk_sou_kh"
        Me.txtic_bk_sou_kh.Size = New System.Drawing.Size(143, 21)
        Me.txtic_bk_sou_kh.TabIndex = 0
        '
        'btnbk_check
        '
        Me.btnbk_check.Location = New System.Drawing.Point(281, 55)
        Me.btnbk_check.Name = "btnbk_check"
        Me.btnbk_check.Size = New System.Drawing.Size(73, 33)
        Me.btnbk_check.TabIndex = 1
        Me.btnbk_check.Text = "检查卡号"
        Me.btnbk_check.UseVisualStyleBackColor = True
        '
        'TabPage_set
        '
        Me.TabPage_set.Controls.Add(Me.Label29)
        Me.TabPage_set.Controls.Add(Me.nudickhleng)
        Me.TabPage_set.Controls.Add(Me.Label28)
        Me.TabPage_set.Controls.Add(Me.btnConnect)
        Me.TabPage_set.Controls.Add(Me.cmbcardtype)
        Me.TabPage_set.Controls.Add(Me.lbHardVer)
        Me.TabPage_set.Controls.Add(Me.Label24)
        Me.TabPage_set.Controls.Add(Me.cmbreadertype)
        Me.TabPage_set.Controls.Add(Me.lbBaud)
        Me.TabPage_set.Controls.Add(Me.Label27)
        Me.TabPage_set.Controls.Add(Me.lbPort)
        Me.TabPage_set.Controls.Add(Me.comboBaud)
        Me.TabPage_set.Controls.Add(Me.Panel3)
        Me.TabPage_set.Controls.Add(Me.comboPort)
        Me.TabPage_set.Controls.Add(Me.Label30)
        Me.TabPage_set.Location = New System.Drawing.Point(4, 37)
        Me.TabPage_set.Name = "TabPage_set"
        Me.TabPage_set.Size = New System.Drawing.Size(994, 551)
        Me.TabPage_set.TabIndex = 5
        Me.TabPage_set.Text = "设置"
        Me.TabPage_set.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(152, 278)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(197, 12)
        Me.Label29.TabIndex = 194
        Me.Label29.Text = "如:卡号是 01234567  , 则长度 = 8"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudickhleng
        '
        Me.nudickhleng.Location = New System.Drawing.Point(154, 243)
        Me.nudickhleng.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.nudickhleng.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudickhleng.Name = "nudickhleng"
        Me.nudickhleng.Size = New System.Drawing.Size(143, 21)
        Me.nudickhleng.TabIndex = 5
        Me.nudickhleng.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudickhleng.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(45, 251)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 12)
        Me.Label28.TabIndex = 192
        Me.Label28.Text = "卡号的字符长度:"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(331, 167)
        Me.btnConnect.Margin = New System.Windows.Forms.Padding(2)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(101, 31)
        Me.btnConnect.TabIndex = 4
        Me.btnConnect.Text = "测试连接"
        '
        'cmbcardtype
        '
        Me.cmbcardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcardtype.Location = New System.Drawing.Point(154, 116)
        Me.cmbcardtype.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbcardtype.Name = "cmbcardtype"
        Me.cmbcardtype.Size = New System.Drawing.Size(144, 20)
        Me.cmbcardtype.TabIndex = 1
        '
        'lbHardVer
        '
        Me.lbHardVer.Location = New System.Drawing.Point(550, 175)
        Me.lbHardVer.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbHardVer.Name = "lbHardVer"
        Me.lbHardVer.Size = New System.Drawing.Size(192, 21)
        Me.lbHardVer.TabIndex = 186
        Me.lbHardVer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(93, 121)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 12)
        Me.Label24.TabIndex = 191
        Me.Label24.Text = "卡类型:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbreadertype
        '
        Me.cmbreadertype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbreadertype.Location = New System.Drawing.Point(154, 85)
        Me.cmbreadertype.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbreadertype.Name = "cmbreadertype"
        Me.cmbreadertype.Size = New System.Drawing.Size(144, 20)
        Me.cmbreadertype.TabIndex = 0
        '
        'lbBaud
        '
        Me.lbBaud.AutoSize = True
        Me.lbBaud.Location = New System.Drawing.Point(93, 183)
        Me.lbBaud.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbBaud.Name = "lbBaud"
        Me.lbBaud.Size = New System.Drawing.Size(47, 12)
        Me.lbBaud.TabIndex = 184
        Me.lbBaud.Text = "波特率:"
        Me.lbBaud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(69, 90)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 12)
        Me.Label27.TabIndex = 189
        Me.Label27.Text = "读卡器类型:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPort
        '
        Me.lbPort.AutoSize = True
        Me.lbPort.Location = New System.Drawing.Point(21, 152)
        Me.lbPort.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbPort.Name = "lbPort"
        Me.lbPort.Size = New System.Drawing.Size(119, 12)
        Me.lbPort.TabIndex = 183
        Me.lbPort.Text = "读卡器的连接端口号:"
        Me.lbPort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboBaud
        '
        Me.comboBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBaud.Location = New System.Drawing.Point(154, 178)
        Me.comboBaud.Margin = New System.Windows.Forms.Padding(2)
        Me.comboBaud.Name = "comboBaud"
        Me.comboBaud.Size = New System.Drawing.Size(144, 20)
        Me.comboBaud.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(994, 44)
        Me.Panel3.TabIndex = 188
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnsave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Size = New System.Drawing.Size(669, 40)
        Me.Panel1.TabIndex = 0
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
        'comboPort
        '
        Me.comboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboPort.Location = New System.Drawing.Point(154, 147)
        Me.comboPort.Margin = New System.Windows.Forms.Padding(2)
        Me.comboPort.Name = "comboPort"
        Me.comboPort.Size = New System.Drawing.Size(144, 20)
        Me.comboPort.TabIndex = 2
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(464, 174)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(72, 21)
        Me.Label30.TabIndex = 185
        Me.Label30.Text = "硬件版本号:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudic_fk_zs
        '
        Me.nudic_fk_zs.DecimalPlaces = 2
        Me.nudic_fk_zs.Location = New System.Drawing.Point(130, 135)
        Me.nudic_fk_zs.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_fk_zs.Name = "nudic_fk_zs"
        Me.nudic_fk_zs.Size = New System.Drawing.Size(143, 21)
        Me.nudic_fk_zs.TabIndex = 3
        Me.nudic_fk_zs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(76, 143)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(35, 12)
        Me.Label56.TabIndex = 41
        Me.Label56.Text = "赠送:"
        '
        'nudic_multfk_zs
        '
        Me.nudic_multfk_zs.DecimalPlaces = 2
        Me.nudic_multfk_zs.Location = New System.Drawing.Point(130, 175)
        Me.nudic_multfk_zs.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_multfk_zs.Name = "nudic_multfk_zs"
        Me.nudic_multfk_zs.Size = New System.Drawing.Size(143, 21)
        Me.nudic_multfk_zs.TabIndex = 4
        Me.nudic_multfk_zs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(76, 183)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(35, 12)
        Me.Label57.TabIndex = 53
        Me.Label57.Text = "赠送:"
        '
        'nudic_cz_zs
        '
        Me.nudic_cz_zs.DecimalPlaces = 2
        Me.nudic_cz_zs.Location = New System.Drawing.Point(109, 89)
        Me.nudic_cz_zs.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudic_cz_zs.Name = "nudic_cz_zs"
        Me.nudic_cz_zs.Size = New System.Drawing.Size(94, 21)
        Me.nudic_cz_zs.TabIndex = 1
        Me.nudic_cz_zs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(62, 97)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(35, 12)
        Me.Label58.TabIndex = 749
        Me.Label58.Text = "赠送:"
        '
        'frmIC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 688)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panmain)
        Me.Name = "frmIC"
        Me.Text = "IC卡管理"
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_find.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        CType(Me.nudfind_je2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudfind_je1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDwxf_out_day, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage_read.ResumeLayout(False)
        Me.TabPage_read.PerformLayout()
        Me.TabPage_fk.ResumeLayout(False)
        Me.TabPage_fk.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudic_multfk_num, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudic_multfk_je, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudic_fk_je, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_cz.ResumeLayout(False)
        Me.TabPage_cz.PerformLayout()
        CType(Me.nudic_dec_je, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudic_cz_je, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_bk.ResumeLayout(False)
        Me.TabPage_bk.PerformLayout()
        Me.TabPage_set.ResumeLayout(False)
        Me.TabPage_set.PerformLayout()
        CType(Me.nudickhleng, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudic_fk_zs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudic_multfk_zs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudic_cz_zs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
