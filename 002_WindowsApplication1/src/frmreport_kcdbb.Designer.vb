<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_kcdbb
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
        Me.ContextMenuStrip_HideRow = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.显示有欠缺的商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.显示不够提货的商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_CreadDJ = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.生成库存转仓单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.生成进货单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV = New WindowsApplication1.RowMergeView()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.pandj = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbsaleck_kcsl = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbck_kcsl = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnfind_sp = New System.Windows.Forms.Button()
        Me.cmbsaleck = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Nudday = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.BtnCreatDJ = New System.Windows.Forms.Button()
        Me.btnhiderow = New System.Windows.Forms.Button()
        Me.btnlooksp = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_HideRow.SuspendLayout()
        Me.ContextMenuStrip_CreadDJ.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_find.SuspendLayout()
        Me.pandj.SuspendLayout()
        CType(Me.Nudday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip_HideRow
        '
        Me.ContextMenuStrip_HideRow.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示有欠缺的商品ToolStripMenuItem, Me.显示不够提货的商品ToolStripMenuItem})
        Me.ContextMenuStrip_HideRow.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_HideRow.Size = New System.Drawing.Size(488, 52)
        '
        '显示有欠缺的商品ToolStripMenuItem
        '
        Me.显示有欠缺的商品ToolStripMenuItem.Name = "显示有欠缺的商品ToolStripMenuItem"
        Me.显示有欠缺的商品ToolStripMenuItem.Size = New System.Drawing.Size(487, 24)
        Me.显示有欠缺的商品ToolStripMenuItem.Text = "【销售仓库对比销售数量的欠缺量】 只显示有欠缺的商品"
        '
        '显示不够提货的商品ToolStripMenuItem
        '
        Me.显示不够提货的商品ToolStripMenuItem.Name = "显示不够提货的商品ToolStripMenuItem"
        Me.显示不够提货的商品ToolStripMenuItem.Size = New System.Drawing.Size(487, 24)
        Me.显示不够提货的商品ToolStripMenuItem.Text = "【存货仓库对比欠缺量的提货欠缺数】 只显示不够提货的商品"
        '
        'ContextMenuStrip_CreadDJ
        '
        Me.ContextMenuStrip_CreadDJ.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.生成库存转仓单ToolStripMenuItem, Me.生成进货单ToolStripMenuItem})
        Me.ContextMenuStrip_CreadDJ.Name = "ContextMenuStrip_CreadDJ"
        Me.ContextMenuStrip_CreadDJ.Size = New System.Drawing.Size(184, 74)
        '
        '生成库存转仓单ToolStripMenuItem
        '
        Me.生成库存转仓单ToolStripMenuItem.Name = "生成库存转仓单ToolStripMenuItem"
        Me.生成库存转仓单ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.生成库存转仓单ToolStripMenuItem.Text = "生成库存转仓单"
        '
        '生成进货单ToolStripMenuItem
        '
        Me.生成进货单ToolStripMenuItem.Name = "生成进货单ToolStripMenuItem"
        Me.生成进货单ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.生成进货单ToolStripMenuItem.Text = "商品补货"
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
        Me.DGV.Location = New System.Drawing.Point(0, 405)
        Me.DGV.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(1015, 192)
        Me.DGV.TabIndex = 2
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.pandj)
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 104)
        Me.Pan_find.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1015, 301)
        Me.Pan_find.TabIndex = 0
        '
        'pandj
        '
        Me.pandj.Controls.Add(Me.Label11)
        Me.pandj.Controls.Add(Me.Label10)
        Me.pandj.Controls.Add(Me.Label9)
        Me.pandj.Controls.Add(Me.cmbsaleck_kcsl)
        Me.pandj.Controls.Add(Me.Label7)
        Me.pandj.Controls.Add(Me.cmbck_kcsl)
        Me.pandj.Controls.Add(Me.Label8)
        Me.pandj.Controls.Add(Me.Label6)
        Me.pandj.Controls.Add(Me.Label5)
        Me.pandj.Controls.Add(Me.Label4)
        Me.pandj.Controls.Add(Me.Label3)
        Me.pandj.Controls.Add(Me.btnfind_sp)
        Me.pandj.Controls.Add(Me.cmbsaleck)
        Me.pandj.Controls.Add(Me.Label2)
        Me.pandj.Controls.Add(Me.cmbck)
        Me.pandj.Controls.Add(Me.Label15)
        Me.pandj.Controls.Add(Me.Nudday)
        Me.pandj.Controls.Add(Me.Label1)
        Me.pandj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pandj.Location = New System.Drawing.Point(0, 0)
        Me.pandj.Name = "pandj"
        Me.pandj.Size = New System.Drawing.Size(1015, 193)
        Me.pandj.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(546, 169)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(429, 15)
        Me.Label11.TabIndex = 697
        Me.Label11.Text = "= 【存货仓库的库存量】 -【销售仓库对比销售数量的欠缺数】"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(546, 123)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(406, 15)
        Me.Label10.TabIndex = 696
        Me.Label10.Text = "=【销售仓库的库存】 -【最近销售天数】统计出的销售数量"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 110)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 15)
        Me.Label9.TabIndex = 695
        Me.Label9.Text = "商品筛选条件:"
        '
        'cmbsaleck_kcsl
        '
        Me.cmbsaleck_kcsl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbsaleck_kcsl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbsaleck_kcsl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsaleck_kcsl.FormattingEnabled = True
        Me.cmbsaleck_kcsl.Location = New System.Drawing.Point(304, 101)
        Me.cmbsaleck_kcsl.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbsaleck_kcsl.Name = "cmbsaleck_kcsl"
        Me.cmbsaleck_kcsl.Size = New System.Drawing.Size(106, 23)
        Me.cmbsaleck_kcsl.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(139, 110)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 15)
        Me.Label7.TabIndex = 694
        Me.Label7.Text = "销售仓库的库存情况:"
        '
        'cmbck_kcsl
        '
        Me.cmbck_kcsl.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck_kcsl.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck_kcsl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck_kcsl.FormattingEnabled = True
        Me.cmbck_kcsl.Location = New System.Drawing.Point(304, 130)
        Me.cmbck_kcsl.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbck_kcsl.Name = "cmbck_kcsl"
        Me.cmbck_kcsl.Size = New System.Drawing.Size(106, 23)
        Me.cmbck_kcsl.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(139, 138)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 15)
        Me.Label8.TabIndex = 693
        Me.Label8.Text = "存货仓库的库存情况:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(482, 147)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(262, 15)
        Me.Label6.TabIndex = 690
        Me.Label6.Text = "【存货仓库对比欠缺量的提货欠缺数】"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(487, 78)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(442, 15)
        Me.Label5.TabIndex = 689
        Me.Label5.Text = "并可根据欠缺量，决定是要采购，还是要从其它仓库进行转仓调货"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(442, 57)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(451, 15)
        Me.Label4.TabIndex = 688
        Me.Label4.Text = "作用:用来查看销售仓库里的库存量，是否可以满足 多少天 的销售"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(482, 101)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(247, 15)
        Me.Label3.TabIndex = 687
        Me.Label3.Text = "【销售仓库对比销售数量的欠缺量】"
        '
        'btnfind_sp
        '
        Me.btnfind_sp.Location = New System.Drawing.Point(22, 164)
        Me.btnfind_sp.Name = "btnfind_sp"
        Me.btnfind_sp.Size = New System.Drawing.Size(178, 28)
        Me.btnfind_sp.TabIndex = 5
        Me.btnfind_sp.Text = "增加商品筛选条件▼"
        Me.btnfind_sp.UseVisualStyleBackColor = True
        '
        'cmbsaleck
        '
        Me.cmbsaleck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbsaleck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbsaleck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsaleck.FormattingEnabled = True
        Me.cmbsaleck.Location = New System.Drawing.Point(103, 13)
        Me.cmbsaleck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbsaleck.Name = "cmbsaleck"
        Me.cmbsaleck.Size = New System.Drawing.Size(254, 23)
        Me.cmbsaleck.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 22)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 658
        Me.Label2.Text = "销售仓库:"
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(496, 13)
        Me.cmbck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(254, 23)
        Me.cmbck.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(412, 22)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 15)
        Me.Label15.TabIndex = 656
        Me.Label15.Text = "存货仓库:"
        '
        'Nudday
        '
        Me.Nudday.Location = New System.Drawing.Point(284, 47)
        Me.Nudday.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.Nudday.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nudday.Name = "Nudday"
        Me.Nudday.Size = New System.Drawing.Size(73, 25)
        Me.Nudday.TabIndex = 2
        Me.Nudday.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Nudday.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "销售数量统计（商品最近销售天数）:"
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(13, 196)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(728, 101)
        Me.UC_find_windows_sp1.TabIndex = 0
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 50)
        Me.Pan_btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1015, 54)
        Me.Pan_btn.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.BtnCreatDJ)
        Me.Panel2.Controls.Add(Me.btnhiderow)
        Me.Panel2.Controls.Add(Me.btnlooksp)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel2.Size = New System.Drawing.Size(927, 50)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(614, 6)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(100, 38)
        Me.Btnclose.TabIndex = 6
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(514, 6)
        Me.BtnDgvSet.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(100, 38)
        Me.BtnDgvSet.TabIndex = 5
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(406, 6)
        Me.BtnPrn.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(108, 38)
        Me.BtnPrn.TabIndex = 4
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'BtnCreatDJ
        '
        Me.BtnCreatDJ.AutoSize = True
        Me.BtnCreatDJ.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnCreatDJ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreatDJ.Location = New System.Drawing.Point(306, 6)
        Me.BtnCreatDJ.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCreatDJ.Name = "BtnCreatDJ"
        Me.BtnCreatDJ.Size = New System.Drawing.Size(100, 38)
        Me.BtnCreatDJ.TabIndex = 3
        Me.BtnCreatDJ.Text = "生成单据▼"
        Me.BtnCreatDJ.UseVisualStyleBackColor = True
        '
        'btnhiderow
        '
        Me.btnhiderow.AutoSize = True
        Me.btnhiderow.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnhiderow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhiderow.Location = New System.Drawing.Point(206, 6)
        Me.btnhiderow.Margin = New System.Windows.Forms.Padding(4)
        Me.btnhiderow.Name = "btnhiderow"
        Me.btnhiderow.Size = New System.Drawing.Size(100, 38)
        Me.btnhiderow.TabIndex = 2
        Me.btnhiderow.Text = "隐藏行▼"
        Me.btnhiderow.UseVisualStyleBackColor = True
        '
        'btnlooksp
        '
        Me.btnlooksp.AutoSize = True
        Me.btnlooksp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlooksp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooksp.Location = New System.Drawing.Point(106, 6)
        Me.btnlooksp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(100, 38)
        Me.btnlooksp.TabIndex = 1
        Me.btnlooksp.Text = "&L 查看商品"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(6, 6)
        Me.BtnFind.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(100, 38)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 统计"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Margin = New System.Windows.Forms.Padding(4)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1015, 50)
        Me.Panmain.TabIndex = 28
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(13, 12)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(142, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "库存对比表"
        '
        'frmreport_kcdbb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1015, 597)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Name = "frmreport_kcdbb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "库存对比表"
        Me.ContextMenuStrip_HideRow.ResumeLayout(False)
        Me.ContextMenuStrip_CreadDJ.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_find.ResumeLayout(False)
        Me.pandj.ResumeLayout(False)
        Me.pandj.PerformLayout()
        CType(Me.Nudday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenuStrip_HideRow As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 显示有欠缺的商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示不够提货的商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_CreadDJ As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 生成库存转仓单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生成进货单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV As WindowsApplication1.RowMergeView
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents pandj As System.Windows.Forms.Panel
    Friend WithEvents btnfind_sp As System.Windows.Forms.Button
    Friend WithEvents cmbsaleck As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Nudday As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnCreatDJ As System.Windows.Forms.Button
    Friend WithEvents btnhiderow As System.Windows.Forms.Button
    Friend WithEvents btnlooksp As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbsaleck_kcsl As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbck_kcsl As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
