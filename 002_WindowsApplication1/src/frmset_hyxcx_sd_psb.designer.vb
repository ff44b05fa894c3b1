<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_sd_psb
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
        Me.PanBtn = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrnSpbq = New System.Windows.Forms.Button()
        Me.btnfind = New System.Windows.Forms.Button()
        Me.Lbck = New System.Windows.Forms.Label()
        Me.从批发单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.从Excel文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.从txt文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从盘点单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从报损单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从报溢单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从转仓单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从调拨单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.从进货单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanFind = New System.Windows.Forms.Panel()
        Me.chkrq = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chksqth = New System.Windows.Forms.CheckBox()
        Me.chksqqx = New System.Windows.Forms.CheckBox()
        Me.chkalready_end = New System.Windows.Forms.CheckBox()
        Me.chkalready_exit = New System.Windows.Forms.CheckBox()
        Me.chkalready_cancel = New System.Windows.Forms.CheckBox()
        Me.chkalready_rec = New System.Windows.Forms.CheckBox()
        Me.chkwait_th = New System.Windows.Forms.CheckBox()
        Me.chkwait_rec = New System.Windows.Forms.CheckBox()
        Me.chkwait_send = New System.Windows.Forms.CheckBox()
        Me.chkwait_pay = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbwsc_djbh = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmblock = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbsd_xsdh = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbsd_xsxm = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbsd_xsbj = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbsd_xsnj = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbpsmode = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbsd_xx = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbsd_mc = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbsd_djbh = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PanBtn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanFind.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanBtn
        '
        Me.PanBtn.BackColor = System.Drawing.Color.Silver
        Me.PanBtn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanBtn.Controls.Add(Me.btnclose)
        Me.PanBtn.Controls.Add(Me.BtnDgvSet)
        Me.PanBtn.Controls.Add(Me.BtnPrnSpbq)
        Me.PanBtn.Controls.Add(Me.btnfind)
        Me.PanBtn.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanBtn.Location = New System.Drawing.Point(0, 35)
        Me.PanBtn.Name = "PanBtn"
        Me.PanBtn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanBtn.Size = New System.Drawing.Size(1042, 58)
        Me.PanBtn.TabIndex = 11
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.Location = New System.Drawing.Point(253, 5)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(68, 44)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(178, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 44)
        Me.BtnDgvSet.TabIndex = 1
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrnSpbq
        '
        Me.BtnPrnSpbq.AutoSize = True
        Me.BtnPrnSpbq.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrnSpbq.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnPrnSpbq.Location = New System.Drawing.Point(91, 5)
        Me.BtnPrnSpbq.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnPrnSpbq.Name = "BtnPrnSpbq"
        Me.BtnPrnSpbq.Size = New System.Drawing.Size(87, 44)
        Me.BtnPrnSpbq.TabIndex = 0
        Me.BtnPrnSpbq.Text = "打印输出"
        Me.BtnPrnSpbq.UseVisualStyleBackColor = True
        '
        'btnfind
        '
        Me.btnfind.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfind.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnfind.Location = New System.Drawing.Point(4, 5)
        Me.btnfind.Name = "btnfind"
        Me.btnfind.Size = New System.Drawing.Size(87, 44)
        Me.btnfind.TabIndex = 739
        Me.btnfind.Text = "统计"
        Me.btnfind.UseVisualStyleBackColor = True
        '
        'Lbck
        '
        Me.Lbck.AutoSize = True
        Me.Lbck.Location = New System.Drawing.Point(16, 22)
        Me.Lbck.Name = "Lbck"
        Me.Lbck.Size = New System.Drawing.Size(59, 12)
        Me.Lbck.TabIndex = 653
        Me.Lbck.Text = "书单编号:"
        '
        '从批发单导入ToolStripMenuItem
        '
        Me.从批发单导入ToolStripMenuItem.Name = "从批发单导入ToolStripMenuItem"
        Me.从批发单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从批发单导入ToolStripMenuItem.Text = "从批发单导入"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "书单配送表"
        '
        '从Excel文件导入ToolStripMenuItem
        '
        Me.从Excel文件导入ToolStripMenuItem.Name = "从Excel文件导入ToolStripMenuItem"
        Me.从Excel文件导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从Excel文件导入ToolStripMenuItem.Text = "从Excel文件导入"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1042, 35)
        Me.Panel1.TabIndex = 14
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(162, 6)
        '
        '从txt文件导入ToolStripMenuItem
        '
        Me.从txt文件导入ToolStripMenuItem.Name = "从txt文件导入ToolStripMenuItem"
        Me.从txt文件导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从txt文件导入ToolStripMenuItem.Text = "从txt文件导入"
        '
        '从盘点单导入ToolStripMenuItem
        '
        Me.从盘点单导入ToolStripMenuItem.Name = "从盘点单导入ToolStripMenuItem"
        Me.从盘点单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从盘点单导入ToolStripMenuItem.Text = "从盘点单导入"
        '
        '从报损单导入ToolStripMenuItem
        '
        Me.从报损单导入ToolStripMenuItem.Name = "从报损单导入ToolStripMenuItem"
        Me.从报损单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从报损单导入ToolStripMenuItem.Text = "从报损单导入"
        '
        '从报溢单导入ToolStripMenuItem
        '
        Me.从报溢单导入ToolStripMenuItem.Name = "从报溢单导入ToolStripMenuItem"
        Me.从报溢单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从报溢单导入ToolStripMenuItem.Text = "从报溢单导入"
        '
        '从转仓单导入ToolStripMenuItem
        '
        Me.从转仓单导入ToolStripMenuItem.Name = "从转仓单导入ToolStripMenuItem"
        Me.从转仓单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从转仓单导入ToolStripMenuItem.Text = "从转仓单导入"
        '
        '从调拨单导入ToolStripMenuItem
        '
        Me.从调拨单导入ToolStripMenuItem.Name = "从调拨单导入ToolStripMenuItem"
        Me.从调拨单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从调拨单导入ToolStripMenuItem.Text = "从调拨单导入"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 263)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1042, 356)
        Me.DGV.TabIndex = 12
        '
        '从进货单导入ToolStripMenuItem
        '
        Me.从进货单导入ToolStripMenuItem.Name = "从进货单导入ToolStripMenuItem"
        Me.从进货单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从进货单导入ToolStripMenuItem.Text = "从进货单导入"
        '
        'PanFind
        '
        Me.PanFind.Controls.Add(Me.chkrq)
        Me.PanFind.Controls.Add(Me.Label6)
        Me.PanFind.Controls.Add(Me.DTPrq2)
        Me.PanFind.Controls.Add(Me.DTPrq1)
        Me.PanFind.Controls.Add(Me.Label29)
        Me.PanFind.Controls.Add(Me.chksqth)
        Me.PanFind.Controls.Add(Me.chksqqx)
        Me.PanFind.Controls.Add(Me.chkalready_end)
        Me.PanFind.Controls.Add(Me.chkalready_exit)
        Me.PanFind.Controls.Add(Me.chkalready_cancel)
        Me.PanFind.Controls.Add(Me.chkalready_rec)
        Me.PanFind.Controls.Add(Me.chkwait_th)
        Me.PanFind.Controls.Add(Me.chkwait_rec)
        Me.PanFind.Controls.Add(Me.chkwait_send)
        Me.PanFind.Controls.Add(Me.chkwait_pay)
        Me.PanFind.Controls.Add(Me.Label4)
        Me.PanFind.Controls.Add(Me.cmbwsc_djbh)
        Me.PanFind.Controls.Add(Me.Label3)
        Me.PanFind.Controls.Add(Me.cmblock)
        Me.PanFind.Controls.Add(Me.Label19)
        Me.PanFind.Controls.Add(Me.cmbsd_xsdh)
        Me.PanFind.Controls.Add(Me.Label1)
        Me.PanFind.Controls.Add(Me.cmbsd_xsxm)
        Me.PanFind.Controls.Add(Me.Label17)
        Me.PanFind.Controls.Add(Me.cmbsd_xsbj)
        Me.PanFind.Controls.Add(Me.Label16)
        Me.PanFind.Controls.Add(Me.cmbsd_xsnj)
        Me.PanFind.Controls.Add(Me.Label15)
        Me.PanFind.Controls.Add(Me.cmbpsmode)
        Me.PanFind.Controls.Add(Me.Label14)
        Me.PanFind.Controls.Add(Me.lbsd_xx)
        Me.PanFind.Controls.Add(Me.Label2)
        Me.PanFind.Controls.Add(Me.lbsd_mc)
        Me.PanFind.Controls.Add(Me.Label5)
        Me.PanFind.Controls.Add(Me.lbsd_djbh)
        Me.PanFind.Controls.Add(Me.Lbck)
        Me.PanFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanFind.Location = New System.Drawing.Point(0, 93)
        Me.PanFind.Margin = New System.Windows.Forms.Padding(2)
        Me.PanFind.Name = "PanFind"
        Me.PanFind.Size = New System.Drawing.Size(1042, 170)
        Me.PanFind.TabIndex = 13
        '
        'chkrq
        '
        Me.chkrq.AutoSize = True
        Me.chkrq.Location = New System.Drawing.Point(516, 139)
        Me.chkrq.Name = "chkrq"
        Me.chkrq.Size = New System.Drawing.Size(15, 14)
        Me.chkrq.TabIndex = 766
        Me.chkrq.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(780, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 765
        Me.Label6.Text = "到"
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(813, 133)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(179, 21)
        Me.DTPrq2.TabIndex = 759
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(598, 133)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(169, 21)
        Me.DTPrq1.TabIndex = 758
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(533, 139)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 760
        Me.Label29.Text = "下单日期:"
        '
        'chksqth
        '
        Me.chksqth.AutoSize = True
        Me.chksqth.Location = New System.Drawing.Point(449, 111)
        Me.chksqth.Name = "chksqth"
        Me.chksqth.Size = New System.Drawing.Size(72, 16)
        Me.chksqth.TabIndex = 757
        Me.chksqth.Text = "申请退货"
        Me.chksqth.UseVisualStyleBackColor = True
        '
        'chksqqx
        '
        Me.chksqqx.AutoSize = True
        Me.chksqqx.Location = New System.Drawing.Point(366, 111)
        Me.chksqqx.Name = "chksqqx"
        Me.chksqqx.Size = New System.Drawing.Size(72, 16)
        Me.chksqqx.TabIndex = 756
        Me.chksqqx.Text = "申请取消"
        Me.chksqqx.UseVisualStyleBackColor = True
        '
        'chkalready_end
        '
        Me.chkalready_end.AutoSize = True
        Me.chkalready_end.Location = New System.Drawing.Point(449, 89)
        Me.chkalready_end.Name = "chkalready_end"
        Me.chkalready_end.Size = New System.Drawing.Size(60, 16)
        Me.chkalready_end.TabIndex = 755
        Me.chkalready_end.Text = "已完结"
        Me.chkalready_end.UseVisualStyleBackColor = True
        '
        'chkalready_exit
        '
        Me.chkalready_exit.AutoSize = True
        Me.chkalready_exit.Location = New System.Drawing.Point(366, 89)
        Me.chkalready_exit.Name = "chkalready_exit"
        Me.chkalready_exit.Size = New System.Drawing.Size(60, 16)
        Me.chkalready_exit.TabIndex = 754
        Me.chkalready_exit.Text = "已退货"
        Me.chkalready_exit.UseVisualStyleBackColor = True
        '
        'chkalready_cancel
        '
        Me.chkalready_cancel.AutoSize = True
        Me.chkalready_cancel.Location = New System.Drawing.Point(449, 67)
        Me.chkalready_cancel.Name = "chkalready_cancel"
        Me.chkalready_cancel.Size = New System.Drawing.Size(60, 16)
        Me.chkalready_cancel.TabIndex = 753
        Me.chkalready_cancel.Text = "已取消"
        Me.chkalready_cancel.UseVisualStyleBackColor = True
        '
        'chkalready_rec
        '
        Me.chkalready_rec.AutoSize = True
        Me.chkalready_rec.Location = New System.Drawing.Point(366, 67)
        Me.chkalready_rec.Name = "chkalready_rec"
        Me.chkalready_rec.Size = New System.Drawing.Size(60, 16)
        Me.chkalready_rec.TabIndex = 752
        Me.chkalready_rec.Text = "已收货"
        Me.chkalready_rec.UseVisualStyleBackColor = True
        '
        'chkwait_th
        '
        Me.chkwait_th.AutoSize = True
        Me.chkwait_th.Location = New System.Drawing.Point(449, 43)
        Me.chkwait_th.Name = "chkwait_th"
        Me.chkwait_th.Size = New System.Drawing.Size(60, 16)
        Me.chkwait_th.TabIndex = 751
        Me.chkwait_th.Text = "待提货"
        Me.chkwait_th.UseVisualStyleBackColor = True
        '
        'chkwait_rec
        '
        Me.chkwait_rec.AutoSize = True
        Me.chkwait_rec.Location = New System.Drawing.Point(366, 45)
        Me.chkwait_rec.Name = "chkwait_rec"
        Me.chkwait_rec.Size = New System.Drawing.Size(60, 16)
        Me.chkwait_rec.TabIndex = 750
        Me.chkwait_rec.Text = "待收货"
        Me.chkwait_rec.UseVisualStyleBackColor = True
        '
        'chkwait_send
        '
        Me.chkwait_send.AutoSize = True
        Me.chkwait_send.Location = New System.Drawing.Point(449, 20)
        Me.chkwait_send.Name = "chkwait_send"
        Me.chkwait_send.Size = New System.Drawing.Size(60, 16)
        Me.chkwait_send.TabIndex = 749
        Me.chkwait_send.Text = "待发货"
        Me.chkwait_send.UseVisualStyleBackColor = True
        '
        'chkwait_pay
        '
        Me.chkwait_pay.AutoSize = True
        Me.chkwait_pay.Location = New System.Drawing.Point(366, 20)
        Me.chkwait_pay.Name = "chkwait_pay"
        Me.chkwait_pay.Size = New System.Drawing.Size(60, 16)
        Me.chkwait_pay.TabIndex = 748
        Me.chkwait_pay.Text = "待支付"
        Me.chkwait_pay.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(296, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 747
        Me.Label4.Text = "订单进度:"
        '
        'cmbwsc_djbh
        '
        Me.cmbwsc_djbh.FormattingEnabled = True
        Me.cmbwsc_djbh.Location = New System.Drawing.Point(598, 17)
        Me.cmbwsc_djbh.Name = "cmbwsc_djbh"
        Me.cmbwsc_djbh.Size = New System.Drawing.Size(149, 20)
        Me.cmbwsc_djbh.TabIndex = 744
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(531, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 745
        Me.Label3.Text = "订单单号:"
        '
        'cmblock
        '
        Me.cmblock.FormattingEnabled = True
        Me.cmblock.Location = New System.Drawing.Point(598, 46)
        Me.cmblock.Name = "cmblock"
        Me.cmblock.Size = New System.Drawing.Size(149, 20)
        Me.cmblock.TabIndex = 742
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(531, 51)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 743
        Me.Label19.Text = "锁单:"
        '
        'cmbsd_xsdh
        '
        Me.cmbsd_xsdh.FormattingEnabled = True
        Me.cmbsd_xsdh.Location = New System.Drawing.Point(843, 103)
        Me.cmbsd_xsdh.Name = "cmbsd_xsdh"
        Me.cmbsd_xsdh.Size = New System.Drawing.Size(149, 20)
        Me.cmbsd_xsdh.TabIndex = 740
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(776, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 741
        Me.Label1.Text = "学生电话:"
        '
        'cmbsd_xsxm
        '
        Me.cmbsd_xsxm.FormattingEnabled = True
        Me.cmbsd_xsxm.Location = New System.Drawing.Point(843, 74)
        Me.cmbsd_xsxm.Name = "cmbsd_xsxm"
        Me.cmbsd_xsxm.Size = New System.Drawing.Size(149, 20)
        Me.cmbsd_xsxm.TabIndex = 737
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(776, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 738
        Me.Label17.Text = "学生姓名:"
        '
        'cmbsd_xsbj
        '
        Me.cmbsd_xsbj.FormattingEnabled = True
        Me.cmbsd_xsbj.Location = New System.Drawing.Point(843, 44)
        Me.cmbsd_xsbj.Name = "cmbsd_xsbj"
        Me.cmbsd_xsbj.Size = New System.Drawing.Size(149, 20)
        Me.cmbsd_xsbj.TabIndex = 735
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(776, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 736
        Me.Label16.Text = "学生班级:"
        '
        'cmbsd_xsnj
        '
        Me.cmbsd_xsnj.FormattingEnabled = True
        Me.cmbsd_xsnj.Location = New System.Drawing.Point(843, 15)
        Me.cmbsd_xsnj.Name = "cmbsd_xsnj"
        Me.cmbsd_xsnj.Size = New System.Drawing.Size(149, 20)
        Me.cmbsd_xsnj.TabIndex = 733
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(776, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 734
        Me.Label15.Text = "学生年级:"
        '
        'cmbpsmode
        '
        Me.cmbpsmode.FormattingEnabled = True
        Me.cmbpsmode.Location = New System.Drawing.Point(598, 76)
        Me.cmbpsmode.Name = "cmbpsmode"
        Me.cmbpsmode.Size = New System.Drawing.Size(149, 20)
        Me.cmbpsmode.TabIndex = 731
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(531, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 732
        Me.Label14.Text = "送货方式:"
        '
        'lbsd_xx
        '
        Me.lbsd_xx.AutoSize = True
        Me.lbsd_xx.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_xx.Location = New System.Drawing.Point(81, 78)
        Me.lbsd_xx.Name = "lbsd_xx"
        Me.lbsd_xx.Size = New System.Drawing.Size(0, 15)
        Me.lbsd_xx.TabIndex = 660
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 659
        Me.Label2.Text = "学校:"
        '
        'lbsd_mc
        '
        Me.lbsd_mc.AutoSize = True
        Me.lbsd_mc.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_mc.Location = New System.Drawing.Point(81, 48)
        Me.lbsd_mc.Name = "lbsd_mc"
        Me.lbsd_mc.Size = New System.Drawing.Size(0, 15)
        Me.lbsd_mc.TabIndex = 658
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 657
        Me.Label5.Text = "书单名称:"
        '
        'lbsd_djbh
        '
        Me.lbsd_djbh.AutoSize = True
        Me.lbsd_djbh.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsd_djbh.Location = New System.Drawing.Point(81, 19)
        Me.lbsd_djbh.Name = "lbsd_djbh"
        Me.lbsd_djbh.Size = New System.Drawing.Size(0, 15)
        Me.lbsd_djbh.TabIndex = 656
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从txt文件导入ToolStripMenuItem, Me.从Excel文件导入ToolStripMenuItem, Me.ToolStripMenuItem2, Me.从进货单导入ToolStripMenuItem, Me.从批发单导入ToolStripMenuItem, Me.从盘点单导入ToolStripMenuItem, Me.从报损单导入ToolStripMenuItem, Me.从报溢单导入ToolStripMenuItem, Me.从转仓单导入ToolStripMenuItem, Me.从调拨单导入ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(166, 208)
        '
        'frmset_hyxcx_sd_psb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1042, 619)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.PanFind)
        Me.Controls.Add(Me.PanBtn)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_hyxcx_sd_psb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "书单配送表"
        Me.PanBtn.ResumeLayout(False)
        Me.PanBtn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanFind.ResumeLayout(False)
        Me.PanFind.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanBtn As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrnSpbq As System.Windows.Forms.Button
    Friend WithEvents Lbck As System.Windows.Forms.Label
    Friend WithEvents 从批发单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents 从Excel文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 从txt文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从盘点单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从报损单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从报溢单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从转仓单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从调拨单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents 从进货单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanFind As System.Windows.Forms.Panel
    Friend WithEvents lbsd_xx As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbsd_mc As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbsd_djbh As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmbsd_xsxm As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbsd_xsbj As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbsd_xsnj As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbpsmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnfind As System.Windows.Forms.Button
    Friend WithEvents cmbsd_xsdh As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmblock As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbwsc_djbh As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkwait_send As System.Windows.Forms.CheckBox
    Friend WithEvents chkwait_pay As System.Windows.Forms.CheckBox
    Friend WithEvents chkalready_cancel As System.Windows.Forms.CheckBox
    Friend WithEvents chkalready_rec As System.Windows.Forms.CheckBox
    Friend WithEvents chkwait_th As System.Windows.Forms.CheckBox
    Friend WithEvents chkwait_rec As System.Windows.Forms.CheckBox
    Friend WithEvents chkalready_end As System.Windows.Forms.CheckBox
    Friend WithEvents chkalready_exit As System.Windows.Forms.CheckBox
    Friend WithEvents chksqth As System.Windows.Forms.CheckBox
    Friend WithEvents chksqqx As System.Windows.Forms.CheckBox
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents chkrq As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
