<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmtsff_input_ck
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle203 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle204 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle205 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle206 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle207 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle208 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.Btntj_kh = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.btncreat_zc = New System.Windows.Forms.Button
        Me.btnck_del_all = New System.Windows.Forms.Button
        Me.DGVck = New System.Windows.Forms.DataGridView
        Me.btnck_del_select_row = New System.Windows.Forms.Button
        Me.btnck_other = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnck_in = New System.Windows.Forms.Button
        Me.BtnPrnbk = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.BtnPrnkh = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.kh修改选中行的数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip_bk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.bk修改选中行的总数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.kh平摊数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmbck = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ContextMenuStrip_kh = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnbk_in_from_jhd = New System.Windows.Forms.Button
        Me.LBmain = New System.Windows.Forms.Label
        Me.Panmain = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.DGVbk = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnbk_other = New System.Windows.Forms.Button
        Me.btnbk_del_all = New System.Windows.Forms.Button
        Me.btnbk_del_select_row = New System.Windows.Forms.Button
        Me.btnbk_in_from_bookinfo = New System.Windows.Forms.Button
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVck, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ContextMenuStrip_bk.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip_kh.SuspendLayout()
        Me.Panmain.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DGVbk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel1)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 58)
        Me.Pan_btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(6)
        Me.Pan_btn.Size = New System.Drawing.Size(1098, 54)
        Me.Pan_btn.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.BtnHelp)
        Me.Panel1.Controls.Add(Me.Btntj_kh)
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Controls.Add(Me.btncreat_zc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 38)
        Me.Panel1.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(489, 0)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(100, 38)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(389, 0)
        Me.BtnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 38)
        Me.BtnHelp.TabIndex = 3
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Btntj_kh
        '
        Me.Btntj_kh.AutoSize = True
        Me.Btntj_kh.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btntj_kh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btntj_kh.Location = New System.Drawing.Point(222, 0)
        Me.Btntj_kh.Margin = New System.Windows.Forms.Padding(4)
        Me.Btntj_kh.Name = "Btntj_kh"
        Me.Btntj_kh.Size = New System.Drawing.Size(167, 38)
        Me.Btntj_kh.TabIndex = 2
        Me.Btntj_kh.Text = "统计门店仓库的分发数"
        Me.Btntj_kh.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(122, 0)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 38)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "&S 保存分发"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'btncreat_zc
        '
        Me.btncreat_zc.AutoSize = True
        Me.btncreat_zc.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncreat_zc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreat_zc.Location = New System.Drawing.Point(0, 0)
        Me.btncreat_zc.Margin = New System.Windows.Forms.Padding(4)
        Me.btncreat_zc.Name = "btncreat_zc"
        Me.btncreat_zc.Size = New System.Drawing.Size(122, 38)
        Me.btncreat_zc.TabIndex = 0
        Me.btncreat_zc.Text = "填写生成转仓单"
        Me.btncreat_zc.UseVisualStyleBackColor = True
        '
        'btnck_del_all
        '
        Me.btnck_del_all.AutoSize = True
        Me.btnck_del_all.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnck_del_all.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnck_del_all.Location = New System.Drawing.Point(214, 0)
        Me.btnck_del_all.Margin = New System.Windows.Forms.Padding(4)
        Me.btnck_del_all.Name = "btnck_del_all"
        Me.btnck_del_all.Size = New System.Drawing.Size(92, 45)
        Me.btnck_del_all.TabIndex = 4
        Me.btnck_del_all.Text = "全部删除"
        Me.btnck_del_all.UseVisualStyleBackColor = True
        '
        'DGVck
        '
        Me.DGVck.AllowUserToAddRows = False
        Me.DGVck.AllowUserToDeleteRows = False
        Me.DGVck.AllowUserToOrderColumns = True
        Me.DGVck.AllowUserToResizeRows = False
        DataGridViewCellStyle203.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle203.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle203.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle203.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle203.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle203.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle203.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVck.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle203
        Me.DGVck.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle204.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle204.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle204.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle204.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle204.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle204.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle204.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVck.DefaultCellStyle = DataGridViewCellStyle204
        Me.DGVck.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVck.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVck.Location = New System.Drawing.Point(0, 49)
        Me.DGVck.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVck.Name = "DGVck"
        Me.DGVck.ReadOnly = True
        DataGridViewCellStyle205.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle205.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle205.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle205.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle205.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle205.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle205.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVck.RowHeadersDefaultCellStyle = DataGridViewCellStyle205
        Me.DGVck.RowTemplate.Height = 23
        Me.DGVck.Size = New System.Drawing.Size(614, 572)
        Me.DGVck.TabIndex = 4
        '
        'btnck_del_select_row
        '
        Me.btnck_del_select_row.AutoSize = True
        Me.btnck_del_select_row.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnck_del_select_row.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnck_del_select_row.Location = New System.Drawing.Point(107, 0)
        Me.btnck_del_select_row.Margin = New System.Windows.Forms.Padding(4)
        Me.btnck_del_select_row.Name = "btnck_del_select_row"
        Me.btnck_del_select_row.Size = New System.Drawing.Size(107, 45)
        Me.btnck_del_select_row.TabIndex = 3
        Me.btnck_del_select_row.Text = "删除选中行"
        Me.btnck_del_select_row.UseVisualStyleBackColor = True
        '
        'btnck_other
        '
        Me.btnck_other.AutoSize = True
        Me.btnck_other.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnck_other.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnck_other.Location = New System.Drawing.Point(306, 0)
        Me.btnck_other.Margin = New System.Windows.Forms.Padding(4)
        Me.btnck_other.Name = "btnck_other"
        Me.btnck_other.Size = New System.Drawing.Size(92, 45)
        Me.btnck_other.TabIndex = 5
        Me.btnck_other.Text = "辅助功能▼"
        Me.btnck_other.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnck_other)
        Me.Panel5.Controls.Add(Me.btnck_del_all)
        Me.Panel5.Controls.Add(Me.btnck_del_select_row)
        Me.Panel5.Controls.Add(Me.btnck_in)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 621)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(614, 45)
        Me.Panel5.TabIndex = 2
        '
        'btnck_in
        '
        Me.btnck_in.AutoSize = True
        Me.btnck_in.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnck_in.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnck_in.Location = New System.Drawing.Point(0, 0)
        Me.btnck_in.Margin = New System.Windows.Forms.Padding(4)
        Me.btnck_in.Name = "btnck_in"
        Me.btnck_in.Size = New System.Drawing.Size(107, 45)
        Me.btnck_in.TabIndex = 2
        Me.btnck_in.Text = "导入门店仓库"
        Me.btnck_in.UseVisualStyleBackColor = True
        '
        'BtnPrnbk
        '
        Me.BtnPrnbk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrnbk.AutoSize = True
        Me.BtnPrnbk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnbk.Location = New System.Drawing.Point(367, 4)
        Me.BtnPrnbk.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrnbk.Name = "BtnPrnbk"
        Me.BtnPrnbk.Size = New System.Drawing.Size(108, 38)
        Me.BtnPrnbk.TabIndex = 1
        Me.BtnPrnbk.Text = "&P 打印、导出"
        Me.BtnPrnbk.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BtnPrnkh)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(614, 49)
        Me.Panel4.TabIndex = 0
        '
        'BtnPrnkh
        '
        Me.BtnPrnkh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrnkh.AutoSize = True
        Me.BtnPrnkh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnkh.Location = New System.Drawing.Point(498, 4)
        Me.BtnPrnkh.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrnkh.Name = "BtnPrnkh"
        Me.BtnPrnkh.Size = New System.Drawing.Size(108, 38)
        Me.BtnPrnkh.TabIndex = 0
        Me.BtnPrnkh.Text = "&P 打印、导出"
        Me.BtnPrnkh.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "接受分发的门店仓库:"
        '
        'kh修改选中行的数量ToolStripMenuItem
        '
        Me.kh修改选中行的数量ToolStripMenuItem.Name = "kh修改选中行的数量ToolStripMenuItem"
        Me.kh修改选中行的数量ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.kh修改选中行的数量ToolStripMenuItem.Text = "修改选中行的数量"
        '
        'ContextMenuStrip_bk
        '
        Me.ContextMenuStrip_bk.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bk修改选中行的总数ToolStripMenuItem})
        Me.ContextMenuStrip_bk.Name = "ContextMenuStrip_bk"
        Me.ContextMenuStrip_bk.Size = New System.Drawing.Size(199, 28)
        '
        'bk修改选中行的总数ToolStripMenuItem
        '
        Me.bk修改选中行的总数ToolStripMenuItem.Name = "bk修改选中行的总数ToolStripMenuItem"
        Me.bk修改选中行的总数ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.bk修改选中行的总数ToolStripMenuItem.Text = "修改选中行的总数"
        '
        'kh平摊数量ToolStripMenuItem
        '
        Me.kh平摊数量ToolStripMenuItem.Name = "kh平摊数量ToolStripMenuItem"
        Me.kh平摊数量ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.kh平摊数量ToolStripMenuItem.Text = "平摊数量"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnPrnbk)
        Me.Panel2.Controls.Add(Me.cmbck)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(480, 91)
        Me.Panel2.TabIndex = 0
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(176, 42)
        Me.cmbck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(170, 23)
        Me.cmbck.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "书籍库存所在的仓库:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "待分发书籍:"
        '
        'ContextMenuStrip_kh
        '
        Me.ContextMenuStrip_kh.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.kh平摊数量ToolStripMenuItem, Me.kh修改选中行的数量ToolStripMenuItem})
        Me.ContextMenuStrip_kh.Name = "ContextMenuStrip_kh"
        Me.ContextMenuStrip_kh.Size = New System.Drawing.Size(199, 52)
        '
        'btnbk_in_from_jhd
        '
        Me.btnbk_in_from_jhd.AutoSize = True
        Me.btnbk_in_from_jhd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_in_from_jhd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_in_from_jhd.Location = New System.Drawing.Point(0, 0)
        Me.btnbk_in_from_jhd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbk_in_from_jhd.Name = "btnbk_in_from_jhd"
        Me.btnbk_in_from_jhd.Size = New System.Drawing.Size(107, 45)
        Me.btnbk_in_from_jhd.TabIndex = 2
        Me.btnbk_in_from_jhd.Text = "从进货单导入"
        Me.btnbk_in_from_jhd.UseVisualStyleBackColor = True
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(16, 19)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(246, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品分发给门店仓库"
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Margin = New System.Windows.Forms.Padding(4)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1098, 58)
        Me.Panmain.TabIndex = 677
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 112)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGVbk)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGVck)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(1098, 666)
        Me.SplitContainer1.SplitterDistance = 480
        Me.SplitContainer1.TabIndex = 678
        '
        'DGVbk
        '
        Me.DGVbk.AllowUserToAddRows = False
        Me.DGVbk.AllowUserToDeleteRows = False
        Me.DGVbk.AllowUserToOrderColumns = True
        Me.DGVbk.AllowUserToResizeRows = False
        DataGridViewCellStyle206.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle206.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle206.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle206.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle206.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle206.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle206.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVbk.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle206
        Me.DGVbk.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle207.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle207.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle207.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle207.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle207.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle207.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle207.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVbk.DefaultCellStyle = DataGridViewCellStyle207
        Me.DGVbk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVbk.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVbk.Location = New System.Drawing.Point(0, 91)
        Me.DGVbk.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVbk.Name = "DGVbk"
        Me.DGVbk.ReadOnly = True
        DataGridViewCellStyle208.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle208.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle208.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle208.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle208.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle208.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle208.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVbk.RowHeadersDefaultCellStyle = DataGridViewCellStyle208
        Me.DGVbk.RowTemplate.Height = 23
        Me.DGVbk.Size = New System.Drawing.Size(480, 530)
        Me.DGVbk.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnbk_other)
        Me.Panel3.Controls.Add(Me.btnbk_del_all)
        Me.Panel3.Controls.Add(Me.btnbk_del_select_row)
        Me.Panel3.Controls.Add(Me.btnbk_in_from_bookinfo)
        Me.Panel3.Controls.Add(Me.btnbk_in_from_jhd)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 621)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(480, 45)
        Me.Panel3.TabIndex = 1
        '
        'btnbk_other
        '
        Me.btnbk_other.AutoSize = True
        Me.btnbk_other.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_other.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_other.Location = New System.Drawing.Point(383, 0)
        Me.btnbk_other.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbk_other.Name = "btnbk_other"
        Me.btnbk_other.Size = New System.Drawing.Size(92, 45)
        Me.btnbk_other.TabIndex = 6
        Me.btnbk_other.Text = "辅助功能▼"
        Me.btnbk_other.UseVisualStyleBackColor = True
        '
        'btnbk_del_all
        '
        Me.btnbk_del_all.AutoSize = True
        Me.btnbk_del_all.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_del_all.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_del_all.Location = New System.Drawing.Point(306, 0)
        Me.btnbk_del_all.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbk_del_all.Name = "btnbk_del_all"
        Me.btnbk_del_all.Size = New System.Drawing.Size(77, 45)
        Me.btnbk_del_all.TabIndex = 5
        Me.btnbk_del_all.Text = "全部删除"
        Me.btnbk_del_all.UseVisualStyleBackColor = True
        '
        'btnbk_del_select_row
        '
        Me.btnbk_del_select_row.AutoSize = True
        Me.btnbk_del_select_row.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_del_select_row.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_del_select_row.Location = New System.Drawing.Point(214, 0)
        Me.btnbk_del_select_row.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbk_del_select_row.Name = "btnbk_del_select_row"
        Me.btnbk_del_select_row.Size = New System.Drawing.Size(92, 45)
        Me.btnbk_del_select_row.TabIndex = 4
        Me.btnbk_del_select_row.Text = "删除选中行"
        Me.btnbk_del_select_row.UseVisualStyleBackColor = True
        '
        'btnbk_in_from_bookinfo
        '
        Me.btnbk_in_from_bookinfo.AutoSize = True
        Me.btnbk_in_from_bookinfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_in_from_bookinfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_in_from_bookinfo.Location = New System.Drawing.Point(107, 0)
        Me.btnbk_in_from_bookinfo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbk_in_from_bookinfo.Name = "btnbk_in_from_bookinfo"
        Me.btnbk_in_from_bookinfo.Size = New System.Drawing.Size(107, 45)
        Me.btnbk_in_from_bookinfo.TabIndex = 3
        Me.btnbk_in_from_bookinfo.Text = "导入图书"
        Me.btnbk_in_from_bookinfo.UseVisualStyleBackColor = True
        '
        'frmtsff_input_ck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1098, 778)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Name = "frmtsff_input_ck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品分发给门店仓库"
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVck, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ContextMenuStrip_bk.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ContextMenuStrip_kh.ResumeLayout(False)
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DGVbk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents Btntj_kh As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents btncreat_zc As System.Windows.Forms.Button
    Friend WithEvents btnck_del_all As System.Windows.Forms.Button
    Friend WithEvents DGVck As System.Windows.Forms.DataGridView
    Friend WithEvents btnck_del_select_row As System.Windows.Forms.Button
    Friend WithEvents btnck_other As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnck_in As System.Windows.Forms.Button
    Friend WithEvents BtnPrnbk As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BtnPrnkh As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents kh修改选中行的数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_bk As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents bk修改选中行的总数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents kh平摊数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_kh As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnbk_in_from_jhd As System.Windows.Forms.Button
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DGVbk As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnbk_other As System.Windows.Forms.Button
    Friend WithEvents btnbk_del_all As System.Windows.Forms.Button
    Friend WithEvents btnbk_del_select_row As System.Windows.Forms.Button
    Friend WithEvents btnbk_in_from_bookinfo As System.Windows.Forms.Button
End Class
