<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsk_ys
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
		Me.components = New System.ComponentModel.Container
		Me.Panmain = New System.Windows.Forms.Panel
		Me.LBmain = New System.Windows.Forms.Label
		Me.txtyszk = New System.Windows.Forms.TextBox
		Me.cmbjsfs = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtysje = New System.Windows.Forms.TextBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.txtqlje = New System.Windows.Forms.TextBox
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.txtgh = New System.Windows.Forms.TextBox
		Me.txtStoreName = New System.Windows.Forms.TextBox
		Me.Txtdjbh = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.txtzje = New System.Windows.Forms.TextBox
		Me.txtje = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Panel4 = New System.Windows.Forms.Panel
		Me.llbmenu = New System.Windows.Forms.LinkLabel
		Me.lbdispic = New System.Windows.Forms.LinkLabel
		Me.Uc_kh1 = New WindowsApplication1.Uc_kh
		Me.cmbdjbz = New System.Windows.Forms.ComboBox
		Me.DTPrq = New System.Windows.Forms.DateTimePicker
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Panel3 = New System.Windows.Forms.Panel
		Me.btnreload = New System.Windows.Forms.Button
		Me.Label4 = New System.Windows.Forms.Label
		Me.Btnclose = New System.Windows.Forms.Button
		Me.BtnHelp = New System.Windows.Forms.Button
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.BtnPrn = New System.Windows.Forms.Button
		Me.btnzf = New System.Windows.Forms.Button
		Me.BtnFind_dj = New System.Windows.Forms.Button
		Me.BtnSave = New System.Windows.Forms.Button
		Me.Pan_btn = New System.Windows.Forms.Panel
		Me.Panel5 = New System.Windows.Forms.Panel
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.wxzfb_no_sm = New System.Windows.Forms.ToolStripMenuItem
		Me.UC_ywdj_pic_list1 = New WindowsApplication1.UC_ywdj_pic_list
		Me.panzf = New System.Windows.Forms.Panel
		Me.lbzf_bz = New System.Windows.Forms.Label
		Me.lbzf = New System.Windows.Forms.Label
		Me.Panmain.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel4.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.Pan_btn.SuspendLayout()
		Me.Panel5.SuspendLayout()
		Me.ContextMenuStrip1.SuspendLayout()
		Me.panzf.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panmain
		'
		Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Panmain.Controls.Add(Me.LBmain)
		Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panmain.Location = New System.Drawing.Point(0, 0)
		Me.Panmain.Name = "Panmain"
		Me.Panmain.Size = New System.Drawing.Size(524, 46)
		Me.Panmain.TabIndex = 721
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
		Me.LBmain.Text = "销售预收"
		'
		'txtyszk
		'
		Me.txtyszk.BackColor = System.Drawing.SystemColors.Control
		Me.txtyszk.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtyszk.Location = New System.Drawing.Point(71, 73)
		Me.txtyszk.Name = "txtyszk"
		Me.txtyszk.ReadOnly = True
		Me.txtyszk.Size = New System.Drawing.Size(75, 14)
		Me.txtyszk.TabIndex = 716
		Me.txtyszk.Text = "344"
		'
		'cmbjsfs
		'
		Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
		Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbjsfs.FormattingEnabled = True
		Me.cmbjsfs.Location = New System.Drawing.Point(75, 80)
		Me.cmbjsfs.Name = "cmbjsfs"
		Me.cmbjsfs.Size = New System.Drawing.Size(157, 20)
		Me.cmbjsfs.TabIndex = 2
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(6, 74)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(59, 12)
		Me.Label5.TabIndex = 715
		Me.Label5.Text = "累计应收:"
		'
		'txtysje
		'
		Me.txtysje.BackColor = System.Drawing.SystemColors.Control
		Me.txtysje.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtysje.Location = New System.Drawing.Point(71, 32)
		Me.txtysje.Name = "txtysje"
		Me.txtysje.ReadOnly = True
		Me.txtysje.Size = New System.Drawing.Size(75, 14)
		Me.txtysje.TabIndex = 712
		Me.txtysje.Text = "344"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Location = New System.Drawing.Point(10, 87)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(59, 12)
		Me.Label17.TabIndex = 705
		Me.Label17.Text = "结算方式:"
		'
		'txtqlje
		'
		Me.txtqlje.BackColor = System.Drawing.SystemColors.Control
		Me.txtqlje.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtqlje.Location = New System.Drawing.Point(71, 52)
		Me.txtqlje.Name = "txtqlje"
		Me.txtqlje.ReadOnly = True
		Me.txtqlje.Size = New System.Drawing.Size(75, 14)
		Me.txtqlje.TabIndex = 714
		Me.txtqlje.Text = "344"
		'
		'Panel2
		'
		Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel2.Controls.Add(Me.txtgh)
		Me.Panel2.Controls.Add(Me.txtStoreName)
		Me.Panel2.Controls.Add(Me.Txtdjbh)
		Me.Panel2.Controls.Add(Me.Label12)
		Me.Panel2.Controls.Add(Me.Label6)
		Me.Panel2.Controls.Add(Me.Label10)
		Me.Panel2.Location = New System.Drawing.Point(352, 4)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(168, 81)
		Me.Panel2.TabIndex = 722
		'
		'txtgh
		'
		Me.txtgh.BackColor = System.Drawing.SystemColors.Control
		Me.txtgh.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtgh.Location = New System.Drawing.Point(71, 53)
		Me.txtgh.Name = "txtgh"
		Me.txtgh.ReadOnly = True
		Me.txtgh.Size = New System.Drawing.Size(75, 14)
		Me.txtgh.TabIndex = 681
		Me.txtgh.Text = "344"
		'
		'txtStoreName
		'
		Me.txtStoreName.BackColor = System.Drawing.SystemColors.Control
		Me.txtStoreName.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtStoreName.Location = New System.Drawing.Point(71, 33)
		Me.txtStoreName.Name = "txtStoreName"
		Me.txtStoreName.ReadOnly = True
		Me.txtStoreName.Size = New System.Drawing.Size(75, 14)
		Me.txtStoreName.TabIndex = 679
		Me.txtStoreName.Text = "344"
		'
		'Txtdjbh
		'
		Me.Txtdjbh.BackColor = System.Drawing.SystemColors.Control
		Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Txtdjbh.Location = New System.Drawing.Point(71, 11)
		Me.Txtdjbh.Name = "Txtdjbh"
		Me.Txtdjbh.ReadOnly = True
		Me.Txtdjbh.Size = New System.Drawing.Size(75, 14)
		Me.Txtdjbh.TabIndex = 623
		Me.Txtdjbh.Text = "344"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(6, 54)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(59, 12)
		Me.Label12.TabIndex = 680
		Me.Label12.Text = "制单工号:"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Location = New System.Drawing.Point(6, 33)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(59, 12)
		Me.Label6.TabIndex = 678
		Me.Label6.Text = "门店名称:"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(6, 13)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(59, 12)
		Me.Label10.TabIndex = 625
		Me.Label10.Text = "单据编号:"
		'
		'txtzje
		'
		Me.txtzje.BackColor = System.Drawing.SystemColors.Control
		Me.txtzje.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtzje.Location = New System.Drawing.Point(71, 10)
		Me.txtzje.Name = "txtzje"
		Me.txtzje.ReadOnly = True
		Me.txtzje.Size = New System.Drawing.Size(75, 14)
		Me.txtzje.TabIndex = 709
		Me.txtzje.Text = "344"
		'
		'txtje
		'
		Me.txtje.Location = New System.Drawing.Point(75, 110)
		Me.txtje.Name = "txtje"
		Me.txtje.Size = New System.Drawing.Size(157, 21)
		Me.txtje.TabIndex = 3
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(6, 53)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(59, 12)
		Me.Label1.TabIndex = 713
		Me.Label1.Text = "去零金额:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(6, 32)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(59, 12)
		Me.Label2.TabIndex = 711
		Me.Label2.Text = "已收金额:"
		'
		'Panel4
		'
		Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel4.Controls.Add(Me.llbmenu)
		Me.Panel4.Controls.Add(Me.lbdispic)
		Me.Panel4.Controls.Add(Me.Uc_kh1)
		Me.Panel4.Controls.Add(Me.cmbdjbz)
		Me.Panel4.Controls.Add(Me.txtje)
		Me.Panel4.Controls.Add(Me.cmbjsfs)
		Me.Panel4.Controls.Add(Me.DTPrq)
		Me.Panel4.Controls.Add(Me.Label3)
		Me.Panel4.Controls.Add(Me.Label17)
		Me.Panel4.Controls.Add(Me.Label11)
		Me.Panel4.Controls.Add(Me.Label29)
		Me.Panel4.Location = New System.Drawing.Point(5, 4)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Size = New System.Drawing.Size(343, 204)
		Me.Panel4.TabIndex = 0
		'
		'llbmenu
		'
		Me.llbmenu.AutoSize = True
		Me.llbmenu.Location = New System.Drawing.Point(238, 83)
		Me.llbmenu.Name = "llbmenu"
		Me.llbmenu.Size = New System.Drawing.Size(47, 12)
		Me.llbmenu.TabIndex = 744
		Me.llbmenu.TabStop = True
		Me.llbmenu.Text = "选项 ▼"
		'
		'lbdispic
		'
		Me.lbdispic.AutoSize = True
		Me.lbdispic.Location = New System.Drawing.Point(73, 172)
		Me.lbdispic.Name = "lbdispic"
		Me.lbdispic.Size = New System.Drawing.Size(119, 12)
		Me.lbdispic.TabIndex = 743
		Me.lbdispic.TabStop = True
		Me.lbdispic.Text = "点击添加单据图片 ▼"
		'
		'Uc_kh1
		'
		Me.Uc_kh1.BackColor = System.Drawing.Color.Transparent
		Me.Uc_kh1.Location = New System.Drawing.Point(28, 14)
		Me.Uc_kh1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
		Me.Uc_kh1.Name = "Uc_kh1"
		Me.Uc_kh1.Size = New System.Drawing.Size(260, 27)
		Me.Uc_kh1.TabIndex = 0
		'
		'cmbdjbz
		'
		Me.cmbdjbz.FormattingEnabled = True
		Me.cmbdjbz.Location = New System.Drawing.Point(75, 141)
		Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
		Me.cmbdjbz.Name = "cmbdjbz"
		Me.cmbdjbz.Size = New System.Drawing.Size(214, 20)
		Me.cmbdjbz.TabIndex = 4
		'
		'DTPrq
		'
		Me.DTPrq.Location = New System.Drawing.Point(75, 47)
		Me.DTPrq.Name = "DTPrq"
		Me.DTPrq.Size = New System.Drawing.Size(157, 21)
		Me.DTPrq.TabIndex = 1
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(10, 116)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(59, 12)
		Me.Label3.TabIndex = 710
		Me.Label3.Text = "预付金额:"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(10, 148)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(59, 12)
		Me.Label11.TabIndex = 666
		Me.Label11.Text = "单据备注:"
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.Location = New System.Drawing.Point(10, 54)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(59, 12)
		Me.Label29.TabIndex = 652
		Me.Label29.Text = "付款日期:"
		'
		'Panel3
		'
		Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel3.Controls.Add(Me.btnreload)
		Me.Panel3.Controls.Add(Me.txtyszk)
		Me.Panel3.Controls.Add(Me.Label5)
		Me.Panel3.Controls.Add(Me.txtqlje)
		Me.Panel3.Controls.Add(Me.txtysje)
		Me.Panel3.Controls.Add(Me.txtzje)
		Me.Panel3.Controls.Add(Me.Label1)
		Me.Panel3.Controls.Add(Me.Label2)
		Me.Panel3.Controls.Add(Me.Label4)
		Me.Panel3.Location = New System.Drawing.Point(352, 89)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(168, 119)
		Me.Panel3.TabIndex = 723
		'
		'btnreload
		'
		Me.btnreload.AutoSize = True
		Me.btnreload.Location = New System.Drawing.Point(125, 93)
		Me.btnreload.Name = "btnreload"
		Me.btnreload.Size = New System.Drawing.Size(39, 22)
		Me.btnreload.TabIndex = 718
		Me.btnreload.Text = "刷新"
		Me.btnreload.UseVisualStyleBackColor = True
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(6, 12)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(59, 12)
		Me.Label4.TabIndex = 710
		Me.Label4.Text = "总销售额:"
		'
		'Btnclose
		'
		Me.Btnclose.AutoSize = True
		Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
		Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btnclose.Location = New System.Drawing.Point(409, 5)
		Me.Btnclose.Name = "Btnclose"
		Me.Btnclose.Size = New System.Drawing.Size(75, 30)
		Me.Btnclose.TabIndex = 5
		Me.Btnclose.Text = "&X 关闭"
		Me.Btnclose.UseVisualStyleBackColor = True
		'
		'BtnHelp
		'
		Me.BtnHelp.AutoSize = True
		Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
		Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnHelp.Location = New System.Drawing.Point(334, 5)
		Me.BtnHelp.Name = "BtnHelp"
		Me.BtnHelp.Size = New System.Drawing.Size(75, 30)
		Me.BtnHelp.TabIndex = 4
		Me.BtnHelp.Text = "&H 帮助"
		Me.BtnHelp.UseVisualStyleBackColor = True
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Btnclose)
		Me.Panel1.Controls.Add(Me.BtnHelp)
		Me.Panel1.Controls.Add(Me.BtnPrn)
		Me.Panel1.Controls.Add(Me.btnzf)
		Me.Panel1.Controls.Add(Me.BtnFind_dj)
		Me.Panel1.Controls.Add(Me.BtnSave)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
		Me.Panel1.Size = New System.Drawing.Size(497, 40)
		Me.Panel1.TabIndex = 0
		'
		'BtnPrn
		'
		Me.BtnPrn.AutoSize = True
		Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
		Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnPrn.Location = New System.Drawing.Point(259, 5)
		Me.BtnPrn.Name = "BtnPrn"
		Me.BtnPrn.Size = New System.Drawing.Size(75, 30)
		Me.BtnPrn.TabIndex = 3
		Me.BtnPrn.Text = "&P 打印"
		Me.BtnPrn.UseVisualStyleBackColor = True
		'
		'btnzf
		'
		Me.btnzf.AutoSize = True
		Me.btnzf.Dock = System.Windows.Forms.DockStyle.Left
		Me.btnzf.ForeColor = System.Drawing.Color.Red
		Me.btnzf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnzf.Location = New System.Drawing.Point(184, 5)
		Me.btnzf.Name = "btnzf"
		Me.btnzf.Size = New System.Drawing.Size(75, 30)
		Me.btnzf.TabIndex = 2
		Me.btnzf.Text = "单据作废"
		Me.btnzf.UseVisualStyleBackColor = True
		Me.btnzf.Visible = False
		'
		'BtnFind_dj
		'
		Me.BtnFind_dj.AutoSize = True
		Me.BtnFind_dj.Dock = System.Windows.Forms.DockStyle.Left
		Me.BtnFind_dj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnFind_dj.Location = New System.Drawing.Point(79, 5)
		Me.BtnFind_dj.Name = "BtnFind_dj"
		Me.BtnFind_dj.Size = New System.Drawing.Size(105, 30)
		Me.BtnFind_dj.TabIndex = 1
		Me.BtnFind_dj.Text = "F5 查找收款记录"
		Me.BtnFind_dj.UseVisualStyleBackColor = True
		'
		'BtnSave
		'
		Me.BtnSave.AutoSize = True
		Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
		Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnSave.Location = New System.Drawing.Point(4, 5)
		Me.BtnSave.Name = "BtnSave"
		Me.BtnSave.Size = New System.Drawing.Size(75, 30)
		Me.BtnSave.TabIndex = 0
		Me.BtnSave.Text = "&S 保存"
		Me.BtnSave.UseVisualStyleBackColor = True
		'
		'Pan_btn
		'
		Me.Pan_btn.BackColor = System.Drawing.Color.Silver
		Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Pan_btn.Controls.Add(Me.Panel1)
		Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
		Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
		Me.Pan_btn.Name = "Pan_btn"
		Me.Pan_btn.Size = New System.Drawing.Size(524, 44)
		Me.Pan_btn.TabIndex = 1
		'
		'Panel5
		'
		Me.Panel5.Controls.Add(Me.Panel2)
		Me.Panel5.Controls.Add(Me.Panel4)
		Me.Panel5.Controls.Add(Me.Panel3)
		Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel5.Location = New System.Drawing.Point(0, 135)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Size = New System.Drawing.Size(524, 213)
		Me.Panel5.TabIndex = 724
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.wxzfb_no_sm})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(366, 26)
		'
		'wxzfb_no_sm
		'
		Me.wxzfb_no_sm.Name = "wxzfb_no_sm"
		Me.wxzfb_no_sm.Size = New System.Drawing.Size(365, 22)
		Me.wxzfb_no_sm.Text = "结算方式 =【微信】或【支付宝】，保存时不需要扫码"
		'
		'UC_ywdj_pic_list1
		'
		Me.UC_ywdj_pic_list1.Dock = System.Windows.Forms.DockStyle.Top
		Me.UC_ywdj_pic_list1.Location = New System.Drawing.Point(0, 348)
		Me.UC_ywdj_pic_list1.Name = "UC_ywdj_pic_list1"
		Me.UC_ywdj_pic_list1.Size = New System.Drawing.Size(524, 38)
		Me.UC_ywdj_pic_list1.TabIndex = 732
		Me.UC_ywdj_pic_list1.Visible = False
		Me.UC_ywdj_pic_list1.Work_db_flag = False
		'
		'panzf
		'
		Me.panzf.Controls.Add(Me.lbzf_bz)
		Me.panzf.Controls.Add(Me.lbzf)
		Me.panzf.Dock = System.Windows.Forms.DockStyle.Top
		Me.panzf.Location = New System.Drawing.Point(0, 90)
		Me.panzf.Name = "panzf"
		Me.panzf.Size = New System.Drawing.Size(524, 45)
		Me.panzf.TabIndex = 733
		Me.panzf.Visible = False
		'
		'lbzf_bz
		'
		Me.lbzf_bz.AutoSize = True
		Me.lbzf_bz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lbzf_bz.ForeColor = System.Drawing.Color.Red
		Me.lbzf_bz.Location = New System.Drawing.Point(118, 19)
		Me.lbzf_bz.Name = "lbzf_bz"
		Me.lbzf_bz.Size = New System.Drawing.Size(245, 12)
		Me.lbzf_bz.TabIndex = 735
		Me.lbzf_bz.Text = "作废人:管理员 , 时间:2023-08-25 22:22:22"
		'
		'lbzf
		'
		Me.lbzf.AutoSize = True
		Me.lbzf.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lbzf.ForeColor = System.Drawing.Color.Red
		Me.lbzf.Location = New System.Drawing.Point(19, 15)
		Me.lbzf.Name = "lbzf"
		Me.lbzf.Size = New System.Drawing.Size(93, 16)
		Me.lbzf.TabIndex = 734
		Me.lbzf.Text = "单据已作废"
		'
		'frmsk_ys
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Btnclose
		Me.ClientSize = New System.Drawing.Size(524, 357)
		Me.Controls.Add(Me.UC_ywdj_pic_list1)
		Me.Controls.Add(Me.Panel5)
		Me.Controls.Add(Me.panzf)
		Me.Controls.Add(Me.Pan_btn)
		Me.Controls.Add(Me.Panmain)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmsk_ys"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "销售预收"
		Me.Panmain.ResumeLayout(False)
		Me.Panmain.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.Panel4.ResumeLayout(False)
		Me.Panel4.PerformLayout()
		Me.Panel3.ResumeLayout(False)
		Me.Panel3.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.Pan_btn.ResumeLayout(False)
		Me.Panel5.ResumeLayout(False)
		Me.ContextMenuStrip1.ResumeLayout(False)
		Me.panzf.ResumeLayout(False)
		Me.panzf.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents txtyszk As System.Windows.Forms.TextBox
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtysje As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtqlje As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtgh As System.Windows.Forms.TextBox
    Friend WithEvents txtStoreName As System.Windows.Forms.TextBox
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtzje As System.Windows.Forms.TextBox
    Friend WithEvents txtje As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnFind_dj As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents Uc_kh1 As WindowsApplication1.Uc_kh
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lbdispic As System.Windows.Forms.LinkLabel
    Friend WithEvents UC_ywdj_pic_list1 As WindowsApplication1.UC_ywdj_pic_list
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents btnreload As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents wxzfb_no_sm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents llbmenu As System.Windows.Forms.LinkLabel
    Friend WithEvents panzf As System.Windows.Forms.Panel
    Friend WithEvents lbzf_bz As System.Windows.Forms.Label
    Friend WithEvents lbzf As System.Windows.Forms.Label
    Friend WithEvents btnzf As System.Windows.Forms.Button
End Class
