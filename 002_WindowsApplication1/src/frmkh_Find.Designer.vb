<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmkh_Find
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmkh_Find))
        Me.panmain = New System.Windows.Forms.Panel()
        Me.lbselect_readme = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.cmbdj_val_type = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbqk = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.UC_find_windows_kh1 = New WindowsApplication1.UC_find_windows_kh()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.BtnPrnbq = New System.Windows.Forms.Button()
        Me.btntool = New System.Windows.Forms.Button()
        Me.BtnSelect_kh_2 = New System.Windows.Forms.Button()
        Me.BtnSelect_kh_1 = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnLook = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PanTv = New System.Windows.Forms.Panel()
        Me.TVLB = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CmenDGV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.还原表格列宽为默认宽度ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.隐藏列ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.显示所有列ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.自动设置表格列宽ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripChgLB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.批量更改类别ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改所属门店ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改欠款上限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改欠款期限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改客户定价方式 = New System.Windows.Forms.ToolStripMenuItem()
        Me.批量更改优先使用记忆的单价ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.导入导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从excel文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从mdb文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.导出为mdb文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出为excel文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.panmain.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanTv.SuspendLayout()
        Me.CmenDGV.SuspendLayout()
        Me.ContextMenuStripChgLB.SuspendLayout()
        Me.SuspendLayout()
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.lbselect_readme)
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(954, 35)
        Me.panmain.TabIndex = 0
        '
        'lbselect_readme
        '
        Me.lbselect_readme.AutoSize = True
        Me.lbselect_readme.ForeColor = System.Drawing.Color.White
        Me.lbselect_readme.Location = New System.Drawing.Point(125, 15)
        Me.lbselect_readme.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbselect_readme.Name = "lbselect_readme"
        Me.lbselect_readme.Size = New System.Drawing.Size(233, 12)
        Me.lbselect_readme.TabIndex = 2
        Me.lbselect_readme.Text = "可以按数字键 1-9，选取表格中对应的客户"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "查询客户"
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.cmbdj_val_type)
        Me.Pan_find.Controls.Add(Me.Label1)
        Me.Pan_find.Controls.Add(Me.cmbqk)
        Me.Pan_find.Controls.Add(Me.Label8)
        Me.Pan_find.Controls.Add(Me.UC_find_windows_kh1)
        Me.Pan_find.Controls.Add(Me.Pan_btn)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 35)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(954, 178)
        Me.Pan_find.TabIndex = 0
        '
        'cmbdj_val_type
        '
        Me.cmbdj_val_type.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdj_val_type.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdj_val_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdj_val_type.FormattingEnabled = True
        Me.cmbdj_val_type.Location = New System.Drawing.Point(540, 90)
        Me.cmbdj_val_type.Name = "cmbdj_val_type"
        Me.cmbdj_val_type.Size = New System.Drawing.Size(180, 20)
        Me.cmbdj_val_type.TabIndex = 700
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(477, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 701
        Me.Label1.Text = "定价方式:"
        '
        'cmbqk
        '
        Me.cmbqk.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbqk.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbqk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbqk.FormattingEnabled = True
        Me.cmbqk.Location = New System.Drawing.Point(540, 65)
        Me.cmbqk.Name = "cmbqk"
        Me.cmbqk.Size = New System.Drawing.Size(180, 20)
        Me.cmbqk.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(477, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 699
        Me.Label8.Text = "欠款情况:"
        '
        'UC_find_windows_kh1
        '
        Me.UC_find_windows_kh1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_kh1.Dock = System.Windows.Forms.DockStyle.Left
        Me.UC_find_windows_kh1.Location = New System.Drawing.Point(0, 44)
        Me.UC_find_windows_kh1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_kh1.Name = "UC_find_windows_kh1"
        Me.UC_find_windows_kh1.Size = New System.Drawing.Size(467, 134)
        Me.UC_find_windows_kh1.TabIndex = 0
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 0)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(954, 44)
        Me.Pan_btn.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.BtnPrnbq)
        Me.Panel2.Controls.Add(Me.btntool)
        Me.Panel2.Controls.Add(Me.BtnSelect_kh_2)
        Me.Panel2.Controls.Add(Me.BtnSelect_kh_1)
        Me.Panel2.Controls.Add(Me.BtnDel)
        Me.Panel2.Controls.Add(Me.BtnAdd)
        Me.Panel2.Controls.Add(Me.BtnLook)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(950, 40)
        Me.Panel2.TabIndex = 11
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(820, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 10
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(745, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 9
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(658, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 8
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'BtnPrnbq
        '
        Me.BtnPrnbq.AutoSize = True
        Me.BtnPrnbq.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrnbq.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnPrnbq.Location = New System.Drawing.Point(589, 5)
        Me.BtnPrnbq.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPrnbq.Name = "BtnPrnbq"
        Me.BtnPrnbq.Size = New System.Drawing.Size(69, 30)
        Me.BtnPrnbq.TabIndex = 7
        Me.BtnPrnbq.Text = "打印标签"
        Me.BtnPrnbq.UseVisualStyleBackColor = True
        '
        'btntool
        '
        Me.btntool.AutoSize = True
        Me.btntool.Dock = System.Windows.Forms.DockStyle.Left
        Me.btntool.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntool.Location = New System.Drawing.Point(484, 5)
        Me.btntool.Name = "btntool"
        Me.btntool.Size = New System.Drawing.Size(105, 30)
        Me.btntool.TabIndex = 6
        Me.btntool.Text = "&T 工具、导入 ▼"
        Me.btntool.UseVisualStyleBackColor = True
        '
        'BtnSelect_kh_2
        '
        Me.BtnSelect_kh_2.AutoSize = True
        Me.BtnSelect_kh_2.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelect_kh_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_kh_2.Location = New System.Drawing.Point(403, 5)
        Me.BtnSelect_kh_2.Name = "BtnSelect_kh_2"
        Me.BtnSelect_kh_2.Size = New System.Drawing.Size(81, 30)
        Me.BtnSelect_kh_2.TabIndex = 5
        Me.BtnSelect_kh_2.Text = "F3 选择客户"
        Me.BtnSelect_kh_2.UseVisualStyleBackColor = True
        '
        'BtnSelect_kh_1
        '
        Me.BtnSelect_kh_1.AutoSize = True
        Me.BtnSelect_kh_1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelect_kh_1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_kh_1.Location = New System.Drawing.Point(322, 5)
        Me.BtnSelect_kh_1.Name = "BtnSelect_kh_1"
        Me.BtnSelect_kh_1.Size = New System.Drawing.Size(81, 30)
        Me.BtnSelect_kh_1.TabIndex = 4
        Me.BtnSelect_kh_1.Text = "F2 选择客户"
        Me.BtnSelect_kh_1.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.AutoSize = True
        Me.BtnDel.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(241, 5)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(81, 30)
        Me.BtnDel.TabIndex = 3
        Me.BtnDel.Text = "F8 删除客户"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.AutoSize = True
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(160, 5)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(81, 30)
        Me.BtnAdd.TabIndex = 2
        Me.BtnAdd.Text = "F7 增加客户"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnLook
        '
        Me.BtnLook.AutoSize = True
        Me.BtnLook.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnLook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLook.Location = New System.Drawing.Point(79, 5)
        Me.BtnLook.Name = "BtnLook"
        Me.BtnLook.Size = New System.Drawing.Size(81, 30)
        Me.BtnLook.TabIndex = 1
        Me.BtnLook.Text = "F6 查看客户"
        Me.BtnLook.UseVisualStyleBackColor = True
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
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Controls.Add(Me.Splitter1)
        Me.Panel4.Controls.Add(Me.PanTv)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 213)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(954, 285)
        Me.Panel4.TabIndex = 0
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
        Me.DGV.Location = New System.Drawing.Point(164, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(790, 285)
        Me.DGV.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(158, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(6, 285)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'PanTv
        '
        Me.PanTv.Controls.Add(Me.TVLB)
        Me.PanTv.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanTv.Location = New System.Drawing.Point(0, 0)
        Me.PanTv.Name = "PanTv"
        Me.PanTv.Size = New System.Drawing.Size(158, 285)
        Me.PanTv.TabIndex = 3
        '
        'TVLB
        '
        Me.TVLB.AllowDrop = True
        Me.TVLB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TVLB.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TVLB.ImageIndex = 0
        Me.TVLB.ImageList = Me.ImageList1
        Me.TVLB.Indent = 25
        Me.TVLB.ItemHeight = 22
        Me.TVLB.Location = New System.Drawing.Point(0, 0)
        Me.TVLB.Name = "TVLB"
        Me.TVLB.SelectedImageIndex = 0
        Me.TVLB.Size = New System.Drawing.Size(158, 285)
        Me.TVLB.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "(02,29).png")
        Me.ImageList1.Images.SetKeyName(1, "(05,14).png")
        '
        'CmenDGV
        '
        Me.CmenDGV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.还原表格列宽为默认宽度ToolStripMenuItem, Me.ToolStripMenuItem2, Me.隐藏列ToolStripMenuItem1, Me.显示所有列ToolStripMenuItem1, Me.ToolStripMenuItem3, Me.自动设置表格列宽ToolStripMenuItem})
        Me.CmenDGV.Name = "CmenDGV"
        Me.CmenDGV.Size = New System.Drawing.Size(221, 104)
        '
        '还原表格列宽为默认宽度ToolStripMenuItem
        '
        Me.还原表格列宽为默认宽度ToolStripMenuItem.Name = "还原表格列宽为默认宽度ToolStripMenuItem"
        Me.还原表格列宽为默认宽度ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.还原表格列宽为默认宽度ToolStripMenuItem.Text = "还原表格为原始样式"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(217, 6)
        '
        '隐藏列ToolStripMenuItem1
        '
        Me.隐藏列ToolStripMenuItem1.Name = "隐藏列ToolStripMenuItem1"
        Me.隐藏列ToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.隐藏列ToolStripMenuItem1.Text = "隐藏列"
        '
        '显示所有列ToolStripMenuItem1
        '
        Me.显示所有列ToolStripMenuItem1.Name = "显示所有列ToolStripMenuItem1"
        Me.显示所有列ToolStripMenuItem1.Size = New System.Drawing.Size(220, 22)
        Me.显示所有列ToolStripMenuItem1.Text = "显示所有列"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(217, 6)
        '
        '自动设置表格列宽ToolStripMenuItem
        '
        Me.自动设置表格列宽ToolStripMenuItem.Name = "自动设置表格列宽ToolStripMenuItem"
        Me.自动设置表格列宽ToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.自动设置表格列宽ToolStripMenuItem.Text = "根据内容自动设置表格列宽"
        '
        'ContextMenuStripChgLB
        '
        Me.ContextMenuStripChgLB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.批量更改类别ToolStripMenuItem, Me.批量更改所属门店ToolStripMenuItem, Me.批量更改欠款上限ToolStripMenuItem, Me.批量更改欠款期限ToolStripMenuItem, Me.批量更改客户定价方式, Me.批量更改优先使用记忆的单价ToolStripMenuItem, Me.ToolStripMenuItem1, Me.导入导出ToolStripMenuItem})
        Me.ContextMenuStripChgLB.Name = "ContextMenuStripChgLB"
        Me.ContextMenuStripChgLB.Size = New System.Drawing.Size(238, 164)
        '
        '批量更改类别ToolStripMenuItem
        '
        Me.批量更改类别ToolStripMenuItem.Name = "批量更改类别ToolStripMenuItem"
        Me.批量更改类别ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.批量更改类别ToolStripMenuItem.Text = "批量更改类别"
        '
        '批量更改所属门店ToolStripMenuItem
        '
        Me.批量更改所属门店ToolStripMenuItem.Name = "批量更改所属门店ToolStripMenuItem"
        Me.批量更改所属门店ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.批量更改所属门店ToolStripMenuItem.Text = "批量更改所属门店"
        '
        '批量更改欠款上限ToolStripMenuItem
        '
        Me.批量更改欠款上限ToolStripMenuItem.Name = "批量更改欠款上限ToolStripMenuItem"
        Me.批量更改欠款上限ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.批量更改欠款上限ToolStripMenuItem.Text = "批量更改欠款上限"
        '
        '批量更改欠款期限ToolStripMenuItem
        '
        Me.批量更改欠款期限ToolStripMenuItem.Name = "批量更改欠款期限ToolStripMenuItem"
        Me.批量更改欠款期限ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.批量更改欠款期限ToolStripMenuItem.Text = "批量更改欠款期限"
        '
        '批量更改客户定价方式
        '
        Me.批量更改客户定价方式.Name = "批量更改客户定价方式"
        Me.批量更改客户定价方式.Size = New System.Drawing.Size(237, 22)
        Me.批量更改客户定价方式.Text = "批量更改_定价方式"
        '
        '批量更改优先使用记忆的单价ToolStripMenuItem
        '
        Me.批量更改优先使用记忆的单价ToolStripMenuItem.Name = "批量更改优先使用记忆的单价ToolStripMenuItem"
        Me.批量更改优先使用记忆的单价ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.批量更改优先使用记忆的单价ToolStripMenuItem.Text = "批量更改_优先使用记忆的单价"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(234, 6)
        '
        '导入导出ToolStripMenuItem
        '
        Me.导入导出ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从excel文件导入ToolStripMenuItem, Me.从mdb文件导入ToolStripMenuItem, Me.ToolStripSeparator1, Me.导出为mdb文件ToolStripMenuItem, Me.导出为excel文件ToolStripMenuItem})
        Me.导入导出ToolStripMenuItem.Name = "导入导出ToolStripMenuItem"
        Me.导入导出ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.导入导出ToolStripMenuItem.Text = "导入、导出"
        '
        '从excel文件导入ToolStripMenuItem
        '
        Me.从excel文件导入ToolStripMenuItem.Name = "从excel文件导入ToolStripMenuItem"
        Me.从excel文件导入ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.从excel文件导入ToolStripMenuItem.Text = "从excel文件导入客户"
        '
        '从mdb文件导入ToolStripMenuItem
        '
        Me.从mdb文件导入ToolStripMenuItem.Name = "从mdb文件导入ToolStripMenuItem"
        Me.从mdb文件导入ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.从mdb文件导入ToolStripMenuItem.Text = "从mdb文件导入客户"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        '
        '导出为mdb文件ToolStripMenuItem
        '
        Me.导出为mdb文件ToolStripMenuItem.Name = "导出为mdb文件ToolStripMenuItem"
        Me.导出为mdb文件ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.导出为mdb文件ToolStripMenuItem.Text = "客户导出为mdb文件"
        '
        '导出为excel文件ToolStripMenuItem
        '
        Me.导出为excel文件ToolStripMenuItem.Name = "导出为excel文件ToolStripMenuItem"
        Me.导出为excel文件ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.导出为excel文件ToolStripMenuItem.Text = "客户导出为excel文件"
        '
        'frmkh_Find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(954, 498)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.panmain)
        Me.KeyPreview = True
        Me.Name = "frmkh_Find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查询客户"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanTv.ResumeLayout(False)
        Me.CmenDGV.ResumeLayout(False)
        Me.ContextMenuStripChgLB.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PanTv As System.Windows.Forms.Panel
    Friend WithEvents TVLB As System.Windows.Forms.TreeView
    Friend WithEvents CmenDGV As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 还原表格列宽为默认宽度ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 隐藏列ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示所有列ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 自动设置表格列宽ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_kh_2 As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_kh_1 As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents BtnLook As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents UC_find_windows_kh1 As WindowsApplication1.UC_find_windows_kh
    Friend WithEvents btntool As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripChgLB As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 批量更改类别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导入导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从excel文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从mdb文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导出为mdb文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出为excel文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbqk As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbselect_readme As System.Windows.Forms.Label
    Friend WithEvents BtnPrnbq As System.Windows.Forms.Button
    Friend WithEvents 批量更改所属门店ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbdj_val_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 批量更改欠款期限ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量更改欠款上限ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量更改客户定价方式 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量更改优先使用记忆的单价ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
