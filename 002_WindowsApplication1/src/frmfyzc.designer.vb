<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmfyzc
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txthjje = New System.Windows.Forms.TextBox()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtgh = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.txtfpdh = New System.Windows.Forms.TextBox()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnLB = New System.Windows.Forms.Button()
        Me.Btncls = New System.Windows.Forms.Button()
        Me.BtnFind_dj = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.Txtdjbh = New System.Windows.Forms.TextBox()
        Me.pan_maininfo = New System.Windows.Forms.Panel()
        Me.lbdispic = New System.Windows.Forms.LinkLabel()
        Me.Pangys = New System.Windows.Forms.Panel()
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Pankh = New System.Windows.Forms.Panel()
        Me.Uc_kh1 = New WindowsApplication1.Uc_kh()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panjsje = New System.Windows.Forms.Panel()
        Me.txtyfzk = New System.Windows.Forms.TextBox()
        Me.txtqlje = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtyfje = New System.Windows.Forms.TextBox()
        Me.lbysje = New System.Windows.Forms.Label()
        Me.lbyszk = New System.Windows.Forms.Label()
        Me.Optdwtype_gs = New System.Windows.Forms.RadioButton()
        Me.Optdwtype_gys = New System.Windows.Forms.RadioButton()
        Me.Optdwtype_kh = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtjqbh = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.cmbjsr = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DTPrq = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.读回保存的记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_KH = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看客户信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.新增客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.更改客户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.将当前记录保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.相同商品进行合并ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调整折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_tool = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UC_ywdj_pic_list1 = New WindowsApplication1.UC_ywdj_pic_list()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.Pan_btn.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.pan_maininfo.SuspendLayout()
        Me.Pangys.SuspendLayout()
        Me.Pankh.SuspendLayout()
        Me.Panjsje.SuspendLayout()
        Me.ContextMenuStrip_KH.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip_tool.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(345, 9)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(118, 20)
        Me.cmbjsfs.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(280, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 705
        Me.Label17.Text = "结算方式:"
        '
        'txthjje
        '
        Me.txthjje.Location = New System.Drawing.Point(345, 33)
        Me.txthjje.Name = "txthjje"
        Me.txthjje.ReadOnly = True
        Me.txthjje.Size = New System.Drawing.Size(80, 21)
        Me.txthjje.TabIndex = 697
        Me.txthjje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(326, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 4
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Silver
        Me.Panel9.Location = New System.Drawing.Point(266, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(3, 176)
        Me.Panel9.TabIndex = 685
        '
        'txtgh
        '
        Me.txtgh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtgh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtgh.Location = New System.Drawing.Point(546, 51)
        Me.txtgh.Name = "txtgh"
        Me.txtgh.ReadOnly = True
        Me.txtgh.Size = New System.Drawing.Size(75, 14)
        Me.txtgh.TabIndex = 681
        Me.txtgh.Text = "344"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(471, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(3, 176)
        Me.Panel2.TabIndex = 707
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "费用支出"
        '
        'txtfpdh
        '
        Me.txtfpdh.Location = New System.Drawing.Point(546, 121)
        Me.txtfpdh.Margin = New System.Windows.Forms.Padding(2)
        Me.txtfpdh.Name = "txtfpdh"
        Me.txtfpdh.Size = New System.Drawing.Size(146, 21)
        Me.txtfpdh.TabIndex = 9
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnDgvSet)
        Me.Pan_btn.Controls.Add(Me.BtnPrn)
        Me.Pan_btn.Controls.Add(Me.BtnLB)
        Me.Pan_btn.Controls.Add(Me.Btncls)
        Me.Pan_btn.Controls.Add(Me.BtnFind_dj)
        Me.Pan_btn.Controls.Add(Me.BtnSave)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(875, 44)
        Me.Pan_btn.TabIndex = 2
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(481, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(68, 30)
        Me.Btnclose.TabIndex = 6
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(413, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(68, 30)
        Me.BtnDgvSet.TabIndex = 5
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnLB
        '
        Me.BtnLB.AutoSize = True
        Me.BtnLB.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnLB.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnLB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLB.Location = New System.Drawing.Point(233, 5)
        Me.BtnLB.Name = "BtnLB"
        Me.BtnLB.Size = New System.Drawing.Size(93, 30)
        Me.BtnLB.TabIndex = 3
        Me.BtnLB.Text = "费用类别管理"
        Me.BtnLB.UseVisualStyleBackColor = True
        '
        'Btncls
        '
        Me.Btncls.AutoSize = True
        Me.Btncls.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btncls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btncls.Location = New System.Drawing.Point(165, 5)
        Me.Btncls.Name = "Btncls"
        Me.Btncls.Size = New System.Drawing.Size(68, 30)
        Me.Btncls.TabIndex = 2
        Me.Btncls.Text = "&C 清空"
        Me.Btncls.UseVisualStyleBackColor = True
        '
        'BtnFind_dj
        '
        Me.BtnFind_dj.AutoSize = True
        Me.BtnFind_dj.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind_dj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind_dj.Location = New System.Drawing.Point(72, 5)
        Me.BtnFind_dj.Name = "BtnFind_dj"
        Me.BtnFind_dj.Size = New System.Drawing.Size(93, 30)
        Me.BtnFind_dj.TabIndex = 1
        Me.BtnFind_dj.Text = "F5 查找支出单"
        Me.BtnFind_dj.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(4, 5)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(68, 30)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(875, 46)
        Me.Panmain.TabIndex = 681
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtdjbh.Location = New System.Drawing.Point(546, 10)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.ReadOnly = True
        Me.Txtdjbh.Size = New System.Drawing.Size(75, 14)
        Me.Txtdjbh.TabIndex = 623
        Me.Txtdjbh.Text = "344"
        '
        'pan_maininfo
        '
        Me.pan_maininfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pan_maininfo.Controls.Add(Me.cmbStoreName)
        Me.pan_maininfo.Controls.Add(Me.lbdispic)
        Me.pan_maininfo.Controls.Add(Me.Pangys)
        Me.pan_maininfo.Controls.Add(Me.Pankh)
        Me.pan_maininfo.Controls.Add(Me.Panjsje)
        Me.pan_maininfo.Controls.Add(Me.Optdwtype_gs)
        Me.pan_maininfo.Controls.Add(Me.Optdwtype_gys)
        Me.pan_maininfo.Controls.Add(Me.Optdwtype_kh)
        Me.pan_maininfo.Controls.Add(Me.Label4)
        Me.pan_maininfo.Controls.Add(Me.txtjqbh)
        Me.pan_maininfo.Controls.Add(Me.Label2)
        Me.pan_maininfo.Controls.Add(Me.txtfpdh)
        Me.pan_maininfo.Controls.Add(Me.Label1)
        Me.pan_maininfo.Controls.Add(Me.cmbdjbz)
        Me.pan_maininfo.Controls.Add(Me.cmbjsr)
        Me.pan_maininfo.Controls.Add(Me.Label13)
        Me.pan_maininfo.Controls.Add(Me.Panel2)
        Me.pan_maininfo.Controls.Add(Me.cmbjsfs)
        Me.pan_maininfo.Controls.Add(Me.Label17)
        Me.pan_maininfo.Controls.Add(Me.txthjje)
        Me.pan_maininfo.Controls.Add(Me.Panel9)
        Me.pan_maininfo.Controls.Add(Me.txtgh)
        Me.pan_maininfo.Controls.Add(Me.Txtdjbh)
        Me.pan_maininfo.Controls.Add(Me.Label12)
        Me.pan_maininfo.Controls.Add(Me.Label6)
        Me.pan_maininfo.Controls.Add(Me.Label10)
        Me.pan_maininfo.Controls.Add(Me.Label3)
        Me.pan_maininfo.Controls.Add(Me.Label11)
        Me.pan_maininfo.Controls.Add(Me.DTPrq)
        Me.pan_maininfo.Controls.Add(Me.Label29)
        Me.pan_maininfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan_maininfo.Location = New System.Drawing.Point(0, 90)
        Me.pan_maininfo.Name = "pan_maininfo"
        Me.pan_maininfo.Size = New System.Drawing.Size(875, 176)
        Me.pan_maininfo.TabIndex = 0
        '
        'lbdispic
        '
        Me.lbdispic.AutoSize = True
        Me.lbdispic.Location = New System.Drawing.Point(716, 153)
        Me.lbdispic.Name = "lbdispic"
        Me.lbdispic.Size = New System.Drawing.Size(119, 12)
        Me.lbdispic.TabIndex = 739
        Me.lbdispic.TabStop = True
        Me.lbdispic.Text = "点击添加单据图片 ▼"
        '
        'Pangys
        '
        Me.Pangys.Controls.Add(Me.Uc_Gys1)
        Me.Pangys.Controls.Add(Me.Label9)
        Me.Pangys.Controls.Add(Me.Label7)
        Me.Pangys.Location = New System.Drawing.Point(10, 115)
        Me.Pangys.Margin = New System.Windows.Forms.Padding(2)
        Me.Pangys.Name = "Pangys"
        Me.Pangys.Size = New System.Drawing.Size(250, 78)
        Me.Pangys.TabIndex = 734
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(13, 7)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(232, 25)
        Me.Uc_Gys1.TabIndex = 727
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(69, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 12)
        Me.Label9.TabIndex = 725
        Me.Label9.Text = "在【付款】业务窗口进行结算"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(69, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 12)
        Me.Label7.TabIndex = 724
        Me.Label7.Text = "供应商:应付款减少"
        '
        'Pankh
        '
        Me.Pankh.Controls.Add(Me.Uc_kh1)
        Me.Pankh.Controls.Add(Me.Label8)
        Me.Pankh.Controls.Add(Me.Label5)
        Me.Pankh.Location = New System.Drawing.Point(10, 34)
        Me.Pankh.Margin = New System.Windows.Forms.Padding(2)
        Me.Pankh.Name = "Pankh"
        Me.Pankh.Size = New System.Drawing.Size(250, 75)
        Me.Pankh.TabIndex = 733
        '
        'Uc_kh1
        '
        Me.Uc_kh1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_kh1.Location = New System.Drawing.Point(6, 8)
        Me.Uc_kh1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_kh1.Name = "Uc_kh1"
        Me.Uc_kh1.Size = New System.Drawing.Size(242, 23)
        Me.Uc_kh1.TabIndex = 726
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(52, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(161, 12)
        Me.Label8.TabIndex = 724
        Me.Label8.Text = "在【收款】业务窗口进行结算"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(52, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 12)
        Me.Label5.TabIndex = 723
        Me.Label5.Text = "客户:应收款增加"
        '
        'Panjsje
        '
        Me.Panjsje.Controls.Add(Me.txtyfzk)
        Me.Panjsje.Controls.Add(Me.txtqlje)
        Me.Panjsje.Controls.Add(Me.Label16)
        Me.Panjsje.Controls.Add(Me.txtyfje)
        Me.Panjsje.Controls.Add(Me.lbysje)
        Me.Panjsje.Controls.Add(Me.lbyszk)
        Me.Panjsje.Location = New System.Drawing.Point(272, 54)
        Me.Panjsje.Margin = New System.Windows.Forms.Padding(2)
        Me.Panjsje.Name = "Panjsje"
        Me.Panjsje.Size = New System.Drawing.Size(160, 87)
        Me.Panjsje.TabIndex = 6
        '
        'txtyfzk
        '
        Me.txtyfzk.Location = New System.Drawing.Point(73, 60)
        Me.txtyfzk.Name = "txtyfzk"
        Me.txtyfzk.ReadOnly = True
        Me.txtyfzk.Size = New System.Drawing.Size(80, 21)
        Me.txtyfzk.TabIndex = 729
        Me.txtyfzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtqlje
        '
        Me.txtqlje.Location = New System.Drawing.Point(73, 33)
        Me.txtqlje.Name = "txtqlje"
        Me.txtqlje.Size = New System.Drawing.Size(80, 21)
        Me.txtqlje.TabIndex = 1
        Me.txtqlje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 728
        Me.Label16.Text = "去零金额:"
        '
        'txtyfje
        '
        Me.txtyfje.Location = New System.Drawing.Point(73, 6)
        Me.txtyfje.Name = "txtyfje"
        Me.txtyfje.Size = New System.Drawing.Size(80, 21)
        Me.txtyfje.TabIndex = 0
        Me.txtyfje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbysje
        '
        Me.lbysje.AutoSize = True
        Me.lbysje.Location = New System.Drawing.Point(8, 11)
        Me.lbysje.Name = "lbysje"
        Me.lbysje.Size = New System.Drawing.Size(59, 12)
        Me.lbysje.TabIndex = 727
        Me.lbysje.Text = "已付金额:"
        '
        'lbyszk
        '
        Me.lbyszk.AutoSize = True
        Me.lbyszk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbyszk.Location = New System.Drawing.Point(8, 65)
        Me.lbyszk.Name = "lbyszk"
        Me.lbyszk.Size = New System.Drawing.Size(59, 12)
        Me.lbyszk.TabIndex = 726
        Me.lbyszk.Text = "应付金额:"
        '
        'Optdwtype_gs
        '
        Me.Optdwtype_gs.AutoSize = True
        Me.Optdwtype_gs.Location = New System.Drawing.Point(211, 13)
        Me.Optdwtype_gs.Margin = New System.Windows.Forms.Padding(2)
        Me.Optdwtype_gs.Name = "Optdwtype_gs"
        Me.Optdwtype_gs.Size = New System.Drawing.Size(47, 16)
        Me.Optdwtype_gs.TabIndex = 2
        Me.Optdwtype_gs.TabStop = True
        Me.Optdwtype_gs.Text = "公司"
        Me.Optdwtype_gs.UseVisualStyleBackColor = True
        '
        'Optdwtype_gys
        '
        Me.Optdwtype_gys.AutoSize = True
        Me.Optdwtype_gys.Location = New System.Drawing.Point(141, 13)
        Me.Optdwtype_gys.Margin = New System.Windows.Forms.Padding(2)
        Me.Optdwtype_gys.Name = "Optdwtype_gys"
        Me.Optdwtype_gys.Size = New System.Drawing.Size(59, 16)
        Me.Optdwtype_gys.TabIndex = 1
        Me.Optdwtype_gys.TabStop = True
        Me.Optdwtype_gys.Text = "供应商"
        Me.Optdwtype_gys.UseVisualStyleBackColor = True
        '
        'Optdwtype_kh
        '
        Me.Optdwtype_kh.AutoSize = True
        Me.Optdwtype_kh.Location = New System.Drawing.Point(86, 13)
        Me.Optdwtype_kh.Margin = New System.Windows.Forms.Padding(2)
        Me.Optdwtype_kh.Name = "Optdwtype_kh"
        Me.Optdwtype_kh.Size = New System.Drawing.Size(47, 16)
        Me.Optdwtype_kh.TabIndex = 0
        Me.Optdwtype_kh.TabStop = True
        Me.Optdwtype_kh.Text = "客户"
        Me.Optdwtype_kh.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 732
        Me.Label4.Text = "单位类型:"
        '
        'txtjqbh
        '
        Me.txtjqbh.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtjqbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjqbh.Location = New System.Drawing.Point(546, 31)
        Me.txtjqbh.Name = "txtjqbh"
        Me.txtjqbh.ReadOnly = True
        Me.txtjqbh.Size = New System.Drawing.Size(75, 14)
        Me.txtjqbh.TabIndex = 714
        Me.txtjqbh.Text = "344"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(482, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 713
        Me.Label2.Text = "机器编号:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(482, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 712
        Me.Label1.Text = "发票单号:"
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(345, 142)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(118, 20)
        Me.cmbdjbz.TabIndex = 7
        '
        'cmbjsr
        '
        Me.cmbjsr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(546, 148)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(146, 20)
        Me.cmbjsr.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(494, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 12)
        Me.Label13.TabIndex = 709
        Me.Label13.Text = "经手人:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(482, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 680
        Me.Label12.Text = "制单工号:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(482, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 678
        Me.Label6.Text = "门店名称:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(482, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 625
        Me.Label10.Text = "单据编号:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(280, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 658
        Me.Label3.Text = "合计金额:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(280, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 666
        Me.Label11.Text = "单据备注:"
        '
        'DTPrq
        '
        Me.DTPrq.Location = New System.Drawing.Point(546, 94)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(146, 21)
        Me.DTPrq.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(482, 101)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 652
        Me.Label29.Text = "制单日期:"
        '
        '读回保存的记录ToolStripMenuItem
        '
        Me.读回保存的记录ToolStripMenuItem.Name = "读回保存的记录ToolStripMenuItem"
        Me.读回保存的记录ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.读回保存的记录ToolStripMenuItem.Text = "读回保存的记录"
        '
        'ContextMenuStrip_KH
        '
        Me.ContextMenuStrip_KH.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看客户信息ToolStripMenuItem, Me.ToolStripSeparator1, Me.新增客户ToolStripMenuItem, Me.更改客户ToolStripMenuItem})
        Me.ContextMenuStrip_KH.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_KH.Size = New System.Drawing.Size(125, 76)
        '
        '查看客户信息ToolStripMenuItem
        '
        Me.查看客户信息ToolStripMenuItem.Name = "查看客户信息ToolStripMenuItem"
        Me.查看客户信息ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.查看客户信息ToolStripMenuItem.Text = "查看客户"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(121, 6)
        '
        '新增客户ToolStripMenuItem
        '
        Me.新增客户ToolStripMenuItem.Name = "新增客户ToolStripMenuItem"
        Me.新增客户ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.新增客户ToolStripMenuItem.Text = "新增客户"
        '
        '更改客户ToolStripMenuItem
        '
        Me.更改客户ToolStripMenuItem.Name = "更改客户ToolStripMenuItem"
        Me.更改客户ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.更改客户ToolStripMenuItem.Text = "更改客户"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(169, 6)
        '
        '将当前记录保存ToolStripMenuItem
        '
        Me.将当前记录保存ToolStripMenuItem.Name = "将当前记录保存ToolStripMenuItem"
        Me.将当前记录保存ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.将当前记录保存ToolStripMenuItem.Text = "将当前记录保存"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 304)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(875, 307)
        Me.DGV.TabIndex = 1
        '
        '相同商品进行合并ToolStripMenuItem
        '
        Me.相同商品进行合并ToolStripMenuItem.Name = "相同商品进行合并ToolStripMenuItem"
        Me.相同商品进行合并ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.相同商品进行合并ToolStripMenuItem.Text = "相同商品进行合并"
        '
        '调整折扣ToolStripMenuItem
        '
        Me.调整折扣ToolStripMenuItem.Name = "调整折扣ToolStripMenuItem"
        Me.调整折扣ToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.调整折扣ToolStripMenuItem.Text = "调整折扣"
        '
        'ContextMenuStrip_tool
        '
        Me.ContextMenuStrip_tool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调整折扣ToolStripMenuItem, Me.相同商品进行合并ToolStripMenuItem, Me.ToolStripSeparator2, Me.将当前记录保存ToolStripMenuItem, Me.读回保存的记录ToolStripMenuItem})
        Me.ContextMenuStrip_tool.Name = "ContextMenuStrip_tool"
        Me.ContextMenuStrip_tool.Size = New System.Drawing.Size(173, 98)
        '
        'UC_ywdj_pic_list1
        '
        Me.UC_ywdj_pic_list1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_ywdj_pic_list1.Location = New System.Drawing.Point(0, 266)
        Me.UC_ywdj_pic_list1.Name = "UC_ywdj_pic_list1"
        Me.UC_ywdj_pic_list1.Size = New System.Drawing.Size(875, 38)
        Me.UC_ywdj_pic_list1.TabIndex = 682
        Me.UC_ywdj_pic_list1.Visible = False
        Me.UC_ywdj_pic_list1.Work_db_flag = False
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(546, 69)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(201, 20)
        Me.cmbStoreName.TabIndex = 740
        '
        'frmfyzc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(875, 611)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.UC_ywdj_pic_list1)
        Me.Controls.Add(Me.pan_maininfo)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmfyzc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "费用支出"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.pan_maininfo.ResumeLayout(False)
        Me.pan_maininfo.PerformLayout()
        Me.Pangys.ResumeLayout(False)
        Me.Pangys.PerformLayout()
        Me.Pankh.ResumeLayout(False)
        Me.Pankh.PerformLayout()
        Me.Panjsje.ResumeLayout(False)
        Me.Panjsje.PerformLayout()
        Me.ContextMenuStrip_KH.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip_tool.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txthjje As System.Windows.Forms.TextBox
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtgh As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents txtfpdh As System.Windows.Forms.TextBox
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents Btncls As System.Windows.Forms.Button
    Friend WithEvents BtnFind_dj As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents pan_maininfo As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents 读回保存的记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_KH As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查看客户信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 新增客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更改客户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 将当前记录保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents 相同商品进行合并ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调整折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_tool As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents txtjqbh As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnLB As System.Windows.Forms.Button
    Friend WithEvents Panjsje As System.Windows.Forms.Panel
    Friend WithEvents txtyfzk As System.Windows.Forms.TextBox
    Friend WithEvents txtqlje As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtyfje As System.Windows.Forms.TextBox
    Friend WithEvents lbysje As System.Windows.Forms.Label
    Friend WithEvents lbyszk As System.Windows.Forms.Label
    Friend WithEvents Optdwtype_gs As System.Windows.Forms.RadioButton
    Friend WithEvents Optdwtype_gys As System.Windows.Forms.RadioButton
    Friend WithEvents Optdwtype_kh As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Pangys As System.Windows.Forms.Panel
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Pankh As System.Windows.Forms.Panel
    Friend WithEvents Uc_kh1 As WindowsApplication1.Uc_kh
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UC_ywdj_pic_list1 As WindowsApplication1.UC_ywdj_pic_list
    Friend WithEvents lbdispic As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
End Class
