<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_sd_info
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.txtsdmc = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optpsmode_ps = New System.Windows.Forms.RadioButton()
        Me.optpsmode_zt = New System.Windows.Forms.RadioButton()
        Me.txtpsdh = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtpsdz = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtxx = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtphd_start_rq = New System.Windows.Forms.DateTimePicker()
        Me.dtphd_end_rq = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnselect_xx = New System.Windows.Forms.Button()
        Me.btnselect_psdz = New System.Windows.Forms.Button()
        Me.btnselect_psdh = New System.Windows.Forms.Button()
        Me.btndgv_move_up = New System.Windows.Forms.Button()
        Me.btndgv_move_down = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btncls = New System.Windows.Forms.Button()
        Me.btndel = New System.Windows.Forms.Button()
        Me.btnsp_select = New System.Windows.Forms.Button()
        Me.lbdjbh = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.optgmyq_all = New System.Windows.Forms.RadioButton()
        Me.optgwyq_zygx = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.optgxzt_all = New System.Windows.Forms.RadioButton()
        Me.optgxzt_no = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnselect_thdz = New System.Windows.Forms.Button()
        Me.btnselect_thdh = New System.Windows.Forms.Button()
        Me.btnselect_thlxr = New System.Windows.Forms.Button()
        Me.txtthlxr = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtthdh = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtthdz = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtnj = New System.Windows.Forms.TextBox()
        Me.txtbj = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnselect_nj = New System.Windows.Forms.Button()
        Me.btnselect_bj = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.nudyf = New System.Windows.Forms.NumericUpDown()
        Me.btnselect_pslxr = New System.Windows.Forms.Button()
        Me.txtpslxr = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtpssj = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtbz = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btncreat_ewm = New System.Windows.Forms.Button()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panmain.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.nudyf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "书单名称："
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1042, 47)
        Me.Panel3.TabIndex = 57
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.Btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel2.Size = New System.Drawing.Size(841, 43)
        Me.Panel2.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(79, 4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 35)
        Me.btnclose.TabIndex = 6
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.AutoSize = True
        Me.Btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnsave.Location = New System.Drawing.Point(4, 4)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(75, 35)
        Me.Btnsave.TabIndex = 0
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.White
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1042, 35)
        Me.Panmain.TabIndex = 58
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "书单详情"
        '
        'txtsdmc
        '
        Me.txtsdmc.Location = New System.Drawing.Point(109, 111)
        Me.txtsdmc.Name = "txtsdmc"
        Me.txtsdmc.Size = New System.Drawing.Size(596, 21)
        Me.txtsdmc.TabIndex = 59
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
        Me.DGV.Location = New System.Drawing.Point(40, 174)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(961, 160)
        Me.DGV.TabIndex = 60
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "商品清单："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "发货类型："
        '
        'optpsmode_ps
        '
        Me.optpsmode_ps.AutoSize = True
        Me.optpsmode_ps.Checked = True
        Me.optpsmode_ps.ForeColor = System.Drawing.Color.Red
        Me.optpsmode_ps.Location = New System.Drawing.Point(115, 7)
        Me.optpsmode_ps.Name = "optpsmode_ps"
        Me.optpsmode_ps.Size = New System.Drawing.Size(77, 16)
        Me.optpsmode_ps.TabIndex = 63
        Me.optpsmode_ps.TabStop = True
        Me.optpsmode_ps.Text = "统一配送 "
        Me.optpsmode_ps.UseVisualStyleBackColor = True
        '
        'optpsmode_zt
        '
        Me.optpsmode_zt.AutoSize = True
        Me.optpsmode_zt.ForeColor = System.Drawing.Color.Blue
        Me.optpsmode_zt.Location = New System.Drawing.Point(526, 7)
        Me.optpsmode_zt.Name = "optpsmode_zt"
        Me.optpsmode_zt.Size = New System.Drawing.Size(305, 16)
        Me.optpsmode_zt.TabIndex = 64
        Me.optpsmode_zt.TabStop = True
        Me.optpsmode_zt.Text = "快递自提 （选择此项，客户下单可选其中一种方式）"
        Me.optpsmode_zt.UseVisualStyleBackColor = True
        '
        'txtpsdh
        '
        Me.txtpsdh.Location = New System.Drawing.Point(110, 502)
        Me.txtpsdh.Name = "txtpsdh"
        Me.txtpsdh.Size = New System.Drawing.Size(367, 21)
        Me.txtpsdh.TabIndex = 66
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(38, 508)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "配送电话："
        '
        'txtpsdz
        '
        Me.txtpsdz.Location = New System.Drawing.Point(110, 473)
        Me.txtpsdz.Name = "txtpsdz"
        Me.txtpsdz.Size = New System.Drawing.Size(367, 21)
        Me.txtpsdz.TabIndex = 68
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(38, 479)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "配送地址："
        '
        'txtxx
        '
        Me.txtxx.Location = New System.Drawing.Point(110, 610)
        Me.txtxx.Name = "txtxx"
        Me.txtxx.Size = New System.Drawing.Size(879, 21)
        Me.txtxx.TabIndex = 70
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(36, 617)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "学校："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 776)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(281, 12)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "活动时间：                                  到"
        '
        'dtphd_start_rq
        '
        Me.dtphd_start_rq.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtphd_start_rq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtphd_start_rq.Location = New System.Drawing.Point(107, 769)
        Me.dtphd_start_rq.Name = "dtphd_start_rq"
        Me.dtphd_start_rq.Size = New System.Drawing.Size(169, 21)
        Me.dtphd_start_rq.TabIndex = 72
        '
        'dtphd_end_rq
        '
        Me.dtphd_end_rq.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtphd_end_rq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtphd_end_rq.Location = New System.Drawing.Point(333, 769)
        Me.dtphd_end_rq.Name = "dtphd_end_rq"
        Me.dtphd_end_rq.Size = New System.Drawing.Size(169, 21)
        Me.dtphd_end_rq.TabIndex = 73
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 661)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "年级："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 707)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 82
        Me.Label9.Text = "班级："
        '
        'btnselect_xx
        '
        Me.btnselect_xx.AutoSize = True
        Me.btnselect_xx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_xx.Location = New System.Drawing.Point(993, 608)
        Me.btnselect_xx.Name = "btnselect_xx"
        Me.btnselect_xx.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_xx.TabIndex = 84
        Me.btnselect_xx.Text = "选择"
        Me.btnselect_xx.UseVisualStyleBackColor = True
        '
        'btnselect_psdz
        '
        Me.btnselect_psdz.AutoSize = True
        Me.btnselect_psdz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_psdz.Location = New System.Drawing.Point(480, 471)
        Me.btnselect_psdz.Name = "btnselect_psdz"
        Me.btnselect_psdz.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_psdz.TabIndex = 85
        Me.btnselect_psdz.Text = "选择"
        Me.btnselect_psdz.UseVisualStyleBackColor = True
        '
        'btnselect_psdh
        '
        Me.btnselect_psdh.AutoSize = True
        Me.btnselect_psdh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_psdh.Location = New System.Drawing.Point(480, 500)
        Me.btnselect_psdh.Name = "btnselect_psdh"
        Me.btnselect_psdh.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_psdh.TabIndex = 86
        Me.btnselect_psdh.Text = "选择"
        Me.btnselect_psdh.UseVisualStyleBackColor = True
        '
        'btndgv_move_up
        '
        Me.btndgv_move_up.AutoSize = True
        Me.btndgv_move_up.Location = New System.Drawing.Point(188, 143)
        Me.btndgv_move_up.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_up.Name = "btndgv_move_up"
        Me.btndgv_move_up.Size = New System.Drawing.Size(68, 30)
        Me.btndgv_move_up.TabIndex = 88
        Me.btndgv_move_up.Text = "&U 上移"
        Me.btndgv_move_up.UseVisualStyleBackColor = True
        '
        'btndgv_move_down
        '
        Me.btndgv_move_down.AutoSize = True
        Me.btndgv_move_down.Location = New System.Drawing.Point(257, 143)
        Me.btndgv_move_down.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_down.Name = "btndgv_move_down"
        Me.btndgv_move_down.Size = New System.Drawing.Size(68, 30)
        Me.btndgv_move_down.TabIndex = 89
        Me.btndgv_move_down.Text = "&B 下移"
        Me.btndgv_move_down.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(540, 143)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 93
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(464, 143)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(75, 30)
        Me.BtnPrn.TabIndex = 92
        Me.BtnPrn.Text = "&P 打印输出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btncls
        '
        Me.btncls.AutoSize = True
        Me.btncls.Location = New System.Drawing.Point(395, 143)
        Me.btncls.Margin = New System.Windows.Forms.Padding(2)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(68, 30)
        Me.btncls.TabIndex = 91
        Me.btncls.Text = "&C 清空"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.AutoSize = True
        Me.btndel.Location = New System.Drawing.Point(326, 143)
        Me.btndel.Margin = New System.Windows.Forms.Padding(2)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(68, 30)
        Me.btndel.TabIndex = 90
        Me.btndel.Text = "&D 删除行"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'btnsp_select
        '
        Me.btnsp_select.AutoSize = True
        Me.btnsp_select.Location = New System.Drawing.Point(109, 143)
        Me.btnsp_select.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsp_select.Name = "btnsp_select"
        Me.btnsp_select.Size = New System.Drawing.Size(75, 30)
        Me.btnsp_select.TabIndex = 87
        Me.btnsp_select.Text = "&A 添加商品"
        Me.btnsp_select.UseVisualStyleBackColor = True
        '
        'lbdjbh
        '
        Me.lbdjbh.AutoSize = True
        Me.lbdjbh.Location = New System.Drawing.Point(111, 91)
        Me.lbdjbh.Name = "lbdjbh"
        Me.lbdjbh.Size = New System.Drawing.Size(0, 12)
        Me.lbdjbh.TabIndex = 94
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.optpsmode_zt)
        Me.Panel1.Controls.Add(Me.optpsmode_ps)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(26, 398)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(997, 68)
        Me.Panel1.TabIndex = 95
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(130, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(269, 12)
        Me.Label22.TabIndex = 118
        Me.Label22.Text = "选取此项，客户下单时不可更改，只可到配送点取"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(549, 47)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(227, 12)
        Me.Label21.TabIndex = 117
        Me.Label21.Text = "2、自提方式【到提货地址提货，无费用】"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(549, 28)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(203, 12)
        Me.Label20.TabIndex = 116
        Me.Label20.Text = "1、快递方式【总费用会加上快递费】"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.optgmyq_all)
        Me.Panel4.Controls.Add(Me.optgwyq_zygx)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(26, 337)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(312, 28)
        Me.Panel4.TabIndex = 96
        '
        'optgmyq_all
        '
        Me.optgmyq_all.AutoSize = True
        Me.optgmyq_all.Location = New System.Drawing.Point(208, 6)
        Me.optgmyq_all.Name = "optgmyq_all"
        Me.optgmyq_all.Size = New System.Drawing.Size(71, 16)
        Me.optgmyq_all.TabIndex = 64
        Me.optgmyq_all.TabStop = True
        Me.optgmyq_all.Text = "全部购买"
        Me.optgmyq_all.UseVisualStyleBackColor = True
        '
        'optgwyq_zygx
        '
        Me.optgwyq_zygx.AutoSize = True
        Me.optgwyq_zygx.Checked = True
        Me.optgwyq_zygx.Location = New System.Drawing.Point(116, 6)
        Me.optgwyq_zygx.Name = "optgwyq_zygx"
        Me.optgwyq_zygx.Size = New System.Drawing.Size(71, 16)
        Me.optgwyq_zygx.TabIndex = 63
        Me.optgwyq_zygx.TabStop = True
        Me.optgwyq_zygx.Text = "自由勾选"
        Me.optgwyq_zygx.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "购买要求："
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.optgxzt_all)
        Me.Panel5.Controls.Add(Me.optgxzt_no)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Location = New System.Drawing.Point(26, 367)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(312, 28)
        Me.Panel5.TabIndex = 97
        '
        'optgxzt_all
        '
        Me.optgxzt_all.AutoSize = True
        Me.optgxzt_all.Location = New System.Drawing.Point(208, 6)
        Me.optgxzt_all.Name = "optgxzt_all"
        Me.optgxzt_all.Size = New System.Drawing.Size(71, 16)
        Me.optgxzt_all.TabIndex = 64
        Me.optgxzt_all.TabStop = True
        Me.optgxzt_all.Text = "全部勾选"
        Me.optgxzt_all.UseVisualStyleBackColor = True
        '
        'optgxzt_no
        '
        Me.optgxzt_no.AutoSize = True
        Me.optgxzt_no.Checked = True
        Me.optgxzt_no.Location = New System.Drawing.Point(116, 6)
        Me.optgxzt_no.Name = "optgxzt_no"
        Me.optgxzt_no.Size = New System.Drawing.Size(59, 16)
        Me.optgxzt_no.TabIndex = 63
        Me.optgxzt_no.TabStop = True
        Me.optgxzt_no.Text = "不勾选"
        Me.optgxzt_no.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "默认勾选状态："
        '
        'btnselect_thdz
        '
        Me.btnselect_thdz.AutoSize = True
        Me.btnselect_thdz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_thdz.Location = New System.Drawing.Point(993, 497)
        Me.btnselect_thdz.Name = "btnselect_thdz"
        Me.btnselect_thdz.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_thdz.TabIndex = 106
        Me.btnselect_thdz.Text = "选择"
        Me.btnselect_thdz.UseVisualStyleBackColor = True
        '
        'btnselect_thdh
        '
        Me.btnselect_thdh.AutoSize = True
        Me.btnselect_thdh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_thdh.Location = New System.Drawing.Point(993, 527)
        Me.btnselect_thdh.Name = "btnselect_thdh"
        Me.btnselect_thdh.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_thdh.TabIndex = 105
        Me.btnselect_thdh.Text = "选择"
        Me.btnselect_thdh.UseVisualStyleBackColor = True
        '
        'btnselect_thlxr
        '
        Me.btnselect_thlxr.AutoSize = True
        Me.btnselect_thlxr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_thlxr.Location = New System.Drawing.Point(993, 559)
        Me.btnselect_thlxr.Name = "btnselect_thlxr"
        Me.btnselect_thlxr.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_thlxr.TabIndex = 104
        Me.btnselect_thlxr.Text = "选择"
        Me.btnselect_thlxr.UseVisualStyleBackColor = True
        '
        'txtthlxr
        '
        Me.txtthlxr.Location = New System.Drawing.Point(620, 562)
        Me.txtthlxr.Name = "txtthlxr"
        Me.txtthlxr.Size = New System.Drawing.Size(367, 21)
        Me.txtthlxr.TabIndex = 103
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(546, 568)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 12)
        Me.Label12.TabIndex = 102
        Me.Label12.Text = "提货联系人："
        '
        'txtthdh
        '
        Me.txtthdh.Location = New System.Drawing.Point(620, 530)
        Me.txtthdh.Name = "txtthdh"
        Me.txtthdh.Size = New System.Drawing.Size(367, 21)
        Me.txtthdh.TabIndex = 101
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(546, 536)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 100
        Me.Label13.Text = "提货电话："
        '
        'txtthdz
        '
        Me.txtthdz.Location = New System.Drawing.Point(620, 500)
        Me.txtthdz.Name = "txtthdz"
        Me.txtthdz.Size = New System.Drawing.Size(367, 21)
        Me.txtthdz.TabIndex = 99
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(546, 506)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 98
        Me.Label14.Text = "提货地址："
        '
        'txtnj
        '
        Me.txtnj.Location = New System.Drawing.Point(110, 658)
        Me.txtnj.Name = "txtnj"
        Me.txtnj.Size = New System.Drawing.Size(879, 21)
        Me.txtnj.TabIndex = 107
        '
        'txtbj
        '
        Me.txtbj.Location = New System.Drawing.Point(110, 704)
        Me.txtbj.Name = "txtbj"
        Me.txtbj.Size = New System.Drawing.Size(879, 21)
        Me.txtbj.TabIndex = 108
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label15.Location = New System.Drawing.Point(110, 683)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(509, 12)
        Me.Label15.TabIndex = 109
        Me.Label15.Text = "年级： 多个年级以逗号为间隔,在客户手机端下单时进行选择 .   例:  一年级,二年级,三年级"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label16.Location = New System.Drawing.Point(107, 730)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(479, 12)
        Me.Label16.TabIndex = 110
        Me.Label16.Text = "班级： 多个班级以逗号为间隔,在客户手机端下单时进行选择 .   例:  1班,2班,3班,4班"
        '
        'btnselect_nj
        '
        Me.btnselect_nj.AutoSize = True
        Me.btnselect_nj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_nj.Location = New System.Drawing.Point(993, 655)
        Me.btnselect_nj.Name = "btnselect_nj"
        Me.btnselect_nj.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_nj.TabIndex = 111
        Me.btnselect_nj.Text = "选择"
        Me.btnselect_nj.UseVisualStyleBackColor = True
        '
        'btnselect_bj
        '
        Me.btnselect_bj.AutoSize = True
        Me.btnselect_bj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_bj.Location = New System.Drawing.Point(993, 702)
        Me.btnselect_bj.Name = "btnselect_bj"
        Me.btnselect_bj.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_bj.TabIndex = 112
        Me.btnselect_bj.Text = "选择"
        Me.btnselect_bj.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label17.Location = New System.Drawing.Point(108, 635)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(233, 12)
        Me.Label17.TabIndex = 113
        Me.Label17.Text = "手机端展开给客户查看，客户不可输入修改"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label18.Location = New System.Drawing.Point(105, 795)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(377, 12)
        Me.Label18.TabIndex = 114
        Me.Label18.Text = "只有在此时间范围内,客户扫码进入可以下单, 超出了则不可以再下单."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(560, 476)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 12)
        Me.Label19.TabIndex = 115
        Me.Label19.Text = "快递费："
        '
        'nudyf
        '
        Me.nudyf.DecimalPlaces = 2
        Me.nudyf.Location = New System.Drawing.Point(619, 471)
        Me.nudyf.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudyf.Name = "nudyf"
        Me.nudyf.Size = New System.Drawing.Size(71, 21)
        Me.nudyf.TabIndex = 116
        Me.nudyf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudyf.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'btnselect_pslxr
        '
        Me.btnselect_pslxr.AutoSize = True
        Me.btnselect_pslxr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_pslxr.Location = New System.Drawing.Point(479, 530)
        Me.btnselect_pslxr.Name = "btnselect_pslxr"
        Me.btnselect_pslxr.Size = New System.Drawing.Size(42, 25)
        Me.btnselect_pslxr.TabIndex = 119
        Me.btnselect_pslxr.Text = "选择"
        Me.btnselect_pslxr.UseVisualStyleBackColor = True
        '
        'txtpslxr
        '
        Me.txtpslxr.Location = New System.Drawing.Point(110, 533)
        Me.txtpslxr.Name = "txtpslxr"
        Me.txtpslxr.Size = New System.Drawing.Size(367, 21)
        Me.txtpslxr.TabIndex = 118
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(38, 539)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 120
        Me.Label24.Text = "配送联系人："
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(38, 91)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 12)
        Me.Label23.TabIndex = 121
        Me.Label23.Text = "书单单号："
        '
        'txtpssj
        '
        Me.txtpssj.Location = New System.Drawing.Point(110, 564)
        Me.txtpssj.Name = "txtpssj"
        Me.txtpssj.Size = New System.Drawing.Size(367, 21)
        Me.txtpssj.TabIndex = 122
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(38, 570)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 12)
        Me.Label25.TabIndex = 123
        Me.Label25.Text = "配送时间："
        '
        'txtbz
        '
        Me.txtbz.Location = New System.Drawing.Point(109, 815)
        Me.txtbz.MaxLength = 255
        Me.txtbz.Multiline = True
        Me.txtbz.Name = "txtbz"
        Me.txtbz.Size = New System.Drawing.Size(877, 50)
        Me.txtbz.TabIndex = 125
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(38, 821)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 12)
        Me.Label26.TabIndex = 124
        Me.Label26.Text = "书单说明："
        '
        'btncreat_ewm
        '
        Me.btncreat_ewm.AutoSize = True
        Me.btncreat_ewm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreat_ewm.Location = New System.Drawing.Point(331, 82)
        Me.btncreat_ewm.Name = "btncreat_ewm"
        Me.btncreat_ewm.Size = New System.Drawing.Size(99, 27)
        Me.btncreat_ewm.TabIndex = 126
        Me.btncreat_ewm.Text = "生成书单二维码"
        Me.btncreat_ewm.UseVisualStyleBackColor = True
        '
        'cmbStoreName
        '
        Me.cmbStoreName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(605, 345)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(153, 20)
        Me.cmbStoreName.TabIndex = 720
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(502, 352)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 12)
        Me.Label28.TabIndex = 723
        Me.Label28.Text = "出货的门店名称:"
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(605, 373)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(153, 20)
        Me.cmbck.TabIndex = 721
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(562, 379)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 12)
        Me.Label29.TabIndex = 722
        Me.Label29.Text = "仓库:"
        '
        'frmset_hyxcx_sd_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1059, 854)
        Me.Controls.Add(Me.cmbStoreName)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.cmbck)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.btncreat_ewm)
        Me.Controls.Add(Me.txtbz)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtpssj)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtpslxr)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btnselect_pslxr)
        Me.Controls.Add(Me.nudyf)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btnselect_bj)
        Me.Controls.Add(Me.btnselect_nj)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtbj)
        Me.Controls.Add(Me.txtnj)
        Me.Controls.Add(Me.btnselect_thdz)
        Me.Controls.Add(Me.btnselect_thdh)
        Me.Controls.Add(Me.btnselect_thlxr)
        Me.Controls.Add(Me.txtthlxr)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtthdh)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtthdz)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbdjbh)
        Me.Controls.Add(Me.btndgv_move_up)
        Me.Controls.Add(Me.btndgv_move_down)
        Me.Controls.Add(Me.BtnDgvSet)
        Me.Controls.Add(Me.BtnPrn)
        Me.Controls.Add(Me.btncls)
        Me.Controls.Add(Me.btndel)
        Me.Controls.Add(Me.btnsp_select)
        Me.Controls.Add(Me.btnselect_psdh)
        Me.Controls.Add(Me.btnselect_psdz)
        Me.Controls.Add(Me.btnselect_xx)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dtphd_end_rq)
        Me.Controls.Add(Me.dtphd_start_rq)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtxx)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtpsdz)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtpsdh)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.txtsdmc)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panmain)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmset_hyxcx_sd_info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "书单详情"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.nudyf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents txtsdmc As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optpsmode_ps As System.Windows.Forms.RadioButton
    Friend WithEvents optpsmode_zt As System.Windows.Forms.RadioButton
    Friend WithEvents txtpsdh As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtpsdz As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtxx As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtphd_start_rq As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtphd_end_rq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnselect_xx As System.Windows.Forms.Button
    Friend WithEvents btnselect_psdz As System.Windows.Forms.Button
    Friend WithEvents btnselect_psdh As System.Windows.Forms.Button
    Friend WithEvents btndgv_move_up As System.Windows.Forms.Button
    Friend WithEvents btndgv_move_down As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents btnsp_select As System.Windows.Forms.Button
    Friend WithEvents lbdjbh As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents optgmyq_all As System.Windows.Forms.RadioButton
    Friend WithEvents optgwyq_zygx As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents optgxzt_all As System.Windows.Forms.RadioButton
    Friend WithEvents optgxzt_no As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnselect_thdz As System.Windows.Forms.Button
    Friend WithEvents btnselect_thdh As System.Windows.Forms.Button
    Friend WithEvents btnselect_thlxr As System.Windows.Forms.Button
    Friend WithEvents txtthlxr As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtthdh As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtthdz As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtnj As System.Windows.Forms.TextBox
    Friend WithEvents txtbj As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnselect_nj As System.Windows.Forms.Button
    Friend WithEvents btnselect_bj As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nudyf As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnselect_pslxr As System.Windows.Forms.Button
    Friend WithEvents txtpslxr As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtpssj As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtbz As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btncreat_ewm As System.Windows.Forms.Button
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
