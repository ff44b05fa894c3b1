Partial Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        resources = New System.ComponentModel.ComponentResourceManager(GetType(frmreport_jybb))
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnPrnxp = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.optzh = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optgh = New System.Windows.Forms.RadioButton()
        Me.optywy = New System.Windows.Forms.RadioButton()
        Me.optstorename = New System.Windows.Forms.RadioButton()
        Me.optjsfs = New System.Windows.Forms.RadioButton()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkyw_xs = New System.Windows.Forms.CheckBox()
        Me.chkyw_th = New System.Windows.Forms.CheckBox()
        Me.chkyw_rj = New System.Windows.Forms.CheckBox()
        Me.chkyw_cj = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optchart_kll = New System.Windows.Forms.RadioButton()
        Me.optchart_kdl = New System.Windows.Forms.RadioButton()
        Me.optchart_kdj = New System.Windows.Forms.RadioButton()
        Me.optchart = New System.Windows.Forms.RadioButton()
        Me.optjqbh = New System.Windows.Forms.RadioButton()
        Me.optzh_pic = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbssje_readme = New System.Windows.Forms.Label()
        Me.chkpic_pf = New System.Windows.Forms.CheckBox()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.chkpic_LS = New System.Windows.Forms.CheckBox()
        Me.chkstorename_onlysale = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkyw_hycz = New System.Windows.Forms.CheckBox()
        Me.Panywtype = New System.Windows.Forms.Panel()
        Me.chkyw_all = New System.Windows.Forms.CheckBox()
        Me.chkyw_jh = New System.Windows.Forms.CheckBox()
        Me.chkyw_pf = New System.Windows.Forms.CheckBox()
        Me.chkyw_iccz = New System.Windows.Forms.CheckBox()
        Me.chkfyzc = New System.Windows.Forms.CheckBox()
        Me.chkqtsr = New System.Windows.Forms.CheckBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Panpic = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panpic_cg = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.lbcgje_3y = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lbcgje_by = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.lbcgje_bz = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panpic_kc = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.lbkcsl = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbkcje = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.cmbdj = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Panpic_zx = New System.Windows.Forms.Panel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.dgvzxsp = New System.Windows.Forms.DataGridView()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnzxsp = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panpic_ml = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.lbml_by = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbml_bz = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.lbml_zt = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbml_jt = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panpic_xs = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.lbxsje_by = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbxsje_bz = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.lbxsje_zt = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbxsje_jt = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panpic_cx = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.dgvcxsp = New System.Windows.Forms.DataGridView()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.btncxsp = New System.Windows.Forms.Button()
        Me.nudpic_cxts = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Pansj = New System.Windows.Forms.Panel()
        Me.Panchart = New System.Windows.Forms.Panel()
        Me.dtprq3 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtprq4 = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbChartType = New System.Windows.Forms.Label()
        Me.cmbChartType = New System.Windows.Forms.ComboBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pangh = New System.Windows.Forms.Panel()
        Me.chkgh_fyzc = New System.Windows.Forms.CheckBox()
        Me.chkgh_qtsr = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkgh_fk = New System.Windows.Forms.CheckBox()
        Me.chkgh_cg = New System.Windows.Forms.CheckBox()
        Me.chkgh_sk = New System.Windows.Forms.CheckBox()
        Me.chkgh_pf = New System.Windows.Forms.CheckBox()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panywtype.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panpic.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panpic_cg.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panpic_kc.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panpic_zx.SuspendLayout()
        Me.Panel28.SuspendLayout()
        CType(Me.dgvzxsp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panpic_ml.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panpic_xs.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panpic_cx.SuspendLayout()
        Me.Panel27.SuspendLayout()
        CType(Me.dgvcxsp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.nudpic_cxts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pansj.SuspendLayout()
        Me.Panchart.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pangh.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(971, 44)
        Me.Pan_btn.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnPrnxp)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(456, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(229, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 3
        Me.Btnclose.Text = "&C 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnPrnxp
        '
        Me.BtnPrnxp.AutoSize = True
        Me.BtnPrnxp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrnxp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnxp.Location = New System.Drawing.Point(154, 5)
        Me.BtnPrnxp.Name = "BtnPrnxp"
        Me.BtnPrnxp.Size = New System.Drawing.Size(75, 30)
        Me.BtnPrnxp.TabIndex = 2
        Me.BtnPrnxp.Text = "&P 打印小票"
        Me.BtnPrnxp.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(79, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(75, 30)
        Me.BtnPrn.TabIndex = 1
        Me.BtnPrn.Text = "&P 打印表格"
        Me.BtnPrn.UseVisualStyleBackColor = True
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
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(971, 35)
        Me.Panmain.TabIndex = 38
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "经营报表"
        '
        'optzh
        '
        Me.optzh.AutoSize = True
        Me.optzh.Location = New System.Drawing.Point(96, 32)
        Me.optzh.Margin = New System.Windows.Forms.Padding(2)
        Me.optzh.Name = "optzh"
        Me.optzh.Size = New System.Drawing.Size(101, 16)
        Me.optzh.TabIndex = 1
        Me.optzh.Text = "综合统计_表格"
        Me.optzh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "统计项目:"
        '
        'optgh
        '
        Me.optgh.AutoSize = True
        Me.optgh.Location = New System.Drawing.Point(220, 12)
        Me.optgh.Margin = New System.Windows.Forms.Padding(2)
        Me.optgh.Name = "optgh"
        Me.optgh.Size = New System.Drawing.Size(95, 16)
        Me.optgh.TabIndex = 2
        Me.optgh.Text = "按收银员统计"
        Me.optgh.UseVisualStyleBackColor = True
        '
        'optywy
        '
        Me.optywy.AutoSize = True
        Me.optywy.Location = New System.Drawing.Point(220, 32)
        Me.optywy.Margin = New System.Windows.Forms.Padding(2)
        Me.optywy.Name = "optywy"
        Me.optywy.Size = New System.Drawing.Size(95, 16)
        Me.optywy.TabIndex = 3
        Me.optywy.Text = "按业务员统计"
        Me.optywy.UseVisualStyleBackColor = True
        '
        'optstorename
        '
        Me.optstorename.AutoSize = True
        Me.optstorename.Location = New System.Drawing.Point(454, 12)
        Me.optstorename.Margin = New System.Windows.Forms.Padding(2)
        Me.optstorename.Name = "optstorename"
        Me.optstorename.Size = New System.Drawing.Size(83, 16)
        Me.optstorename.TabIndex = 6
        Me.optstorename.Text = "按门店名称"
        Me.optstorename.UseVisualStyleBackColor = True
        '
        'optjsfs
        '
        Me.optjsfs.AutoSize = True
        Me.optjsfs.Location = New System.Drawing.Point(329, 12)
        Me.optjsfs.Margin = New System.Windows.Forms.Padding(2)
        Me.optjsfs.Name = "optjsfs"
        Me.optjsfs.Size = New System.Drawing.Size(107, 16)
        Me.optjsfs.TabIndex = 4
        Me.optjsfs.Text = "按结算方式统计"
        Me.optjsfs.UseVisualStyleBackColor = True
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(118, 6)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPrq1.TabIndex = 6
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(118, 32)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPrq2.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 664
        Me.Label2.Text = "终止:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(21, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 12)
        Me.Label29.TabIndex = 663
        Me.Label29.Text = "当班时间  起始:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 672
        Me.Label5.Text = "门店名称:"
        '
        'chkyw_xs
        '
        Me.chkyw_xs.AutoSize = True
        Me.chkyw_xs.Location = New System.Drawing.Point(208, 6)
        Me.chkyw_xs.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_xs.Name = "chkyw_xs"
        Me.chkyw_xs.Size = New System.Drawing.Size(144, 16)
        Me.chkyw_xs.TabIndex = 0
        Me.chkyw_xs.Text = "零售、收款单、付款单"
        Me.chkyw_xs.UseVisualStyleBackColor = True
        '
        'chkyw_th
        '
        Me.chkyw_th.AutoSize = True
        Me.chkyw_th.Location = New System.Drawing.Point(355, 6)
        Me.chkyw_th.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_th.Name = "chkyw_th"
        Me.chkyw_th.Size = New System.Drawing.Size(72, 16)
        Me.chkyw_th.TabIndex = 1
        Me.chkyw_th.Text = "零售退货"
        Me.chkyw_th.UseVisualStyleBackColor = True
        '
        'chkyw_rj
        '
        Me.chkyw_rj.AutoSize = True
        Me.chkyw_rj.Location = New System.Drawing.Point(481, 6)
        Me.chkyw_rj.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_rj.Name = "chkyw_rj"
        Me.chkyw_rj.Size = New System.Drawing.Size(48, 16)
        Me.chkyw_rj.TabIndex = 3
        Me.chkyw_rj.Text = "入金"
        Me.chkyw_rj.UseVisualStyleBackColor = True
        '
        'chkyw_cj
        '
        Me.chkyw_cj.AutoSize = True
        Me.chkyw_cj.Location = New System.Drawing.Point(431, 6)
        Me.chkyw_cj.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_cj.Name = "chkyw_cj"
        Me.chkyw_cj.Size = New System.Drawing.Size(48, 16)
        Me.chkyw_cj.TabIndex = 2
        Me.chkyw_cj.Text = "出金"
        Me.chkyw_cj.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optchart_kll)
        Me.Panel3.Controls.Add(Me.optchart_kdl)
        Me.Panel3.Controls.Add(Me.optchart_kdj)
        Me.Panel3.Controls.Add(Me.optchart)
        Me.Panel3.Controls.Add(Me.optjqbh)
        Me.Panel3.Controls.Add(Me.optjsfs)
        Me.Panel3.Controls.Add(Me.optywy)
        Me.Panel3.Controls.Add(Me.optstorename)
        Me.Panel3.Controls.Add(Me.optzh_pic)
        Me.Panel3.Controls.Add(Me.optgh)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.optzh)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 79)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(971, 54)
        Me.Panel3.TabIndex = 0
        '
        'optchart_kll
        '
        Me.optchart_kll.AutoSize = True
        Me.optchart_kll.Checked = True
        Me.optchart_kll.Location = New System.Drawing.Point(703, 12)
        Me.optchart_kll.Margin = New System.Windows.Forms.Padding(2)
        Me.optchart_kll.Name = "optchart_kll"
        Me.optchart_kll.Size = New System.Drawing.Size(125, 16)
        Me.optchart_kll.TabIndex = 9
        Me.optchart_kll.TabStop = True
        Me.optchart_kll.Text = "客流量走势图_零售"
        Me.optchart_kll.UseVisualStyleBackColor = True
        '
        'optchart_kdl
        '
        Me.optchart_kdl.AutoSize = True
        Me.optchart_kdl.Checked = True
        Me.optchart_kdl.Location = New System.Drawing.Point(559, 32)
        Me.optchart_kdl.Margin = New System.Windows.Forms.Padding(2)
        Me.optchart_kdl.Name = "optchart_kdl"
        Me.optchart_kdl.Size = New System.Drawing.Size(125, 16)
        Me.optchart_kdl.TabIndex = 8
        Me.optchart_kdl.TabStop = True
        Me.optchart_kdl.Text = "客单量走势图_零售"
        Me.optchart_kdl.UseVisualStyleBackColor = True
        '
        'optchart_kdj
        '
        Me.optchart_kdj.AutoSize = True
        Me.optchart_kdj.Checked = True
        Me.optchart_kdj.Location = New System.Drawing.Point(559, 12)
        Me.optchart_kdj.Margin = New System.Windows.Forms.Padding(2)
        Me.optchart_kdj.Name = "optchart_kdj"
        Me.optchart_kdj.Size = New System.Drawing.Size(125, 16)
        Me.optchart_kdj.TabIndex = 7
        Me.optchart_kdj.TabStop = True
        Me.optchart_kdj.Text = "客单价走势图_零售"
        Me.optchart_kdj.UseVisualStyleBackColor = True
        '
        'optchart
        '
        Me.optchart.AutoSize = True
        Me.optchart.Checked = True
        Me.optchart.Location = New System.Drawing.Point(703, 32)
        Me.optchart.Margin = New System.Windows.Forms.Padding(2)
        Me.optchart.Name = "optchart"
        Me.optchart.Size = New System.Drawing.Size(155, 16)
        Me.optchart.TabIndex = 10
        Me.optchart.TabStop = True
        Me.optchart.Text = "销售额走势图_零售+批发"
        Me.optchart.UseVisualStyleBackColor = True
        '
        'optjqbh
        '
        Me.optjqbh.AutoSize = True
        Me.optjqbh.Location = New System.Drawing.Point(329, 32)
        Me.optjqbh.Margin = New System.Windows.Forms.Padding(2)
        Me.optjqbh.Name = "optjqbh"
        Me.optjqbh.Size = New System.Drawing.Size(83, 16)
        Me.optjqbh.TabIndex = 5
        Me.optjqbh.Text = "按机器编号"
        Me.optjqbh.UseVisualStyleBackColor = True
        '
        'optzh_pic
        '
        Me.optzh_pic.AutoSize = True
        Me.optzh_pic.Checked = True
        Me.optzh_pic.Location = New System.Drawing.Point(96, 12)
        Me.optzh_pic.Margin = New System.Windows.Forms.Padding(2)
        Me.optzh_pic.Name = "optzh_pic"
        Me.optzh_pic.Size = New System.Drawing.Size(101, 16)
        Me.optzh_pic.TabIndex = 0
        Me.optzh_pic.TabStop = True
        Me.optzh_pic.Text = "综合统计_图样"
        Me.optzh_pic.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lbssje_readme)
        Me.Panel4.Controls.Add(Me.chkpic_pf)
        Me.Panel4.Controls.Add(Me.cmbStoreName)
        Me.Panel4.Controls.Add(Me.chkpic_LS)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.chkstorename_onlysale)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 191)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(971, 30)
        Me.Panel4.TabIndex = 1
        '
        'lbssje_readme
        '
        Me.lbssje_readme.AutoSize = True
        Me.lbssje_readme.ForeColor = System.Drawing.Color.Blue
        Me.lbssje_readme.Location = New System.Drawing.Point(475, 10)
        Me.lbssje_readme.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbssje_readme.Name = "lbssje_readme"
        Me.lbssje_readme.Size = New System.Drawing.Size(215, 12)
        Me.lbssje_readme.TabIndex = 669
        Me.lbssje_readme.Text = "*实收金额* : 指去除会员卡扣款的金额"
        Me.lbssje_readme.Visible = False
        '
        'chkpic_pf
        '
        Me.chkpic_pf.AutoSize = True
        Me.chkpic_pf.Checked = True
        Me.chkpic_pf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkpic_pf.Location = New System.Drawing.Point(400, 9)
        Me.chkpic_pf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkpic_pf.Name = "chkpic_pf"
        Me.chkpic_pf.Size = New System.Drawing.Size(48, 16)
        Me.chkpic_pf.TabIndex = 2
        Me.chkpic_pf.Text = "批销"
        Me.chkpic_pf.UseVisualStyleBackColor = True
        Me.chkpic_pf.Visible = False
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(118, 6)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(156, 20)
        Me.cmbStoreName.TabIndex = 0
        '
        'chkpic_LS
        '
        Me.chkpic_LS.AutoSize = True
        Me.chkpic_LS.Checked = True
        Me.chkpic_LS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkpic_LS.Location = New System.Drawing.Point(341, 9)
        Me.chkpic_LS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkpic_LS.Name = "chkpic_LS"
        Me.chkpic_LS.Size = New System.Drawing.Size(48, 16)
        Me.chkpic_LS.TabIndex = 1
        Me.chkpic_LS.Text = "零售"
        Me.chkpic_LS.UseVisualStyleBackColor = True
        Me.chkpic_LS.Visible = False
        '
        'chkstorename_onlysale
        '
        Me.chkstorename_onlysale.AutoSize = True
        Me.chkstorename_onlysale.Checked = True
        Me.chkstorename_onlysale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkstorename_onlysale.Location = New System.Drawing.Point(294, 9)
        Me.chkstorename_onlysale.Margin = New System.Windows.Forms.Padding(2)
        Me.chkstorename_onlysale.Name = "chkstorename_onlysale"
        Me.chkstorename_onlysale.Size = New System.Drawing.Size(132, 16)
        Me.chkstorename_onlysale.TabIndex = 673
        Me.chkstorename_onlysale.Text = "只统计零售相关业务"
        Me.chkstorename_onlysale.UseVisualStyleBackColor = True
        Me.chkstorename_onlysale.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 679
        Me.Label3.Text = "业务类型:"
        '
        'chkyw_hycz
        '
        Me.chkyw_hycz.AutoSize = True
        Me.chkyw_hycz.Location = New System.Drawing.Point(532, 6)
        Me.chkyw_hycz.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_hycz.Name = "chkyw_hycz"
        Me.chkyw_hycz.Size = New System.Drawing.Size(72, 16)
        Me.chkyw_hycz.TabIndex = 4
        Me.chkyw_hycz.Text = "会员充值"
        Me.chkyw_hycz.UseVisualStyleBackColor = True
        '
        'Panywtype
        '
        Me.Panywtype.Controls.Add(Me.chkyw_all)
        Me.Panywtype.Controls.Add(Me.chkyw_jh)
        Me.Panywtype.Controls.Add(Me.chkyw_pf)
        Me.Panywtype.Controls.Add(Me.chkyw_iccz)
        Me.Panywtype.Controls.Add(Me.chkfyzc)
        Me.Panywtype.Controls.Add(Me.chkqtsr)
        Me.Panywtype.Controls.Add(Me.chkyw_hycz)
        Me.Panywtype.Controls.Add(Me.Label3)
        Me.Panywtype.Controls.Add(Me.chkyw_rj)
        Me.Panywtype.Controls.Add(Me.chkyw_cj)
        Me.Panywtype.Controls.Add(Me.chkyw_th)
        Me.Panywtype.Controls.Add(Me.chkyw_xs)
        Me.Panywtype.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panywtype.Location = New System.Drawing.Point(0, 221)
        Me.Panywtype.Margin = New System.Windows.Forms.Padding(2)
        Me.Panywtype.Name = "Panywtype"
        Me.Panywtype.Size = New System.Drawing.Size(971, 27)
        Me.Panywtype.TabIndex = 2
        '
        'chkyw_all
        '
        Me.chkyw_all.AutoSize = True
        Me.chkyw_all.Checked = True
        Me.chkyw_all.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkyw_all.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkyw_all.Location = New System.Drawing.Point(118, 6)
        Me.chkyw_all.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_all.Name = "chkyw_all"
        Me.chkyw_all.Size = New System.Drawing.Size(76, 16)
        Me.chkyw_all.TabIndex = 686
        Me.chkyw_all.Text = "所有业务"
        Me.chkyw_all.UseVisualStyleBackColor = True
        '
        'chkyw_jh
        '
        Me.chkyw_jh.AutoSize = True
        Me.chkyw_jh.Location = New System.Drawing.Point(887, 6)
        Me.chkyw_jh.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_jh.Name = "chkyw_jh"
        Me.chkyw_jh.Size = New System.Drawing.Size(48, 16)
        Me.chkyw_jh.TabIndex = 685
        Me.chkyw_jh.Text = "进货"
        Me.chkyw_jh.UseVisualStyleBackColor = True
        '
        'chkyw_pf
        '
        Me.chkyw_pf.AutoSize = True
        Me.chkyw_pf.Location = New System.Drawing.Point(834, 6)
        Me.chkyw_pf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_pf.Name = "chkyw_pf"
        Me.chkyw_pf.Size = New System.Drawing.Size(48, 16)
        Me.chkyw_pf.TabIndex = 684
        Me.chkyw_pf.Text = "批销"
        Me.chkyw_pf.UseVisualStyleBackColor = True
        '
        'chkyw_iccz
        '
        Me.chkyw_iccz.AutoSize = True
        Me.chkyw_iccz.Location = New System.Drawing.Point(754, 6)
        Me.chkyw_iccz.Margin = New System.Windows.Forms.Padding(2)
        Me.chkyw_iccz.Name = "chkyw_iccz"
        Me.chkyw_iccz.Size = New System.Drawing.Size(72, 16)
        Me.chkyw_iccz.TabIndex = 681
        Me.chkyw_iccz.Text = "IC卡充值"
        Me.chkyw_iccz.UseVisualStyleBackColor = True
        '
        'chkfyzc
        '
        Me.chkfyzc.AutoSize = True
        Me.chkfyzc.Location = New System.Drawing.Point(677, 6)
        Me.chkfyzc.Margin = New System.Windows.Forms.Padding(2)
        Me.chkfyzc.Name = "chkfyzc"
        Me.chkfyzc.Size = New System.Drawing.Size(72, 16)
        Me.chkfyzc.TabIndex = 6
        Me.chkfyzc.Text = "费用支出"
        Me.chkfyzc.UseVisualStyleBackColor = True
        '
        'chkqtsr
        '
        Me.chkqtsr.AutoSize = True
        Me.chkqtsr.Location = New System.Drawing.Point(605, 6)
        Me.chkqtsr.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtsr.Name = "chkqtsr"
        Me.chkqtsr.Size = New System.Drawing.Size(72, 16)
        Me.chkqtsr.TabIndex = 5
        Me.chkqtsr.Text = "其它收入"
        Me.chkqtsr.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(0, 275)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(971, 344)
        Me.DGV.TabIndex = 3
        '
        'Panpic
        '
        Me.Panpic.BackColor = System.Drawing.Color.DarkGray
        Me.Panpic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panpic.Controls.Add(Me.Panel6)
        Me.Panpic.Controls.Add(Me.Panel5)
        Me.Panpic.Location = New System.Drawing.Point(14, 252)
        Me.Panpic.Margin = New System.Windows.Forms.Padding(2)
        Me.Panpic.Name = "Panpic"
        Me.Panpic.Size = New System.Drawing.Size(806, 345)
        Me.Panpic.TabIndex = 39
        Me.Panpic.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panpic_cg)
        Me.Panel6.Controls.Add(Me.Panpic_kc)
        Me.Panel6.Controls.Add(Me.Panpic_zx)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 180)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(804, 163)
        Me.Panel6.TabIndex = 1
        '
        'Panpic_cg
        '
        Me.Panpic_cg.Controls.Add(Me.Panel24)
        Me.Panpic_cg.Controls.Add(Me.Panel25)
        Me.Panpic_cg.Controls.Add(Me.Panel26)
        Me.Panpic_cg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panpic_cg.Location = New System.Drawing.Point(480, 0)
        Me.Panpic_cg.Margin = New System.Windows.Forms.Padding(2)
        Me.Panpic_cg.Name = "Panpic_cg"
        Me.Panpic_cg.Padding = New System.Windows.Forms.Padding(4, 4, 8, 8)
        Me.Panpic_cg.Size = New System.Drawing.Size(324, 163)
        Me.Panpic_cg.TabIndex = 5
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.White
        Me.Panel24.Controls.Add(Me.lbcgje_3y)
        Me.Panel24.Controls.Add(Me.Label36)
        Me.Panel24.Controls.Add(Me.lbcgje_by)
        Me.Panel24.Controls.Add(Me.Label38)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel24.Location = New System.Drawing.Point(4, 113)
        Me.Panel24.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(312, 42)
        Me.Panel24.TabIndex = 9
        '
        'lbcgje_3y
        '
        Me.lbcgje_3y.AutoSize = True
        Me.lbcgje_3y.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcgje_3y.ForeColor = System.Drawing.Color.MediumPurple
        Me.lbcgje_3y.Location = New System.Drawing.Point(88, 33)
        Me.lbcgje_3y.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbcgje_3y.Name = "lbcgje_3y"
        Me.lbcgje_3y.Size = New System.Drawing.Size(47, 12)
        Me.lbcgje_3y.TabIndex = 5
        Me.lbcgje_3y.Text = "123.55"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.MediumPurple
        Me.Label36.Location = New System.Drawing.Point(22, 33)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 12)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "前三个月:"
        '
        'lbcgje_by
        '
        Me.lbcgje_by.AutoSize = True
        Me.lbcgje_by.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcgje_by.ForeColor = System.Drawing.Color.MediumPurple
        Me.lbcgje_by.Location = New System.Drawing.Point(64, 12)
        Me.lbcgje_by.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbcgje_by.Name = "lbcgje_by"
        Me.lbcgje_by.Size = New System.Drawing.Size(47, 12)
        Me.lbcgje_by.TabIndex = 3
        Me.lbcgje_by.Text = "123.55"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.MediumPurple
        Me.Label38.Location = New System.Drawing.Point(22, 12)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 12)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "本月:"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.MediumPurple
        Me.Panel25.Controls.Add(Me.lbcgje_bz)
        Me.Panel25.Controls.Add(Me.Label42)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel25.Location = New System.Drawing.Point(4, 39)
        Me.Panel25.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(312, 74)
        Me.Panel25.TabIndex = 8
        '
        'lbcgje_bz
        '
        Me.lbcgje_bz.AutoSize = True
        Me.lbcgje_bz.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcgje_bz.ForeColor = System.Drawing.Color.White
        Me.lbcgje_bz.Location = New System.Drawing.Point(62, 17)
        Me.lbcgje_bz.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbcgje_bz.Name = "lbcgje_bz"
        Me.lbcgje_bz.Size = New System.Drawing.Size(75, 19)
        Me.lbcgje_bz.TabIndex = 1
        Me.lbcgje_bz.Text = "123.55"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(21, 22)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 12)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "本周:"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.SystemColors.Control
        Me.Panel26.Controls.Add(Me.Label43)
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel26.Location = New System.Drawing.Point(4, 4)
        Me.Panel26.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(312, 35)
        Me.Panel26.TabIndex = 7
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.MediumPurple
        Me.Label43.Location = New System.Drawing.Point(12, 12)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 16)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "采购"
        '
        'Panpic_kc
        '
        Me.Panpic_kc.Controls.Add(Me.Panel21)
        Me.Panpic_kc.Controls.Add(Me.Panel22)
        Me.Panpic_kc.Controls.Add(Me.Panel23)
        Me.Panpic_kc.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panpic_kc.Location = New System.Drawing.Point(255, 0)
        Me.Panpic_kc.Margin = New System.Windows.Forms.Padding(2)
        Me.Panpic_kc.Name = "Panpic_kc"
        Me.Panpic_kc.Padding = New System.Windows.Forms.Padding(4, 4, 4, 8)
        Me.Panpic_kc.Size = New System.Drawing.Size(225, 163)
        Me.Panpic_kc.TabIndex = 4
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.White
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(4, 113)
        Me.Panel21.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(217, 42)
        Me.Panel21.TabIndex = 9
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.LightGreen
        Me.Panel22.Controls.Add(Me.lbkcsl)
        Me.Panel22.Controls.Add(Me.Label11)
        Me.Panel22.Controls.Add(Me.lbkcje)
        Me.Panel22.Controls.Add(Me.Label33)
        Me.Panel22.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel22.Location = New System.Drawing.Point(4, 39)
        Me.Panel22.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(217, 74)
        Me.Panel22.TabIndex = 8
        '
        'lbkcsl
        '
        Me.lbkcsl.AutoSize = True
        Me.lbkcsl.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbkcsl.ForeColor = System.Drawing.Color.White
        Me.lbkcsl.Location = New System.Drawing.Point(91, 16)
        Me.lbkcsl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbkcsl.Name = "lbkcsl"
        Me.lbkcsl.Size = New System.Drawing.Size(75, 19)
        Me.lbkcsl.TabIndex = 3
        Me.lbkcsl.Text = "123.55"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(21, 22)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "库存数量:"
        '
        'lbkcje
        '
        Me.lbkcje.AutoSize = True
        Me.lbkcje.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbkcje.ForeColor = System.Drawing.Color.White
        Me.lbkcje.Location = New System.Drawing.Point(91, 44)
        Me.lbkcje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbkcje.Name = "lbkcje"
        Me.lbkcje.Size = New System.Drawing.Size(75, 19)
        Me.lbkcje.TabIndex = 1
        Me.lbkcje.Text = "123.55"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(21, 50)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 12)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "库存金额:"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.SystemColors.Control
        Me.Panel23.Controls.Add(Me.cmbdj)
        Me.Panel23.Controls.Add(Me.Label34)
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel23.Location = New System.Drawing.Point(4, 4)
        Me.Panel23.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(217, 35)
        Me.Panel23.TabIndex = 7
        '
        'cmbdj
        '
        Me.cmbdj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdj.FormattingEnabled = True
        Me.cmbdj.Location = New System.Drawing.Point(106, 9)
        Me.cmbdj.Name = "cmbdj"
        Me.cmbdj.Size = New System.Drawing.Size(97, 20)
        Me.cmbdj.TabIndex = 659
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label34.Location = New System.Drawing.Point(12, 12)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "库存"
        '
        'Panpic_zx
        '
        Me.Panpic_zx.Controls.Add(Me.Panel28)
        Me.Panpic_zx.Controls.Add(Me.Panel14)
        Me.Panpic_zx.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panpic_zx.Location = New System.Drawing.Point(0, 0)
        Me.Panpic_zx.Margin = New System.Windows.Forms.Padding(2)
        Me.Panpic_zx.Name = "Panpic_zx"
        Me.Panpic_zx.Padding = New System.Windows.Forms.Padding(8, 4, 4, 8)
        Me.Panpic_zx.Size = New System.Drawing.Size(255, 163)
        Me.Panpic_zx.TabIndex = 3
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.White
        Me.Panel28.Controls.Add(Me.dgvzxsp)
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel28.Location = New System.Drawing.Point(8, 28)
        Me.Panel28.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Padding = New System.Windows.Forms.Padding(4, 4, 0, 0)
        Me.Panel28.Size = New System.Drawing.Size(243, 127)
        Me.Panel28.TabIndex = 3
        '
        'dgvzxsp
        '
        Me.dgvzxsp.AllowDrop = True
        Me.dgvzxsp.AllowUserToAddRows = False
        Me.dgvzxsp.AllowUserToDeleteRows = False
        Me.dgvzxsp.AllowUserToOrderColumns = True
        Me.dgvzxsp.AllowUserToResizeRows = False
        Me.dgvzxsp.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvzxsp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvzxsp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvzxsp.Location = New System.Drawing.Point(4, 4)
        Me.dgvzxsp.Name = "dgvzxsp"
        Me.dgvzxsp.ReadOnly = True
        Me.dgvzxsp.RowTemplate.Height = 23
        Me.dgvzxsp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvzxsp.Size = New System.Drawing.Size(239, 123)
        Me.dgvzxsp.TabIndex = 3
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.Control
        Me.Panel14.Controls.Add(Me.btnzxsp)
        Me.Panel14.Controls.Add(Me.Label6)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(8, 4)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(243, 24)
        Me.Panel14.TabIndex = 2
        '
        'btnzxsp
        '
        Me.btnzxsp.AutoSize = True
        Me.btnzxsp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnzxsp.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnzxsp.Location = New System.Drawing.Point(198, 0)
        Me.btnzxsp.Name = "btnzxsp"
        Me.btnzxsp.Size = New System.Drawing.Size(45, 24)
        Me.btnzxsp.TabIndex = 1
        Me.btnzxsp.Text = "刷新"
        Me.btnzxsp.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 6)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "滞销商品排行(30个)"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Panpic_ml)
        Me.Panel5.Controls.Add(Me.Panpic_xs)
        Me.Panel5.Controls.Add(Me.Panpic_cx)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(804, 180)
        Me.Panel5.TabIndex = 0
        '
        'Panpic_ml
        '
        Me.Panpic_ml.Controls.Add(Me.Panel18)
        Me.Panpic_ml.Controls.Add(Me.Panel19)
        Me.Panpic_ml.Controls.Add(Me.Panel20)
        Me.Panpic_ml.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panpic_ml.Location = New System.Drawing.Point(480, 0)
        Me.Panpic_ml.Margin = New System.Windows.Forms.Padding(2)
        Me.Panpic_ml.Name = "Panpic_ml"
        Me.Panpic_ml.Padding = New System.Windows.Forms.Padding(4, 8, 8, 4)
        Me.Panpic_ml.Size = New System.Drawing.Size(324, 180)
        Me.Panpic_ml.TabIndex = 2
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Panel18.Controls.Add(Me.lbml_by)
        Me.Panel18.Controls.Add(Me.Label17)
        Me.Panel18.Controls.Add(Me.lbml_bz)
        Me.Panel18.Controls.Add(Me.Label19)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(4, 117)
        Me.Panel18.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(312, 59)
        Me.Panel18.TabIndex = 6
        '
        'lbml_by
        '
        Me.lbml_by.AutoSize = True
        Me.lbml_by.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbml_by.ForeColor = System.Drawing.Color.Orange
        Me.lbml_by.Location = New System.Drawing.Point(64, 33)
        Me.lbml_by.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbml_by.Name = "lbml_by"
        Me.lbml_by.Size = New System.Drawing.Size(47, 12)
        Me.lbml_by.TabIndex = 5
        Me.lbml_by.Text = "123.55"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Orange
        Me.Label17.Location = New System.Drawing.Point(22, 33)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 12)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "本月:"
        '
        'lbml_bz
        '
        Me.lbml_bz.AutoSize = True
        Me.lbml_bz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbml_bz.ForeColor = System.Drawing.Color.Orange
        Me.lbml_bz.Location = New System.Drawing.Point(64, 12)
        Me.lbml_bz.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbml_bz.Name = "lbml_bz"
        Me.lbml_bz.Size = New System.Drawing.Size(47, 12)
        Me.lbml_bz.TabIndex = 3
        Me.lbml_bz.Text = "123.55"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Orange
        Me.Label19.Location = New System.Drawing.Point(22, 12)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "本周:"
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Orange
        Me.Panel19.Controls.Add(Me.lbml_zt)
        Me.Panel19.Controls.Add(Me.Label21)
        Me.Panel19.Controls.Add(Me.lbml_jt)
        Me.Panel19.Controls.Add(Me.Label23)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel19.Location = New System.Drawing.Point(4, 43)
        Me.Panel19.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(312, 74)
        Me.Panel19.TabIndex = 5
        '
        'lbml_zt
        '
        Me.lbml_zt.AutoSize = True
        Me.lbml_zt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbml_zt.ForeColor = System.Drawing.Color.White
        Me.lbml_zt.Location = New System.Drawing.Point(64, 47)
        Me.lbml_zt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbml_zt.Name = "lbml_zt"
        Me.lbml_zt.Size = New System.Drawing.Size(33, 12)
        Me.lbml_zt.TabIndex = 3
        Me.lbml_zt.Text = "0.22"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(22, 47)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "昨天:"
        '
        'lbml_jt
        '
        Me.lbml_jt.AutoSize = True
        Me.lbml_jt.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbml_jt.ForeColor = System.Drawing.Color.White
        Me.lbml_jt.Location = New System.Drawing.Point(62, 17)
        Me.lbml_jt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbml_jt.Name = "lbml_jt"
        Me.lbml_jt.Size = New System.Drawing.Size(75, 19)
        Me.lbml_jt.TabIndex = 1
        Me.lbml_jt.Text = "123.55"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(21, 22)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(35, 12)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "今天:"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.SystemColors.Control
        Me.Panel20.Controls.Add(Me.Label24)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel20.Location = New System.Drawing.Point(4, 8)
        Me.Panel20.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(312, 35)
        Me.Panel20.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Orange
        Me.Label24.Location = New System.Drawing.Point(12, 12)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 16)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "毛利"
        '
        'Panpic_xs
        '
        Me.Panpic_xs.Controls.Add(Me.Panel17)
        Me.Panpic_xs.Controls.Add(Me.Panel16)
        Me.Panpic_xs.Controls.Add(Me.Panel15)
        Me.Panpic_xs.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panpic_xs.Location = New System.Drawing.Point(255, 0)
        Me.Panpic_xs.Margin = New System.Windows.Forms.Padding(2)
        Me.Panpic_xs.Name = "Panpic_xs"
        Me.Panpic_xs.Padding = New System.Windows.Forms.Padding(4, 8, 4, 4)
        Me.Panpic_xs.Size = New System.Drawing.Size(225, 180)
        Me.Panpic_xs.TabIndex = 1
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.White
        Me.Panel17.Controls.Add(Me.lbxsje_by)
        Me.Panel17.Controls.Add(Me.Label15)
        Me.Panel17.Controls.Add(Me.lbxsje_bz)
        Me.Panel17.Controls.Add(Me.Label13)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(4, 117)
        Me.Panel17.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(217, 59)
        Me.Panel17.TabIndex = 3
        '
        'lbxsje_by
        '
        Me.lbxsje_by.AutoSize = True
        Me.lbxsje_by.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbxsje_by.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbxsje_by.Location = New System.Drawing.Point(64, 33)
        Me.lbxsje_by.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbxsje_by.Name = "lbxsje_by"
        Me.lbxsje_by.Size = New System.Drawing.Size(47, 12)
        Me.lbxsje_by.TabIndex = 5
        Me.lbxsje_by.Text = "123.55"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label15.Location = New System.Drawing.Point(22, 33)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 12)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "本月:"
        '
        'lbxsje_bz
        '
        Me.lbxsje_bz.AutoSize = True
        Me.lbxsje_bz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbxsje_bz.ForeColor = System.Drawing.Color.DodgerBlue
        Me.lbxsje_bz.Location = New System.Drawing.Point(64, 12)
        Me.lbxsje_bz.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbxsje_bz.Name = "lbxsje_bz"
        Me.lbxsje_bz.Size = New System.Drawing.Size(47, 12)
        Me.lbxsje_bz.TabIndex = 3
        Me.lbxsje_bz.Text = "123.55"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label13.Location = New System.Drawing.Point(22, 12)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "本周:"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel16.Controls.Add(Me.lbxsje_zt)
        Me.Panel16.Controls.Add(Me.Label12)
        Me.Panel16.Controls.Add(Me.lbxsje_jt)
        Me.Panel16.Controls.Add(Me.Label8)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel16.Location = New System.Drawing.Point(4, 43)
        Me.Panel16.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(217, 74)
        Me.Panel16.TabIndex = 2
        '
        'lbxsje_zt
        '
        Me.lbxsje_zt.AutoSize = True
        Me.lbxsje_zt.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbxsje_zt.ForeColor = System.Drawing.Color.White
        Me.lbxsje_zt.Location = New System.Drawing.Point(64, 47)
        Me.lbxsje_zt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbxsje_zt.Name = "lbxsje_zt"
        Me.lbxsje_zt.Size = New System.Drawing.Size(33, 12)
        Me.lbxsje_zt.TabIndex = 3
        Me.lbxsje_zt.Text = "0.22"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(22, 47)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "昨天:"
        '
        'lbxsje_jt
        '
        Me.lbxsje_jt.AutoSize = True
        Me.lbxsje_jt.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbxsje_jt.ForeColor = System.Drawing.Color.White
        Me.lbxsje_jt.Location = New System.Drawing.Point(62, 17)
        Me.lbxsje_jt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbxsje_jt.Name = "lbxsje_jt"
        Me.lbxsje_jt.Size = New System.Drawing.Size(75, 19)
        Me.lbxsje_jt.TabIndex = 1
        Me.lbxsje_jt.Text = "123.55"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(21, 22)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "今天:"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.SystemColors.Control
        Me.Panel15.Controls.Add(Me.Label7)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel15.Location = New System.Drawing.Point(4, 8)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(217, 35)
        Me.Panel15.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label7.Location = New System.Drawing.Point(12, 12)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "销售"
        '
        'Panpic_cx
        '
        Me.Panpic_cx.Controls.Add(Me.Panel27)
        Me.Panpic_cx.Controls.Add(Me.Panel13)
        Me.Panpic_cx.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panpic_cx.Location = New System.Drawing.Point(0, 0)
        Me.Panpic_cx.Margin = New System.Windows.Forms.Padding(2)
        Me.Panpic_cx.Name = "Panpic_cx"
        Me.Panpic_cx.Padding = New System.Windows.Forms.Padding(8, 8, 4, 4)
        Me.Panpic_cx.Size = New System.Drawing.Size(255, 180)
        Me.Panpic_cx.TabIndex = 0
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.White
        Me.Panel27.Controls.Add(Me.dgvcxsp)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel27.Location = New System.Drawing.Point(8, 32)
        Me.Panel27.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Padding = New System.Windows.Forms.Padding(4, 4, 0, 0)
        Me.Panel27.Size = New System.Drawing.Size(243, 144)
        Me.Panel27.TabIndex = 2
        '
        'dgvcxsp
        '
        Me.dgvcxsp.AllowDrop = True
        Me.dgvcxsp.AllowUserToAddRows = False
        Me.dgvcxsp.AllowUserToDeleteRows = False
        Me.dgvcxsp.AllowUserToOrderColumns = True
        Me.dgvcxsp.AllowUserToResizeRows = False
        Me.dgvcxsp.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvcxsp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvcxsp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvcxsp.Location = New System.Drawing.Point(4, 4)
        Me.dgvcxsp.Name = "dgvcxsp"
        Me.dgvcxsp.ReadOnly = True
        Me.dgvcxsp.RowTemplate.Height = 23
        Me.dgvcxsp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvcxsp.Size = New System.Drawing.Size(239, 140)
        Me.dgvcxsp.TabIndex = 2
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.Control
        Me.Panel13.Controls.Add(Me.btncxsp)
        Me.Panel13.Controls.Add(Me.nudpic_cxts)
        Me.Panel13.Controls.Add(Me.Label9)
        Me.Panel13.Controls.Add(Me.Label4)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(8, 8)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(243, 24)
        Me.Panel13.TabIndex = 0
        '
        'btncxsp
        '
        Me.btncxsp.AutoSize = True
        Me.btncxsp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btncxsp.Dock = System.Windows.Forms.DockStyle.Right
        Me.btncxsp.Location = New System.Drawing.Point(198, 0)
        Me.btncxsp.Name = "btncxsp"
        Me.btncxsp.Size = New System.Drawing.Size(45, 24)
        Me.btncxsp.TabIndex = 3
        Me.btncxsp.Text = "刷新"
        Me.btncxsp.UseVisualStyleBackColor = False
        '
        'nudpic_cxts
        '
        Me.nudpic_cxts.Location = New System.Drawing.Point(148, 2)
        Me.nudpic_cxts.Margin = New System.Windows.Forms.Padding(2)
        Me.nudpic_cxts.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudpic_cxts.Name = "nudpic_cxts"
        Me.nudpic_cxts.Size = New System.Drawing.Size(42, 21)
        Me.nudpic_cxts.TabIndex = 1
        Me.nudpic_cxts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudpic_cxts.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(90, 6)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "统计天数:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 6)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "畅销商品排行"
        '
        'Pansj
        '
        Me.Pansj.Controls.Add(Me.Panchart)
        Me.Pansj.Controls.Add(Me.DTPrq1)
        Me.Pansj.Controls.Add(Me.Label29)
        Me.Pansj.Controls.Add(Me.DTPrq2)
        Me.Pansj.Controls.Add(Me.Label2)
        Me.Pansj.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pansj.Location = New System.Drawing.Point(0, 133)
        Me.Pansj.Margin = New System.Windows.Forms.Padding(2)
        Me.Pansj.Name = "Pansj"
        Me.Pansj.Size = New System.Drawing.Size(971, 58)
        Me.Pansj.TabIndex = 40
        '
        'Panchart
        '
        Me.Panchart.Controls.Add(Me.dtprq3)
        Me.Panchart.Controls.Add(Me.Label10)
        Me.Panchart.Controls.Add(Me.dtprq4)
        Me.Panchart.Controls.Add(Me.Label14)
        Me.Panchart.Controls.Add(Me.lbChartType)
        Me.Panchart.Controls.Add(Me.cmbChartType)
        Me.Panchart.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panchart.Location = New System.Drawing.Point(0, 0)
        Me.Panchart.Margin = New System.Windows.Forms.Padding(2)
        Me.Panchart.Name = "Panchart"
        Me.Panchart.Size = New System.Drawing.Size(610, 58)
        Me.Panchart.TabIndex = 666
        Me.Panchart.Visible = False
        '
        'dtprq3
        '
        Me.dtprq3.CustomFormat = "yyyy-MM-dd"
        Me.dtprq3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtprq3.Location = New System.Drawing.Point(107, 6)
        Me.dtprq3.Name = "dtprq3"
        Me.dtprq3.Size = New System.Drawing.Size(156, 21)
        Me.dtprq3.TabIndex = 665
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 12)
        Me.Label10.TabIndex = 667
        Me.Label10.Text = "当班时间  起始:"
        '
        'dtprq4
        '
        Me.dtprq4.CustomFormat = "yyyy-MM-dd"
        Me.dtprq4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtprq4.Location = New System.Drawing.Point(107, 31)
        Me.dtprq4.Name = "dtprq4"
        Me.dtprq4.Size = New System.Drawing.Size(156, 21)
        Me.dtprq4.TabIndex = 666
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(67, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 12)
        Me.Label14.TabIndex = 668
        Me.Label14.Text = "终止:"
        '
        'lbChartType
        '
        Me.lbChartType.AutoSize = True
        Me.lbChartType.Location = New System.Drawing.Point(327, 15)
        Me.lbChartType.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbChartType.Name = "lbChartType"
        Me.lbChartType.Size = New System.Drawing.Size(59, 12)
        Me.lbChartType.TabIndex = 43
        Me.lbChartType.Text = "图表样式:"
        '
        'cmbChartType
        '
        Me.cmbChartType.FormattingEnabled = True
        Me.cmbChartType.Location = New System.Drawing.Point(393, 9)
        Me.cmbChartType.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbChartType.Name = "cmbChartType"
        Me.cmbChartType.Size = New System.Drawing.Size(126, 20)
        Me.cmbChartType.TabIndex = 42
        '
        'Chart1
        '
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(0, 275)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(2)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(971, 344)
        Me.Chart1.TabIndex = 42
        Me.Chart1.Text = "Chart1"
        '
        'pangh
        '
        Me.pangh.Controls.Add(Me.chkgh_fyzc)
        Me.pangh.Controls.Add(Me.chkgh_qtsr)
        Me.pangh.Controls.Add(Me.Label16)
        Me.pangh.Controls.Add(Me.chkgh_fk)
        Me.pangh.Controls.Add(Me.chkgh_cg)
        Me.pangh.Controls.Add(Me.chkgh_sk)
        Me.pangh.Controls.Add(Me.chkgh_pf)
        Me.pangh.Dock = System.Windows.Forms.DockStyle.Top
        Me.pangh.Location = New System.Drawing.Point(0, 248)
        Me.pangh.Margin = New System.Windows.Forms.Padding(2)
        Me.pangh.Name = "pangh"
        Me.pangh.Size = New System.Drawing.Size(971, 27)
        Me.pangh.TabIndex = 43
        Me.pangh.Visible = False
        '
        'chkgh_fyzc
        '
        Me.chkgh_fyzc.AutoSize = True
        Me.chkgh_fyzc.Checked = True
        Me.chkgh_fyzc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkgh_fyzc.Location = New System.Drawing.Point(431, 6)
        Me.chkgh_fyzc.Margin = New System.Windows.Forms.Padding(2)
        Me.chkgh_fyzc.Name = "chkgh_fyzc"
        Me.chkgh_fyzc.Size = New System.Drawing.Size(72, 16)
        Me.chkgh_fyzc.TabIndex = 6
        Me.chkgh_fyzc.Text = "费用支出"
        Me.chkgh_fyzc.UseVisualStyleBackColor = True
        '
        'chkgh_qtsr
        '
        Me.chkgh_qtsr.AutoSize = True
        Me.chkgh_qtsr.Checked = True
        Me.chkgh_qtsr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkgh_qtsr.Location = New System.Drawing.Point(354, 6)
        Me.chkgh_qtsr.Margin = New System.Windows.Forms.Padding(2)
        Me.chkgh_qtsr.Name = "chkgh_qtsr"
        Me.chkgh_qtsr.Size = New System.Drawing.Size(72, 16)
        Me.chkgh_qtsr.TabIndex = 5
        Me.chkgh_qtsr.Text = "其它收入"
        Me.chkgh_qtsr.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(55, 7)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 679
        Me.Label16.Text = "统计项目:"
        '
        'chkgh_fk
        '
        Me.chkgh_fk.AutoSize = True
        Me.chkgh_fk.Checked = True
        Me.chkgh_fk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkgh_fk.Location = New System.Drawing.Point(289, 6)
        Me.chkgh_fk.Margin = New System.Windows.Forms.Padding(2)
        Me.chkgh_fk.Name = "chkgh_fk"
        Me.chkgh_fk.Size = New System.Drawing.Size(60, 16)
        Me.chkgh_fk.TabIndex = 3
        Me.chkgh_fk.Text = "付款单"
        Me.chkgh_fk.UseVisualStyleBackColor = True
        '
        'chkgh_cg
        '
        Me.chkgh_cg.AutoSize = True
        Me.chkgh_cg.Checked = True
        Me.chkgh_cg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkgh_cg.Location = New System.Drawing.Point(236, 6)
        Me.chkgh_cg.Margin = New System.Windows.Forms.Padding(2)
        Me.chkgh_cg.Name = "chkgh_cg"
        Me.chkgh_cg.Size = New System.Drawing.Size(48, 16)
        Me.chkgh_cg.TabIndex = 2
        Me.chkgh_cg.Text = "采购"
        Me.chkgh_cg.UseVisualStyleBackColor = True
        '
        'chkgh_sk
        '
        Me.chkgh_sk.AutoSize = True
        Me.chkgh_sk.Checked = True
        Me.chkgh_sk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkgh_sk.Location = New System.Drawing.Point(171, 6)
        Me.chkgh_sk.Margin = New System.Windows.Forms.Padding(2)
        Me.chkgh_sk.Name = "chkgh_sk"
        Me.chkgh_sk.Size = New System.Drawing.Size(60, 16)
        Me.chkgh_sk.TabIndex = 1
        Me.chkgh_sk.Text = "收款单"
        Me.chkgh_sk.UseVisualStyleBackColor = True
        '
        'chkgh_pf
        '
        Me.chkgh_pf.AutoSize = True
        Me.chkgh_pf.Checked = True
        Me.chkgh_pf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkgh_pf.Location = New System.Drawing.Point(118, 6)
        Me.chkgh_pf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkgh_pf.Name = "chkgh_pf"
        Me.chkgh_pf.Size = New System.Drawing.Size(48, 16)
        Me.chkgh_pf.TabIndex = 0
        Me.chkgh_pf.Text = "批销"
        Me.chkgh_pf.UseVisualStyleBackColor = True
        '
        'frmreport_jybb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(971, 619)
        Me.Controls.Add(Me.Panpic)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.pangh)
        Me.Controls.Add(Me.Panywtype)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pansj)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmreport_jybb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "经营报表"
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panywtype.ResumeLayout(False)
        Me.Panywtype.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panpic.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panpic_cg.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panpic_kc.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panpic_zx.ResumeLayout(False)
        Me.Panel28.ResumeLayout(False)
        CType(Me.dgvzxsp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panpic_ml.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panpic_xs.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panpic_cx.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        CType(Me.dgvcxsp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.nudpic_cxts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pansj.ResumeLayout(False)
        Me.Pansj.PerformLayout()
        Me.Panchart.ResumeLayout(False)
        Me.Panchart.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pangh.ResumeLayout(False)
        Me.pangh.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
