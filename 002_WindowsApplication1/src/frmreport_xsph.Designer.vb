<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_xsph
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
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.panfind = New System.Windows.Forms.Panel()
        Me.panrecnum = New System.Windows.Forms.Panel()
        Me.Nudnum = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkpf = New System.Windows.Forms.CheckBox()
        Me.chkls = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pansp = New System.Windows.Forms.Panel()
        Me.BtnLb_GEt = New System.Windows.Forms.Button()
        Me.CmbLb = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkdisp_kcsl = New System.Windows.Forms.CheckBox()
        Me.pantj = New System.Windows.Forms.Panel()
        Me.optlevel2lb = New System.Windows.Forms.RadioButton()
        Me.optlevel1lb = New System.Windows.Forms.RadioButton()
        Me.optkh = New System.Windows.Forms.RadioButton()
        Me.optsp = New System.Windows.Forms.RadioButton()
        Me.optqtsx1 = New System.Windows.Forms.RadioButton()
        Me.optcbs = New System.Windows.Forms.RadioButton()
        Me.optlb = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.btncreat_cgth = New System.Windows.Forms.Button()
        Me.Btnlookmx = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.Pan_find.SuspendLayout()
        Me.panfind.SuspendLayout()
        Me.panrecnum.SuspendLayout()
        CType(Me.Nudnum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pansp.SuspendLayout()
        Me.pantj.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(324, 35)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(156, 20)
        Me.cmbStoreName.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(262, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 715
        Me.Label5.Text = "门店名称:"
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(321, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 4
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(324, 62)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(156, 20)
        Me.cmbck.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(285, 69)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 12)
        Me.Label15.TabIndex = 684
        Me.Label15.Text = "仓库:"
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(81, 62)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(164, 21)
        Me.DTPrq2.TabIndex = 3
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(81, 34)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(164, 21)
        Me.DTPrq1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 680
        Me.Label1.Text = "终止日期:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(18, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 679
        Me.Label29.Text = "起始日期:"
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.panfind)
        Me.Pan_find.Controls.Add(Me.pansp)
        Me.Pan_find.Controls.Add(Me.pantj)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 84)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(853, 198)
        Me.Pan_find.TabIndex = 1
        '
        'panfind
        '
        Me.panfind.Controls.Add(Me.panrecnum)
        Me.panfind.Controls.Add(Me.chkpf)
        Me.panfind.Controls.Add(Me.chkls)
        Me.panfind.Controls.Add(Me.Label4)
        Me.panfind.Controls.Add(Me.cmbStoreName)
        Me.panfind.Controls.Add(Me.Label5)
        Me.panfind.Controls.Add(Me.DTPrq1)
        Me.panfind.Controls.Add(Me.Label29)
        Me.panfind.Controls.Add(Me.cmbck)
        Me.panfind.Controls.Add(Me.Label1)
        Me.panfind.Controls.Add(Me.Label15)
        Me.panfind.Controls.Add(Me.DTPrq2)
        Me.panfind.Dock = System.Windows.Forms.DockStyle.Top
        Me.panfind.Location = New System.Drawing.Point(0, 73)
        Me.panfind.Margin = New System.Windows.Forms.Padding(2)
        Me.panfind.Name = "panfind"
        Me.panfind.Size = New System.Drawing.Size(853, 96)
        Me.panfind.TabIndex = 0
        '
        'panrecnum
        '
        Me.panrecnum.Controls.Add(Me.Nudnum)
        Me.panrecnum.Controls.Add(Me.Label3)
        Me.panrecnum.Location = New System.Drawing.Point(508, 40)
        Me.panrecnum.Name = "panrecnum"
        Me.panrecnum.Size = New System.Drawing.Size(230, 47)
        Me.panrecnum.TabIndex = 735
        '
        'Nudnum
        '
        Me.Nudnum.Location = New System.Drawing.Point(120, 21)
        Me.Nudnum.Margin = New System.Windows.Forms.Padding(2)
        Me.Nudnum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.Nudnum.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Nudnum.Name = "Nudnum"
        Me.Nudnum.Size = New System.Drawing.Size(74, 21)
        Me.Nudnum.TabIndex = 6
        Me.Nudnum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Nudnum.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 12)
        Me.Label3.TabIndex = 734
        Me.Label3.Text = "最多显示的记录数:"
        '
        'chkpf
        '
        Me.chkpf.AutoSize = True
        Me.chkpf.Checked = True
        Me.chkpf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkpf.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkpf.Location = New System.Drawing.Point(154, 8)
        Me.chkpf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkpf.Name = "chkpf"
        Me.chkpf.Size = New System.Drawing.Size(76, 16)
        Me.chkpf.TabIndex = 1
        Me.chkpf.Text = "批发销售"
        Me.chkpf.UseVisualStyleBackColor = True
        '
        'chkls
        '
        Me.chkls.AutoSize = True
        Me.chkls.Checked = True
        Me.chkls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkls.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkls.Location = New System.Drawing.Point(85, 8)
        Me.chkls.Margin = New System.Windows.Forms.Padding(2)
        Me.chkls.Name = "chkls"
        Me.chkls.Size = New System.Drawing.Size(50, 16)
        Me.chkls.TabIndex = 0
        Me.chkls.Text = "零售"
        Me.chkls.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 730
        Me.Label4.Text = "统计业务:"
        '
        'pansp
        '
        Me.pansp.Controls.Add(Me.BtnLb_GEt)
        Me.pansp.Controls.Add(Me.CmbLb)
        Me.pansp.Controls.Add(Me.Label6)
        Me.pansp.Controls.Add(Me.chkdisp_kcsl)
        Me.pansp.Dock = System.Windows.Forms.DockStyle.Top
        Me.pansp.Location = New System.Drawing.Point(0, 38)
        Me.pansp.Margin = New System.Windows.Forms.Padding(2)
        Me.pansp.Name = "pansp"
        Me.pansp.Size = New System.Drawing.Size(853, 35)
        Me.pansp.TabIndex = 2
        Me.pansp.Visible = False
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt.Location = New System.Drawing.Point(216, 7)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(30, 21)
        Me.BtnLb_GEt.TabIndex = 1
        Me.BtnLb_GEt.TabStop = False
        Me.BtnLb_GEt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'CmbLb
        '
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(81, 9)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(130, 20)
        Me.CmbLb.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 738
        Me.Label6.Text = "商品类别:"
        '
        'chkdisp_kcsl
        '
        Me.chkdisp_kcsl.AutoSize = True
        Me.chkdisp_kcsl.Location = New System.Drawing.Point(289, 11)
        Me.chkdisp_kcsl.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdisp_kcsl.Name = "chkdisp_kcsl"
        Me.chkdisp_kcsl.Size = New System.Drawing.Size(84, 16)
        Me.chkdisp_kcsl.TabIndex = 2
        Me.chkdisp_kcsl.Text = "显示库存数"
        Me.chkdisp_kcsl.UseVisualStyleBackColor = True
        Me.chkdisp_kcsl.Visible = False
        '
        'pantj
        '
        Me.pantj.Controls.Add(Me.optlevel2lb)
        Me.pantj.Controls.Add(Me.optlevel1lb)
        Me.pantj.Controls.Add(Me.optkh)
        Me.pantj.Controls.Add(Me.optsp)
        Me.pantj.Controls.Add(Me.optqtsx1)
        Me.pantj.Controls.Add(Me.optcbs)
        Me.pantj.Controls.Add(Me.optlb)
        Me.pantj.Controls.Add(Me.Label2)
        Me.pantj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pantj.Location = New System.Drawing.Point(0, 0)
        Me.pantj.Margin = New System.Windows.Forms.Padding(2)
        Me.pantj.Name = "pantj"
        Me.pantj.Size = New System.Drawing.Size(853, 38)
        Me.pantj.TabIndex = 1
        '
        'optlevel2lb
        '
        Me.optlevel2lb.AutoSize = True
        Me.optlevel2lb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optlevel2lb.Location = New System.Drawing.Point(260, 14)
        Me.optlevel2lb.Margin = New System.Windows.Forms.Padding(2)
        Me.optlevel2lb.Name = "optlevel2lb"
        Me.optlevel2lb.Size = New System.Drawing.Size(75, 16)
        Me.optlevel2lb.TabIndex = 2
        Me.optlevel2lb.Text = "二级大类"
        Me.optlevel2lb.UseVisualStyleBackColor = True
        '
        'optlevel1lb
        '
        Me.optlevel1lb.AutoSize = True
        Me.optlevel1lb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optlevel1lb.Location = New System.Drawing.Point(161, 14)
        Me.optlevel1lb.Margin = New System.Windows.Forms.Padding(2)
        Me.optlevel1lb.Name = "optlevel1lb"
        Me.optlevel1lb.Size = New System.Drawing.Size(75, 16)
        Me.optlevel1lb.TabIndex = 1
        Me.optlevel1lb.Text = "顶层大类"
        Me.optlevel1lb.UseVisualStyleBackColor = True
        '
        'optkh
        '
        Me.optkh.AutoSize = True
        Me.optkh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optkh.Location = New System.Drawing.Point(663, 14)
        Me.optkh.Margin = New System.Windows.Forms.Padding(2)
        Me.optkh.Name = "optkh"
        Me.optkh.Size = New System.Drawing.Size(49, 16)
        Me.optkh.TabIndex = 6
        Me.optkh.Text = "客户"
        Me.optkh.UseVisualStyleBackColor = True
        '
        'optsp
        '
        Me.optsp.AutoSize = True
        Me.optsp.Checked = True
        Me.optsp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optsp.Location = New System.Drawing.Point(85, 14)
        Me.optsp.Margin = New System.Windows.Forms.Padding(2)
        Me.optsp.Name = "optsp"
        Me.optsp.Size = New System.Drawing.Size(49, 16)
        Me.optsp.TabIndex = 0
        Me.optsp.TabStop = True
        Me.optsp.Text = "商品"
        Me.optsp.UseVisualStyleBackColor = True
        '
        'optqtsx1
        '
        Me.optqtsx1.AutoSize = True
        Me.optqtsx1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optqtsx1.Location = New System.Drawing.Point(557, 14)
        Me.optqtsx1.Margin = New System.Windows.Forms.Padding(2)
        Me.optqtsx1.Name = "optqtsx1"
        Me.optqtsx1.Size = New System.Drawing.Size(88, 16)
        Me.optqtsx1.TabIndex = 5
        Me.optqtsx1.Text = "微商城分类"
        Me.optqtsx1.UseVisualStyleBackColor = True
        '
        'optcbs
        '
        Me.optcbs.AutoSize = True
        Me.optcbs.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optcbs.Location = New System.Drawing.Point(471, 14)
        Me.optcbs.Margin = New System.Windows.Forms.Padding(2)
        Me.optcbs.Name = "optcbs"
        Me.optcbs.Size = New System.Drawing.Size(62, 16)
        Me.optcbs.TabIndex = 4
        Me.optcbs.Text = "出版社"
        Me.optcbs.UseVisualStyleBackColor = True
        '
        'optlb
        '
        Me.optlb.AutoSize = True
        Me.optlb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optlb.Location = New System.Drawing.Point(359, 14)
        Me.optlb.Margin = New System.Windows.Forms.Padding(2)
        Me.optlb.Name = "optlb"
        Me.optlb.Size = New System.Drawing.Size(88, 16)
        Me.optlb.TabIndex = 3
        Me.optlb.Text = "所有子类别"
        Me.optlb.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 722
        Me.Label2.Text = "统计对象:"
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
        Me.DGV.Location = New System.Drawing.Point(0, 282)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(853, 300)
        Me.DGV.TabIndex = 39
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(853, 44)
        Me.Pan_btn.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.btncreat_cgth)
        Me.Panel2.Controls.Add(Me.Btnlookmx)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(828, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(408, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btncreat_cgth
        '
        Me.btncreat_cgth.AutoSize = True
        Me.btncreat_cgth.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncreat_cgth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreat_cgth.Location = New System.Drawing.Point(154, 5)
        Me.btncreat_cgth.Name = "btncreat_cgth"
        Me.btncreat_cgth.Size = New System.Drawing.Size(92, 30)
        Me.btncreat_cgth.TabIndex = 2
        Me.btncreat_cgth.Text = "生成采购订单"
        Me.btncreat_cgth.UseVisualStyleBackColor = True
        '
        'Btnlookmx
        '
        Me.Btnlookmx.AutoSize = True
        Me.Btnlookmx.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnlookmx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnlookmx.Location = New System.Drawing.Point(79, 5)
        Me.Btnlookmx.Name = "Btnlookmx"
        Me.Btnlookmx.Size = New System.Drawing.Size(75, 30)
        Me.Btnlookmx.TabIndex = 1
        Me.Btnlookmx.Text = "&L 查看明细"
        Me.Btnlookmx.UseVisualStyleBackColor = True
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
        Me.BtnFind.Text = "&F 统计"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "销售排行"
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(853, 40)
        Me.Panmain.TabIndex = 40
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(246, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 3
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'frmreport_xsph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(853, 582)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmreport_xsph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "销售排行"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Pan_find.ResumeLayout(False)
        Me.panfind.ResumeLayout(False)
        Me.panfind.PerformLayout()
        Me.panrecnum.ResumeLayout(False)
        Me.panrecnum.PerformLayout()
        CType(Me.Nudnum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pansp.ResumeLayout(False)
        Me.pansp.PerformLayout()
        Me.pantj.ResumeLayout(False)
        Me.pantj.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnlookmx As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents optqtsx1 As System.Windows.Forms.RadioButton
    Friend WithEvents optcbs As System.Windows.Forms.RadioButton
    Friend WithEvents optlb As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Nudnum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkpf As System.Windows.Forms.CheckBox
    Friend WithEvents chkls As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optkh As System.Windows.Forms.RadioButton
    Friend WithEvents optsp As System.Windows.Forms.RadioButton
    Friend WithEvents btncreat_cgth As System.Windows.Forms.Button
    Friend WithEvents chkdisp_kcsl As System.Windows.Forms.CheckBox
    Friend WithEvents panfind As System.Windows.Forms.Panel
    Friend WithEvents pansp As System.Windows.Forms.Panel
    Friend WithEvents BtnLb_GEt As System.Windows.Forms.Button
    Friend WithEvents CmbLb As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pantj As System.Windows.Forms.Panel
    Friend WithEvents optlevel1lb As System.Windows.Forms.RadioButton
    Friend WithEvents optlevel2lb As System.Windows.Forms.RadioButton
    Friend WithEvents panrecnum As System.Windows.Forms.Panel
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
End Class
