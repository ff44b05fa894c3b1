<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReport_StoreName_Run_State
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
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnchart = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.零售记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.经营报表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.出入金记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.Pandj = New System.Windows.Forms.Panel()
        Me.cmbywtype = New System.Windows.Forms.ComboBox()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.Pansj2 = New System.Windows.Forms.Panel()
        Me.dtptj_day_end = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_jd = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_ndtb_end_year = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_ndtb_start_year = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_day_Start = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_month = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_year = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_ndtb_end_sj = New System.Windows.Forms.DateTimePicker()
        Me.dtptj_ndtb_start_sj = New System.Windows.Forms.DateTimePicker()
        Me.opttj_jd = New System.Windows.Forms.RadioButton()
        Me.opttj_ndtb = New System.Windows.Forms.RadioButton()
        Me.opttj_day = New System.Windows.Forms.RadioButton()
        Me.opttj_month = New System.Windows.Forms.RadioButton()
        Me.opttj_year = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Pansj1 = New System.Windows.Forms.Panel()
        Me.dtpsj2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpsj1 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnkdl_select_sp = New System.Windows.Forms.Button()
        Me.lbLbmc2 = New System.Windows.Forms.Label()
        Me.BtnLb_GEt2 = New System.Windows.Forms.Button()
        Me.opttype_splb2 = New System.Windows.Forms.RadioButton()
        Me.lbLbmc_simp = New System.Windows.Forms.Label()
        Me.BtnLb_GEt = New System.Windows.Forms.Button()
        Me.opttype_splb = New System.Windows.Forms.RadioButton()
        Me.opttype_kdl = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.Pandj.SuspendLayout()
        Me.Pansj2.SuspendLayout()
        Me.Pansj1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(241, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 3
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(154, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 2
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btnchart)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(691, 40)
        Me.Panel2.TabIndex = 0
        '
        'btnchart
        '
        Me.btnchart.AutoSize = True
        Me.btnchart.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchart.Location = New System.Drawing.Point(79, 5)
        Me.btnchart.Name = "btnchart"
        Me.btnchart.Size = New System.Drawing.Size(75, 30)
        Me.btnchart.TabIndex = 1
        Me.btnchart.Text = "显示图表"
        Me.btnchart.UseVisualStyleBackColor = True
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
        Me.BtnFind.Tag = ""
        Me.BtnFind.Text = "&F 统计"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        '零售记录ToolStripMenuItem
        '
        Me.零售记录ToolStripMenuItem.Name = "零售记录ToolStripMenuItem"
        Me.零售记录ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.零售记录ToolStripMenuItem.Text = "零售记录"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "店铺运营情况"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 6)
        '
        '经营报表ToolStripMenuItem
        '
        Me.经营报表ToolStripMenuItem.Name = "经营报表ToolStripMenuItem"
        Me.经营报表ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.经营报表ToolStripMenuItem.Text = "经营报表"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.经营报表ToolStripMenuItem, Me.ToolStripMenuItem1, Me.零售记录ToolStripMenuItem, Me.出入金记录ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 76)
        '
        '出入金记录ToolStripMenuItem
        '
        Me.出入金记录ToolStripMenuItem.Name = "出入金记录ToolStripMenuItem"
        Me.出入金记录ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.出入金记录ToolStripMenuItem.Text = "出入金记录"
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.Pandj)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(702, 261)
        Me.Pan_find.TabIndex = 0
        '
        'Pandj
        '
        Me.Pandj.Controls.Add(Me.cmbywtype)
        Me.Pandj.Controls.Add(Me.cmbStoreName)
        Me.Pandj.Controls.Add(Me.Pansj2)
        Me.Pandj.Controls.Add(Me.Pansj1)
        Me.Pandj.Controls.Add(Me.Label2)
        Me.Pandj.Controls.Add(Me.Panel3)
        Me.Pandj.Controls.Add(Me.Label5)
        Me.Pandj.Controls.Add(Me.Label7)
        Me.Pandj.Location = New System.Drawing.Point(0, 0)
        Me.Pandj.Name = "Pandj"
        Me.Pandj.Size = New System.Drawing.Size(692, 258)
        Me.Pandj.TabIndex = 0
        '
        'cmbywtype
        '
        Me.cmbywtype.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbywtype.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbywtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbywtype.FormattingEnabled = True
        Me.cmbywtype.Location = New System.Drawing.Point(79, 37)
        Me.cmbywtype.Name = "cmbywtype"
        Me.cmbywtype.Size = New System.Drawing.Size(149, 20)
        Me.cmbywtype.TabIndex = 2
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(80, 10)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(149, 20)
        Me.cmbStoreName.TabIndex = 1
        '
        'Pansj2
        '
        Me.Pansj2.Controls.Add(Me.dtptj_day_end)
        Me.Pansj2.Controls.Add(Me.dtptj_jd)
        Me.Pansj2.Controls.Add(Me.dtptj_ndtb_end_year)
        Me.Pansj2.Controls.Add(Me.dtptj_ndtb_start_year)
        Me.Pansj2.Controls.Add(Me.dtptj_day_Start)
        Me.Pansj2.Controls.Add(Me.dtptj_month)
        Me.Pansj2.Controls.Add(Me.dtptj_year)
        Me.Pansj2.Controls.Add(Me.dtptj_ndtb_end_sj)
        Me.Pansj2.Controls.Add(Me.dtptj_ndtb_start_sj)
        Me.Pansj2.Controls.Add(Me.opttj_jd)
        Me.Pansj2.Controls.Add(Me.opttj_ndtb)
        Me.Pansj2.Controls.Add(Me.opttj_day)
        Me.Pansj2.Controls.Add(Me.opttj_month)
        Me.Pansj2.Controls.Add(Me.opttj_year)
        Me.Pansj2.Controls.Add(Me.Label8)
        Me.Pansj2.Controls.Add(Me.Label9)
        Me.Pansj2.Controls.Add(Me.Label1)
        Me.Pansj2.Controls.Add(Me.Label29)
        Me.Pansj2.Location = New System.Drawing.Point(392, 6)
        Me.Pansj2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Pansj2.Name = "Pansj2"
        Me.Pansj2.Size = New System.Drawing.Size(293, 246)
        Me.Pansj2.TabIndex = 4
        '
        'dtptj_day_end
        '
        Me.dtptj_day_end.CustomFormat = "yyyy-MM-dd HH点"
        Me.dtptj_day_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_day_end.Location = New System.Drawing.Point(130, 110)
        Me.dtptj_day_end.Name = "dtptj_day_end"
        Me.dtptj_day_end.Size = New System.Drawing.Size(154, 21)
        Me.dtptj_day_end.TabIndex = 4
        '
        'dtptj_jd
        '
        Me.dtptj_jd.CustomFormat = "yyyy"
        Me.dtptj_jd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_jd.Location = New System.Drawing.Point(130, 31)
        Me.dtptj_jd.Name = "dtptj_jd"
        Me.dtptj_jd.Size = New System.Drawing.Size(154, 21)
        Me.dtptj_jd.TabIndex = 1
        '
        'dtptj_ndtb_end_year
        '
        Me.dtptj_ndtb_end_year.CustomFormat = "yyyy"
        Me.dtptj_ndtb_end_year.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_ndtb_end_year.Location = New System.Drawing.Point(154, 164)
        Me.dtptj_ndtb_end_year.Name = "dtptj_ndtb_end_year"
        Me.dtptj_ndtb_end_year.Size = New System.Drawing.Size(131, 21)
        Me.dtptj_ndtb_end_year.TabIndex = 6
        '
        'dtptj_ndtb_start_year
        '
        Me.dtptj_ndtb_start_year.CustomFormat = "yyyy"
        Me.dtptj_ndtb_start_year.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_ndtb_start_year.Location = New System.Drawing.Point(154, 137)
        Me.dtptj_ndtb_start_year.Name = "dtptj_ndtb_start_year"
        Me.dtptj_ndtb_start_year.Size = New System.Drawing.Size(131, 21)
        Me.dtptj_ndtb_start_year.TabIndex = 5
        '
        'dtptj_day_Start
        '
        Me.dtptj_day_Start.CustomFormat = "yyyy-MM-dd HH点"
        Me.dtptj_day_Start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_day_Start.Location = New System.Drawing.Point(130, 84)
        Me.dtptj_day_Start.Name = "dtptj_day_Start"
        Me.dtptj_day_Start.Size = New System.Drawing.Size(154, 21)
        Me.dtptj_day_Start.TabIndex = 3
        '
        'dtptj_month
        '
        Me.dtptj_month.CustomFormat = "yyyy-MM"
        Me.dtptj_month.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_month.Location = New System.Drawing.Point(130, 58)
        Me.dtptj_month.Name = "dtptj_month"
        Me.dtptj_month.Size = New System.Drawing.Size(154, 21)
        Me.dtptj_month.TabIndex = 2
        '
        'dtptj_year
        '
        Me.dtptj_year.CustomFormat = "yyyy"
        Me.dtptj_year.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_year.Location = New System.Drawing.Point(130, 4)
        Me.dtptj_year.Name = "dtptj_year"
        Me.dtptj_year.Size = New System.Drawing.Size(154, 21)
        Me.dtptj_year.TabIndex = 0
        '
        'dtptj_ndtb_end_sj
        '
        Me.dtptj_ndtb_end_sj.CustomFormat = "MM-dd HH:mm:ss"
        Me.dtptj_ndtb_end_sj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_ndtb_end_sj.Location = New System.Drawing.Point(154, 217)
        Me.dtptj_ndtb_end_sj.Name = "dtptj_ndtb_end_sj"
        Me.dtptj_ndtb_end_sj.Size = New System.Drawing.Size(131, 21)
        Me.dtptj_ndtb_end_sj.TabIndex = 8
        '
        'dtptj_ndtb_start_sj
        '
        Me.dtptj_ndtb_start_sj.CustomFormat = "MM-dd HH:mm:ss"
        Me.dtptj_ndtb_start_sj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtptj_ndtb_start_sj.Location = New System.Drawing.Point(154, 190)
        Me.dtptj_ndtb_start_sj.Name = "dtptj_ndtb_start_sj"
        Me.dtptj_ndtb_start_sj.Size = New System.Drawing.Size(131, 21)
        Me.dtptj_ndtb_start_sj.TabIndex = 7
        '
        'opttj_jd
        '
        Me.opttj_jd.AutoSize = True
        Me.opttj_jd.Location = New System.Drawing.Point(10, 35)
        Me.opttj_jd.Name = "opttj_jd"
        Me.opttj_jd.Size = New System.Drawing.Size(95, 16)
        Me.opttj_jd.TabIndex = 739
        Me.opttj_jd.Text = "年度（4季）:"
        Me.opttj_jd.UseVisualStyleBackColor = True
        '
        'opttj_ndtb
        '
        Me.opttj_ndtb.AutoSize = True
        Me.opttj_ndtb.Location = New System.Drawing.Point(10, 141)
        Me.opttj_ndtb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.opttj_ndtb.Name = "opttj_ndtb"
        Me.opttj_ndtb.Size = New System.Drawing.Size(77, 16)
        Me.opttj_ndtb.TabIndex = 737
        Me.opttj_ndtb.Text = "年度同比:"
        Me.opttj_ndtb.UseVisualStyleBackColor = True
        '
        'opttj_day
        '
        Me.opttj_day.AutoSize = True
        Me.opttj_day.Location = New System.Drawing.Point(10, 89)
        Me.opttj_day.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.opttj_day.Name = "opttj_day"
        Me.opttj_day.Size = New System.Drawing.Size(113, 16)
        Me.opttj_day.TabIndex = 736
        Me.opttj_day.Text = "日期（按小时）:"
        Me.opttj_day.UseVisualStyleBackColor = True
        '
        'opttj_month
        '
        Me.opttj_month.AutoSize = True
        Me.opttj_month.Location = New System.Drawing.Point(10, 62)
        Me.opttj_month.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.opttj_month.Name = "opttj_month"
        Me.opttj_month.Size = New System.Drawing.Size(113, 16)
        Me.opttj_month.TabIndex = 735
        Me.opttj_month.Text = "月份（每一天）:"
        Me.opttj_month.UseVisualStyleBackColor = True
        '
        'opttj_year
        '
        Me.opttj_year.AutoSize = True
        Me.opttj_year.Checked = True
        Me.opttj_year.Location = New System.Drawing.Point(10, 8)
        Me.opttj_year.Name = "opttj_year"
        Me.opttj_year.Size = New System.Drawing.Size(113, 16)
        Me.opttj_year.TabIndex = 734
        Me.opttj_year.TabStop = True
        Me.opttj_year.Text = "年度（12个月）:"
        Me.opttj_year.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(92, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 732
        Me.Label8.Text = "终止年:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(92, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 731
        Me.Label9.Text = "起始年:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 660
        Me.Label1.Text = "终止时间:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(25, 196)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 12)
        Me.Label29.TabIndex = 656
        Me.Label29.Text = "每年统计的起始时间:"
        '
        'Pansj1
        '
        Me.Pansj1.Controls.Add(Me.dtpsj2)
        Me.Pansj1.Controls.Add(Me.dtpsj1)
        Me.Pansj1.Controls.Add(Me.Label4)
        Me.Pansj1.Controls.Add(Me.Label6)
        Me.Pansj1.Location = New System.Drawing.Point(392, 5)
        Me.Pansj1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Pansj1.Name = "Pansj1"
        Me.Pansj1.Size = New System.Drawing.Size(268, 142)
        Me.Pansj1.TabIndex = 3
        '
        'dtpsj2
        '
        Me.dtpsj2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpsj2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpsj2.Location = New System.Drawing.Point(69, 108)
        Me.dtpsj2.Name = "dtpsj2"
        Me.dtpsj2.Size = New System.Drawing.Size(156, 21)
        Me.dtpsj2.TabIndex = 1
        '
        'dtpsj1
        '
        Me.dtpsj1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpsj1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpsj1.Location = New System.Drawing.Point(69, 82)
        Me.dtpsj1.Name = "dtpsj1"
        Me.dtpsj1.Size = New System.Drawing.Size(156, 21)
        Me.dtpsj1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 664
        Me.Label4.Text = "终止时间:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 663
        Me.Label6.Text = "起始时间:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 739
        Me.Label2.Text = "销售类型:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnkdl_select_sp)
        Me.Panel3.Controls.Add(Me.lbLbmc2)
        Me.Panel3.Controls.Add(Me.BtnLb_GEt2)
        Me.Panel3.Controls.Add(Me.opttype_splb2)
        Me.Panel3.Controls.Add(Me.lbLbmc_simp)
        Me.Panel3.Controls.Add(Me.BtnLb_GEt)
        Me.Panel3.Controls.Add(Me.opttype_splb)
        Me.Panel3.Controls.Add(Me.opttype_kdl)
        Me.Panel3.Location = New System.Drawing.Point(77, 64)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(308, 162)
        Me.Panel3.TabIndex = 0
        '
        'btnkdl_select_sp
        '
        Me.btnkdl_select_sp.Image = My.Resources.Resources.放大镜
        Me.btnkdl_select_sp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnkdl_select_sp.Location = New System.Drawing.Point(26, 25)
        Me.btnkdl_select_sp.Name = "btnkdl_select_sp"
        Me.btnkdl_select_sp.Size = New System.Drawing.Size(99, 21)
        Me.btnkdl_select_sp.TabIndex = 726
        Me.btnkdl_select_sp.Text = "选择部分商品"
        Me.btnkdl_select_sp.UseVisualStyleBackColor = True
        '
        'lbLbmc2
        '
        Me.lbLbmc2.AutoSize = True
        Me.lbLbmc2.Location = New System.Drawing.Point(115, 136)
        Me.lbLbmc2.Name = "lbLbmc2"
        Me.lbLbmc2.Size = New System.Drawing.Size(65, 12)
        Me.lbLbmc2.TabIndex = 725
        Me.lbLbmc2.Text = "所有大类别"
        '
        'BtnLb_GEt2
        '
        Me.BtnLb_GEt2.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLb_GEt2.Location = New System.Drawing.Point(26, 130)
        Me.BtnLb_GEt2.Name = "BtnLb_GEt2"
        Me.BtnLb_GEt2.Size = New System.Drawing.Size(82, 21)
        Me.BtnLb_GEt2.TabIndex = 4
        Me.BtnLb_GEt2.Text = "选择类别"
        Me.BtnLb_GEt2.UseVisualStyleBackColor = True
        '
        'opttype_splb2
        '
        Me.opttype_splb2.AutoSize = True
        Me.opttype_splb2.Location = New System.Drawing.Point(7, 113)
        Me.opttype_splb2.Name = "opttype_splb2"
        Me.opttype_splb2.Size = New System.Drawing.Size(203, 16)
        Me.opttype_splb2.TabIndex = 3
        Me.opttype_splb2.Text = "商品各分类在不同时间的销售情况"
        Me.opttype_splb2.UseVisualStyleBackColor = True
        '
        'lbLbmc_simp
        '
        Me.lbLbmc_simp.AutoSize = True
        Me.lbLbmc_simp.Location = New System.Drawing.Point(115, 78)
        Me.lbLbmc_simp.Name = "lbLbmc_simp"
        Me.lbLbmc_simp.Size = New System.Drawing.Size(65, 12)
        Me.lbLbmc_simp.TabIndex = 722
        Me.lbLbmc_simp.Text = "所有大类别"
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLb_GEt.Location = New System.Drawing.Point(26, 79)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(82, 21)
        Me.BtnLb_GEt.TabIndex = 2
        Me.BtnLb_GEt.Text = "选择类别"
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'opttype_splb
        '
        Me.opttype_splb.AutoSize = True
        Me.opttype_splb.Location = New System.Drawing.Point(7, 59)
        Me.opttype_splb.Name = "opttype_splb"
        Me.opttype_splb.Size = New System.Drawing.Size(263, 16)
        Me.opttype_splb.TabIndex = 1
        Me.opttype_splb.Text = "商品单个类别不同日期的销售情况(含子类别)"
        Me.opttype_splb.UseVisualStyleBackColor = True
        '
        'opttype_kdl
        '
        Me.opttype_kdl.AutoSize = True
        Me.opttype_kdl.Checked = True
        Me.opttype_kdl.Location = New System.Drawing.Point(7, 8)
        Me.opttype_kdl.Name = "opttype_kdl"
        Me.opttype_kdl.Size = New System.Drawing.Size(299, 16)
        Me.opttype_kdl.TabIndex = 0
        Me.opttype_kdl.TabStop = True
        Me.opttype_kdl.Text = "客流量（交易笔数），客单量（平均每笔交易金额）"
        Me.opttype_kdl.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 721
        Me.Label5.Text = "门店名称:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(11, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 12)
        Me.Label7.TabIndex = 661
        Me.Label7.Text = "统计项目:"
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(702, 35)
        Me.Panmain.TabIndex = 43
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(702, 44)
        Me.Pan_btn.TabIndex = 2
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
        Me.DGV.Location = New System.Drawing.Point(0, 340)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(702, 182)
        Me.DGV.TabIndex = 1
        '
        'FrmReport_StoreName_Run_State
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 522)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "FrmReport_StoreName_Run_State"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "店铺运营情况"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Pan_find.ResumeLayout(False)
        Me.Pandj.ResumeLayout(False)
        Me.Pandj.PerformLayout()
        Me.Pansj2.ResumeLayout(False)
        Me.Pansj2.PerformLayout()
        Me.Pansj1.ResumeLayout(False)
        Me.Pansj1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents 零售记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 经营报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 出入金记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Pandj As System.Windows.Forms.Panel
    Friend WithEvents dtptj_ndtb_end_sj As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptj_ndtb_start_sj As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents opttype_kdl As System.Windows.Forms.RadioButton
    Friend WithEvents opttype_splb As System.Windows.Forms.RadioButton
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtptj_day_Start As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptj_month As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptj_year As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptj_ndtb_end_year As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtptj_ndtb_start_year As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents opttj_ndtb As System.Windows.Forms.RadioButton
    Friend WithEvents opttj_day As System.Windows.Forms.RadioButton
    Friend WithEvents opttj_month As System.Windows.Forms.RadioButton
    Friend WithEvents opttj_year As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents btnchart As System.Windows.Forms.Button
    Friend WithEvents cmbywtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbLbmc_simp As System.Windows.Forms.Label
    Friend WithEvents BtnLb_GEt As System.Windows.Forms.Button
    Friend WithEvents lbLbmc2 As System.Windows.Forms.Label
    Friend WithEvents BtnLb_GEt2 As System.Windows.Forms.Button
    Friend WithEvents opttype_splb2 As System.Windows.Forms.RadioButton
    Friend WithEvents Pansj1 As System.Windows.Forms.Panel
    Friend WithEvents dtpsj2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpsj1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Pansj2 As System.Windows.Forms.Panel
    Friend WithEvents opttj_jd As System.Windows.Forms.RadioButton
    Friend WithEvents dtptj_jd As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnkdl_select_sp As System.Windows.Forms.Button
    Friend WithEvents dtptj_day_end As System.Windows.Forms.DateTimePicker
End Class
