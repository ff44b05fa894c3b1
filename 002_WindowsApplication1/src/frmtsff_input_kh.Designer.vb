<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmtsff_input_kh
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.Btntj_kh = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.btncreat_pf = New System.Windows.Forms.Button()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DGVbk = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnbk_other = New System.Windows.Forms.Button()
        Me.btnbk_del_all = New System.Windows.Forms.Button()
        Me.btnbk_del_select_row = New System.Windows.Forms.Button()
        Me.btnbk_in_from_bookinfo = New System.Windows.Forms.Button()
        Me.btnbk_in_from_jhd = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnPrnbk = New System.Windows.Forms.Button()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGVkh = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnkh_other = New System.Windows.Forms.Button()
        Me.btnkh_del_all = New System.Windows.Forms.Button()
        Me.btnkh_del_select_row = New System.Windows.Forms.Button()
        Me.btnkh_in = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.BtnPrnkh = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_kh = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.kh平摊数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.kh修改选中行的数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.kh修改选中行的折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_bk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.bk修改选中行的总数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panmain.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DGVbk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGVkh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ContextMenuStrip_kh.SuspendLayout()
        Me.ContextMenuStrip_bk.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel1)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(843, 44)
        Me.Pan_btn.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.BtnHelp)
        Me.Panel1.Controls.Add(Me.Btntj_kh)
        Me.Panel1.Controls.Add(Me.BtnSave)
        Me.Panel1.Controls.Add(Me.btncreat_pf)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(790, 30)
        Me.Panel1.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(353, 0)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(278, 0)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(75, 30)
        Me.BtnHelp.TabIndex = 3
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Btntj_kh
        '
        Me.Btntj_kh.AutoSize = True
        Me.Btntj_kh.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btntj_kh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btntj_kh.Location = New System.Drawing.Point(174, 0)
        Me.Btntj_kh.Name = "Btntj_kh"
        Me.Btntj_kh.Size = New System.Drawing.Size(104, 30)
        Me.Btntj_kh.TabIndex = 2
        Me.Btntj_kh.Text = "统计客户分发数"
        Me.Btntj_kh.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(99, 0)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "&S 保存分发"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'btncreat_pf
        '
        Me.btncreat_pf.AutoSize = True
        Me.btncreat_pf.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncreat_pf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreat_pf.Location = New System.Drawing.Point(0, 0)
        Me.btncreat_pf.Name = "btncreat_pf"
        Me.btncreat_pf.Size = New System.Drawing.Size(99, 30)
        Me.btncreat_pf.TabIndex = 0
        Me.btncreat_pf.Text = "填写生成批销单"
        Me.btncreat_pf.UseVisualStyleBackColor = True
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(843, 46)
        Me.Panmain.TabIndex = 674
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(156, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品分发给客户"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 90)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(2)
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
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGVkh)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(843, 454)
        Me.SplitContainer1.SplitterDistance = 369
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 675
        '
        'DGVbk
        '
        Me.DGVbk.AllowUserToAddRows = False
        Me.DGVbk.AllowUserToDeleteRows = False
        Me.DGVbk.AllowUserToOrderColumns = True
        Me.DGVbk.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVbk.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVbk.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVbk.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVbk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVbk.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVbk.Location = New System.Drawing.Point(0, 73)
        Me.DGVbk.Name = "DGVbk"
        Me.DGVbk.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVbk.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVbk.RowTemplate.Height = 23
        Me.DGVbk.Size = New System.Drawing.Size(369, 345)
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
        Me.Panel3.Location = New System.Drawing.Point(0, 418)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(369, 36)
        Me.Panel3.TabIndex = 1
        '
        'btnbk_other
        '
        Me.btnbk_other.AutoSize = True
        Me.btnbk_other.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_other.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_other.Location = New System.Drawing.Point(305, 0)
        Me.btnbk_other.Name = "btnbk_other"
        Me.btnbk_other.Size = New System.Drawing.Size(75, 36)
        Me.btnbk_other.TabIndex = 6
        Me.btnbk_other.Text = "辅助功能▼"
        Me.btnbk_other.UseVisualStyleBackColor = True
        '
        'btnbk_del_all
        '
        Me.btnbk_del_all.AutoSize = True
        Me.btnbk_del_all.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_del_all.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_del_all.Location = New System.Drawing.Point(242, 0)
        Me.btnbk_del_all.Name = "btnbk_del_all"
        Me.btnbk_del_all.Size = New System.Drawing.Size(63, 36)
        Me.btnbk_del_all.TabIndex = 5
        Me.btnbk_del_all.Text = "全部删除"
        Me.btnbk_del_all.UseVisualStyleBackColor = True
        '
        'btnbk_del_select_row
        '
        Me.btnbk_del_select_row.AutoSize = True
        Me.btnbk_del_select_row.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_del_select_row.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_del_select_row.Location = New System.Drawing.Point(167, 0)
        Me.btnbk_del_select_row.Name = "btnbk_del_select_row"
        Me.btnbk_del_select_row.Size = New System.Drawing.Size(75, 36)
        Me.btnbk_del_select_row.TabIndex = 4
        Me.btnbk_del_select_row.Text = "删除选中行"
        Me.btnbk_del_select_row.UseVisualStyleBackColor = True
        '
        'btnbk_in_from_bookinfo
        '
        Me.btnbk_in_from_bookinfo.AutoSize = True
        Me.btnbk_in_from_bookinfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_in_from_bookinfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_in_from_bookinfo.Location = New System.Drawing.Point(87, 0)
        Me.btnbk_in_from_bookinfo.Name = "btnbk_in_from_bookinfo"
        Me.btnbk_in_from_bookinfo.Size = New System.Drawing.Size(80, 36)
        Me.btnbk_in_from_bookinfo.TabIndex = 3
        Me.btnbk_in_from_bookinfo.Text = "导入图书"
        Me.btnbk_in_from_bookinfo.UseVisualStyleBackColor = True
        '
        'btnbk_in_from_jhd
        '
        Me.btnbk_in_from_jhd.AutoSize = True
        Me.btnbk_in_from_jhd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnbk_in_from_jhd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnbk_in_from_jhd.Location = New System.Drawing.Point(0, 0)
        Me.btnbk_in_from_jhd.Name = "btnbk_in_from_jhd"
        Me.btnbk_in_from_jhd.Size = New System.Drawing.Size(87, 36)
        Me.btnbk_in_from_jhd.TabIndex = 2
        Me.btnbk_in_from_jhd.Text = "从进货单导入"
        Me.btnbk_in_from_jhd.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnPrnbk)
        Me.Panel2.Controls.Add(Me.cmbck)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(369, 73)
        Me.Panel2.TabIndex = 0
        '
        'BtnPrnbk
        '
        Me.BtnPrnbk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrnbk.AutoSize = True
        Me.BtnPrnbk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnbk.Location = New System.Drawing.Point(278, 3)
        Me.BtnPrnbk.Name = "BtnPrnbk"
        Me.BtnPrnbk.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrnbk.TabIndex = 1
        Me.BtnPrnbk.Text = "&P 打印、导出"
        Me.BtnPrnbk.UseVisualStyleBackColor = True
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(132, 34)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(128, 20)
        Me.cmbck.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 40)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "书籍库存所在的仓库:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "待分发书籍:"
        '
        'DGVkh
        '
        Me.DGVkh.AllowUserToAddRows = False
        Me.DGVkh.AllowUserToDeleteRows = False
        Me.DGVkh.AllowUserToOrderColumns = True
        Me.DGVkh.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVkh.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVkh.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVkh.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVkh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVkh.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVkh.Location = New System.Drawing.Point(0, 39)
        Me.DGVkh.Name = "DGVkh"
        Me.DGVkh.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVkh.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVkh.RowTemplate.Height = 23
        Me.DGVkh.Size = New System.Drawing.Size(471, 379)
        Me.DGVkh.TabIndex = 4
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnkh_other)
        Me.Panel5.Controls.Add(Me.btnkh_del_all)
        Me.Panel5.Controls.Add(Me.btnkh_del_select_row)
        Me.Panel5.Controls.Add(Me.btnkh_in)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 418)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(471, 36)
        Me.Panel5.TabIndex = 2
        '
        'btnkh_other
        '
        Me.btnkh_other.AutoSize = True
        Me.btnkh_other.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkh_other.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkh_other.Location = New System.Drawing.Point(229, 0)
        Me.btnkh_other.Name = "btnkh_other"
        Me.btnkh_other.Size = New System.Drawing.Size(75, 36)
        Me.btnkh_other.TabIndex = 5
        Me.btnkh_other.Text = "辅助功能▼"
        Me.btnkh_other.UseVisualStyleBackColor = True
        '
        'btnkh_del_all
        '
        Me.btnkh_del_all.AutoSize = True
        Me.btnkh_del_all.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkh_del_all.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkh_del_all.Location = New System.Drawing.Point(160, 0)
        Me.btnkh_del_all.Name = "btnkh_del_all"
        Me.btnkh_del_all.Size = New System.Drawing.Size(69, 36)
        Me.btnkh_del_all.TabIndex = 4
        Me.btnkh_del_all.Text = "全部删除"
        Me.btnkh_del_all.UseVisualStyleBackColor = True
        '
        'btnkh_del_select_row
        '
        Me.btnkh_del_select_row.AutoSize = True
        Me.btnkh_del_select_row.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkh_del_select_row.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkh_del_select_row.Location = New System.Drawing.Point(80, 0)
        Me.btnkh_del_select_row.Name = "btnkh_del_select_row"
        Me.btnkh_del_select_row.Size = New System.Drawing.Size(80, 36)
        Me.btnkh_del_select_row.TabIndex = 3
        Me.btnkh_del_select_row.Text = "删除选中行"
        Me.btnkh_del_select_row.UseVisualStyleBackColor = True
        '
        'btnkh_in
        '
        Me.btnkh_in.AutoSize = True
        Me.btnkh_in.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkh_in.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkh_in.Location = New System.Drawing.Point(0, 0)
        Me.btnkh_in.Name = "btnkh_in"
        Me.btnkh_in.Size = New System.Drawing.Size(80, 36)
        Me.btnkh_in.TabIndex = 2
        Me.btnkh_in.Text = "导入客户"
        Me.btnkh_in.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BtnPrnkh)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(471, 39)
        Me.Panel4.TabIndex = 1
        '
        'BtnPrnkh
        '
        Me.BtnPrnkh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrnkh.AutoSize = True
        Me.BtnPrnkh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnkh.Location = New System.Drawing.Point(378, 3)
        Me.BtnPrnkh.Name = "BtnPrnkh"
        Me.BtnPrnkh.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrnkh.TabIndex = 0
        Me.BtnPrnkh.Text = "&P 打印、导出"
        Me.BtnPrnkh.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 12)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 12)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "接受分发的客户:"
        '
        'ContextMenuStrip_kh
        '
        Me.ContextMenuStrip_kh.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.kh平摊数量ToolStripMenuItem, Me.kh修改选中行的数量ToolStripMenuItem, Me.kh修改选中行的折扣ToolStripMenuItem})
        Me.ContextMenuStrip_kh.Name = "ContextMenuStrip_kh"
        Me.ContextMenuStrip_kh.Size = New System.Drawing.Size(173, 70)
        '
        'kh平摊数量ToolStripMenuItem
        '
        Me.kh平摊数量ToolStripMenuItem.Name = "kh平摊数量ToolStripMenuItem"
        Me.kh平摊数量ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.kh平摊数量ToolStripMenuItem.Text = "平摊数量"
        '
        'kh修改选中行的数量ToolStripMenuItem
        '
        Me.kh修改选中行的数量ToolStripMenuItem.Name = "kh修改选中行的数量ToolStripMenuItem"
        Me.kh修改选中行的数量ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.kh修改选中行的数量ToolStripMenuItem.Text = "修改选中行的数量"
        '
        'kh修改选中行的折扣ToolStripMenuItem
        '
        Me.kh修改选中行的折扣ToolStripMenuItem.Name = "kh修改选中行的折扣ToolStripMenuItem"
        Me.kh修改选中行的折扣ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.kh修改选中行的折扣ToolStripMenuItem.Text = "修改选中行的折扣"
        '
        'ContextMenuStrip_bk
        '
        Me.ContextMenuStrip_bk.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bk修改选中行的总数ToolStripMenuItem, Me.将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem})
        Me.ContextMenuStrip_bk.Name = "ContextMenuStrip_bk"
        Me.ContextMenuStrip_bk.Size = New System.Drawing.Size(353, 70)
        '
        'bk修改选中行的总数ToolStripMenuItem
        '
        Me.bk修改选中行的总数ToolStripMenuItem.Name = "bk修改选中行的总数ToolStripMenuItem"
        Me.bk修改选中行的总数ToolStripMenuItem.Size = New System.Drawing.Size(388, 22)
        Me.bk修改选中行的总数ToolStripMenuItem.Text = "修改选中行的总数"
        '
        '将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem
        '
        Me.将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem.Name = "将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem"
        Me.将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem.Text = "将选中的商品分发给选中的客户，并输入统一的数量"
        '
        'frmtsff_input_kh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 544)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmtsff_input_kh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品分发给客户"
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DGVbk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGVkh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ContextMenuStrip_kh.ResumeLayout(False)
        Me.ContextMenuStrip_bk.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents Btntj_kh As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGVbk As System.Windows.Forms.DataGridView
    Friend WithEvents btnbk_del_select_row As System.Windows.Forms.Button
    Friend WithEvents btnbk_in_from_bookinfo As System.Windows.Forms.Button
    Friend WithEvents btnbk_in_from_jhd As System.Windows.Forms.Button
    Friend WithEvents btnbk_del_all As System.Windows.Forms.Button
    Friend WithEvents DGVkh As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnkh_other As System.Windows.Forms.Button
    Friend WithEvents btnkh_del_all As System.Windows.Forms.Button
    Friend WithEvents btnkh_del_select_row As System.Windows.Forms.Button
    Friend WithEvents btnkh_in As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip_kh As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents kh平摊数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents kh修改选中行的数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents kh修改选中行的折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnbk_other As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip_bk As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents bk修改选中行的总数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btncreat_pf As System.Windows.Forms.Button
    Friend WithEvents BtnPrnkh As System.Windows.Forms.Button
    Friend WithEvents BtnPrnbk As System.Windows.Forms.Button
    Friend WithEvents 将选中的商品分发给选中的客户并输入统一的数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
