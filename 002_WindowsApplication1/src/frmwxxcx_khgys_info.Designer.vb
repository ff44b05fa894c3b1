<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmwxxcx_khgys_info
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
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Optsplb = New System.Windows.Forms.RadioButton()
        Me.Optall = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectsplb = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.optzhtype_gys = New System.Windows.Forms.RadioButton()
        Me.optzhtype_kh = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtzh = New System.Windows.Forms.TextBox()
        Me.txtpwd = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtnc = New System.Windows.Forms.TextBox()
        Me.chkkh_newadd_pfdj_flag = New System.Windows.Forms.CheckBox()
        Me.chkkh_look_pfdj_flag = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkgys_look_sp_items_kcsl = New System.Windows.Forms.CheckBox()
        Me.chkgys_look_sp_items_zhjhsj = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.nudkh_look_pfdj_days = New System.Windows.Forms.NumericUpDown()
        Me.Optwsclb = New System.Windows.Forms.RadioButton()
        Me.btnsale_selectallqtsx = New System.Windows.Forms.Button()
        Me.dgvqtsx = New System.Windows.Forms.DataGridView()
        Me.Uc_kh1 = New WindowsApplication1.Uc_kh()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkgys_look_sp_items_salenum = New System.Windows.Forms.CheckBox()
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys()
        Me.chkStop_Flag = New System.Windows.Forms.CheckBox()
        Me.dtpyxq_end = New System.Windows.Forms.DateTimePicker()
        Me.dtpyxq_start = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.optYxq_Flag_no = New System.Windows.Forms.RadioButton()
        Me.optYxq_Flag_yes = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.nudgys_salenum_days = New System.Windows.Forms.NumericUpDown()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panmain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudkh_look_pfdj_days, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvqtsx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.nudgys_salenum_days, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label63.Location = New System.Drawing.Point(351, 137)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(515, 12)
        Me.Label63.TabIndex = 820
        Me.Label63.Text = "登录的帐号：是唯一的,不可以重复，不可以与员工信息里的帐号重复、不可以与会员卡号重复。"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label62.Location = New System.Drawing.Point(31, 88)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(473, 12)
        Me.Label62.TabIndex = 819
        Me.Label62.Text = "客户单据上传后不可以更改，在【微信小程序传入待处理单据】窗口可以查看并接收处理"
        '
        'Optsplb
        '
        Me.Optsplb.AutoSize = True
        Me.Optsplb.Location = New System.Drawing.Point(33, 154)
        Me.Optsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optsplb.Name = "Optsplb"
        Me.Optsplb.Size = New System.Drawing.Size(155, 16)
        Me.Optsplb.TabIndex = 818
        Me.Optsplb.Text = "指定部分【商品的分类】"
        Me.Optsplb.UseVisualStyleBackColor = True
        '
        'Optall
        '
        Me.Optall.AutoSize = True
        Me.Optall.Checked = True
        Me.Optall.Location = New System.Drawing.Point(33, 134)
        Me.Optall.Margin = New System.Windows.Forms.Padding(2)
        Me.Optall.Name = "Optall"
        Me.Optall.Size = New System.Drawing.Size(71, 16)
        Me.Optall.TabIndex = 817
        Me.Optall.TabStop = True
        Me.Optall.Text = "所有商品"
        Me.Optall.UseVisualStyleBackColor = True
        '
        'btnsale_selectsplb
        '
        Me.btnsale_selectsplb.AutoSize = True
        Me.btnsale_selectsplb.Location = New System.Drawing.Point(54, 174)
        Me.btnsale_selectsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectsplb.Name = "btnsale_selectsplb"
        Me.btnsale_selectsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectsplb.TabIndex = 816
        Me.btnsale_selectsplb.Text = "选择类别"
        Me.btnsale_selectsplb.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(54, 201)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.Size = New System.Drawing.Size(193, 191)
        Me.dgv.TabIndex = 815
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(11, 114)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(221, 12)
        Me.Label60.TabIndex = 814
        Me.Label60.Text = "允许客户做批销业务单选取购买的商品："
        '
        'optzhtype_gys
        '
        Me.optzhtype_gys.AutoSize = True
        Me.optzhtype_gys.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optzhtype_gys.Location = New System.Drawing.Point(687, 254)
        Me.optzhtype_gys.Margin = New System.Windows.Forms.Padding(2)
        Me.optzhtype_gys.Name = "optzhtype_gys"
        Me.optzhtype_gys.Size = New System.Drawing.Size(62, 16)
        Me.optzhtype_gys.TabIndex = 822
        Me.optzhtype_gys.Text = "供应商"
        Me.optzhtype_gys.UseVisualStyleBackColor = True
        '
        'optzhtype_kh
        '
        Me.optzhtype_kh.AutoSize = True
        Me.optzhtype_kh.Checked = True
        Me.optzhtype_kh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optzhtype_kh.Location = New System.Drawing.Point(162, 253)
        Me.optzhtype_kh.Margin = New System.Windows.Forms.Padding(2)
        Me.optzhtype_kh.Name = "optzhtype_kh"
        Me.optzhtype_kh.Size = New System.Drawing.Size(49, 16)
        Me.optzhtype_kh.TabIndex = 821
        Me.optzhtype_kh.TabStop = True
        Me.optzhtype_kh.Text = "客户"
        Me.optzhtype_kh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(90, 255)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 823
        Me.Label1.Text = "身份类型："
        '
        'txtzh
        '
        Me.txtzh.Location = New System.Drawing.Point(159, 103)
        Me.txtzh.Name = "txtzh"
        Me.txtzh.Size = New System.Drawing.Size(172, 21)
        Me.txtzh.TabIndex = 824
        '
        'txtpwd
        '
        Me.txtpwd.Location = New System.Drawing.Point(159, 134)
        Me.txtpwd.Name = "txtpwd"
        Me.txtpwd.Size = New System.Drawing.Size(172, 21)
        Me.txtpwd.TabIndex = 825
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 826
        Me.Label2.Text = "登录的帐号："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(78, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 827
        Me.Label3.Text = "登录的密码："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 12)
        Me.Label4.TabIndex = 828
        Me.Label4.Text = "在手机上显示的呢称："
        '
        'txtnc
        '
        Me.txtnc.Location = New System.Drawing.Point(159, 166)
        Me.txtnc.Name = "txtnc"
        Me.txtnc.Size = New System.Drawing.Size(172, 21)
        Me.txtnc.TabIndex = 829
        '
        'chkkh_newadd_pfdj_flag
        '
        Me.chkkh_newadd_pfdj_flag.AutoSize = True
        Me.chkkh_newadd_pfdj_flag.Location = New System.Drawing.Point(13, 67)
        Me.chkkh_newadd_pfdj_flag.Name = "chkkh_newadd_pfdj_flag"
        Me.chkkh_newadd_pfdj_flag.Size = New System.Drawing.Size(108, 16)
        Me.chkkh_newadd_pfdj_flag.TabIndex = 831
        Me.chkkh_newadd_pfdj_flag.Text = "允许录入批销单"
        Me.chkkh_newadd_pfdj_flag.UseVisualStyleBackColor = True
        '
        'chkkh_look_pfdj_flag
        '
        Me.chkkh_look_pfdj_flag.AutoSize = True
        Me.chkkh_look_pfdj_flag.Location = New System.Drawing.Point(13, 42)
        Me.chkkh_look_pfdj_flag.Name = "chkkh_look_pfdj_flag"
        Me.chkkh_look_pfdj_flag.Size = New System.Drawing.Size(432, 16)
        Me.chkkh_look_pfdj_flag.TabIndex = 832
        Me.chkkh_look_pfdj_flag.Text = "允许查看客户自己的批发销售历史单据，可查看最近日期内的报表（天数）："
        Me.chkkh_look_pfdj_flag.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(317, 12)
        Me.Label5.TabIndex = 835
        Me.Label5.Text = "只允许查看【商品档案】中供应商的值是当前供应商的商品"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 12)
        Me.Label6.TabIndex = 836
        Me.Label6.Text = "允许查看到的信息："
        '
        'chkgys_look_sp_items_kcsl
        '
        Me.chkgys_look_sp_items_kcsl.AutoSize = True
        Me.chkgys_look_sp_items_kcsl.Location = New System.Drawing.Point(59, 193)
        Me.chkgys_look_sp_items_kcsl.Name = "chkgys_look_sp_items_kcsl"
        Me.chkgys_look_sp_items_kcsl.Size = New System.Drawing.Size(198, 16)
        Me.chkgys_look_sp_items_kcsl.TabIndex = 837
        Me.chkgys_look_sp_items_kcsl.Text = "库存数量【所有门店的总库存数]"
        Me.chkgys_look_sp_items_kcsl.UseVisualStyleBackColor = True
        '
        'chkgys_look_sp_items_zhjhsj
        '
        Me.chkgys_look_sp_items_zhjhsj.AutoSize = True
        Me.chkgys_look_sp_items_zhjhsj.Location = New System.Drawing.Point(59, 220)
        Me.chkgys_look_sp_items_zhjhsj.Name = "chkgys_look_sp_items_zhjhsj"
        Me.chkgys_look_sp_items_zhjhsj.Size = New System.Drawing.Size(96, 16)
        Me.chkgys_look_sp_items_zhjhsj.TabIndex = 838
        Me.chkgys_look_sp_items_zhjhsj.Text = "最后进货时间"
        Me.chkgys_look_sp_items_zhjhsj.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.Location = New System.Drawing.Point(765, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(173, 12)
        Me.Label7.TabIndex = 839
        Me.Label7.Text = "仅限于查看自已供货的商品信息"
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1053, 40)
        Me.Panmain.TabIndex = 840
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(399, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微信商家小程序--客户、供应商 登录设置"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(57, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 841
        Me.Label8.Text = "商品编号"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(57, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 842
        Me.Label9.Text = "条形码"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(57, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 845
        Me.Label10.Text = "商品名称"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(57, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 846
        Me.Label11.Text = "规格型号"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(57, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 847
        Me.Label12.Text = "单位"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.nudkh_look_pfdj_days)
        Me.Panel1.Controls.Add(Me.Optwsclb)
        Me.Panel1.Controls.Add(Me.btnsale_selectallqtsx)
        Me.Panel1.Controls.Add(Me.dgvqtsx)
        Me.Panel1.Controls.Add(Me.Uc_kh1)
        Me.Panel1.Controls.Add(Me.chkkh_look_pfdj_flag)
        Me.Panel1.Controls.Add(Me.chkkh_newadd_pfdj_flag)
        Me.Panel1.Controls.Add(Me.Label62)
        Me.Panel1.Controls.Add(Me.Optsplb)
        Me.Panel1.Controls.Add(Me.Optall)
        Me.Panel1.Controls.Add(Me.btnsale_selectsplb)
        Me.Panel1.Controls.Add(Me.dgv)
        Me.Panel1.Controls.Add(Me.Label60)
        Me.Panel1.Location = New System.Drawing.Point(162, 272)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(519, 455)
        Me.Panel1.TabIndex = 848
        '
        'nudkh_look_pfdj_days
        '
        Me.nudkh_look_pfdj_days.Location = New System.Drawing.Point(451, 38)
        Me.nudkh_look_pfdj_days.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudkh_look_pfdj_days.Name = "nudkh_look_pfdj_days"
        Me.nudkh_look_pfdj_days.Size = New System.Drawing.Size(59, 21)
        Me.nudkh_look_pfdj_days.TabIndex = 836
        Me.nudkh_look_pfdj_days.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudkh_look_pfdj_days.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'Optwsclb
        '
        Me.Optwsclb.AutoSize = True
        Me.Optwsclb.Location = New System.Drawing.Point(256, 158)
        Me.Optwsclb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optwsclb.Name = "Optwsclb"
        Me.Optwsclb.Size = New System.Drawing.Size(191, 16)
        Me.Optwsclb.TabIndex = 844
        Me.Optwsclb.Text = "指定部分【商品的微商城分类】"
        Me.Optwsclb.UseVisualStyleBackColor = True
        '
        'btnsale_selectallqtsx
        '
        Me.btnsale_selectallqtsx.AutoSize = True
        Me.btnsale_selectallqtsx.Location = New System.Drawing.Point(277, 178)
        Me.btnsale_selectallqtsx.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectallqtsx.Name = "btnsale_selectallqtsx"
        Me.btnsale_selectallqtsx.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectallqtsx.TabIndex = 843
        Me.btnsale_selectallqtsx.Text = "选择类别"
        Me.btnsale_selectallqtsx.UseVisualStyleBackColor = True
        '
        'dgvqtsx
        '
        Me.dgvqtsx.AllowUserToAddRows = False
        Me.dgvqtsx.AllowUserToDeleteRows = False
        Me.dgvqtsx.AllowUserToResizeRows = False
        Me.dgvqtsx.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvqtsx.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvqtsx.Location = New System.Drawing.Point(277, 204)
        Me.dgvqtsx.Name = "dgvqtsx"
        Me.dgvqtsx.ReadOnly = True
        Me.dgvqtsx.RowHeadersVisible = False
        Me.dgvqtsx.RowTemplate.Height = 23
        Me.dgvqtsx.Size = New System.Drawing.Size(193, 188)
        Me.dgvqtsx.TabIndex = 842
        '
        'Uc_kh1
        '
        Me.Uc_kh1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_kh1.Location = New System.Drawing.Point(9, 6)
        Me.Uc_kh1.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_kh1.Name = "Uc_kh1"
        Me.Uc_kh1.Size = New System.Drawing.Size(248, 27)
        Me.Uc_kh1.TabIndex = 833
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.nudgys_salenum_days)
        Me.Panel2.Controls.Add(Me.chkgys_look_sp_items_salenum)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.chkgys_look_sp_items_zhjhsj)
        Me.Panel2.Controls.Add(Me.chkgys_look_sp_items_kcsl)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Uc_Gys1)
        Me.Panel2.Location = New System.Drawing.Point(688, 273)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(343, 454)
        Me.Panel2.TabIndex = 849
        '
        'chkgys_look_sp_items_salenum
        '
        Me.chkgys_look_sp_items_salenum.AutoSize = True
        Me.chkgys_look_sp_items_salenum.Location = New System.Drawing.Point(59, 247)
        Me.chkgys_look_sp_items_salenum.Name = "chkgys_look_sp_items_salenum"
        Me.chkgys_look_sp_items_salenum.Size = New System.Drawing.Size(216, 16)
        Me.chkgys_look_sp_items_salenum.TabIndex = 848
        Me.chkgys_look_sp_items_salenum.Text = "商品在最近              天的销量"
        Me.chkgys_look_sp_items_salenum.UseVisualStyleBackColor = True
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(9, 5)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(269, 24)
        Me.Uc_Gys1.TabIndex = 834
        '
        'chkStop_Flag
        '
        Me.chkStop_Flag.AutoSize = True
        Me.chkStop_Flag.ForeColor = System.Drawing.Color.Red
        Me.chkStop_Flag.Location = New System.Drawing.Point(353, 108)
        Me.chkStop_Flag.Name = "chkStop_Flag"
        Me.chkStop_Flag.Size = New System.Drawing.Size(48, 16)
        Me.chkStop_Flag.TabIndex = 850
        Me.chkStop_Flag.Text = "停用"
        Me.chkStop_Flag.UseVisualStyleBackColor = True
        '
        'dtpyxq_end
        '
        Me.dtpyxq_end.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpyxq_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpyxq_end.Location = New System.Drawing.Point(341, 21)
        Me.dtpyxq_end.Name = "dtpyxq_end"
        Me.dtpyxq_end.Size = New System.Drawing.Size(172, 21)
        Me.dtpyxq_end.TabIndex = 853
        '
        'dtpyxq_start
        '
        Me.dtpyxq_start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpyxq_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpyxq_start.Location = New System.Drawing.Point(133, 21)
        Me.dtpyxq_start.Name = "dtpyxq_start"
        Me.dtpyxq_start.Size = New System.Drawing.Size(172, 21)
        Me.dtpyxq_start.TabIndex = 852
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(316, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 854
        Me.Label13.Text = "到"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(54, 205)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(101, 12)
        Me.Label14.TabIndex = 855
        Me.Label14.Text = "登录时间有效期："
        '
        'optYxq_Flag_no
        '
        Me.optYxq_Flag_no.AutoSize = True
        Me.optYxq_Flag_no.Checked = True
        Me.optYxq_Flag_no.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optYxq_Flag_no.Location = New System.Drawing.Point(9, 5)
        Me.optYxq_Flag_no.Margin = New System.Windows.Forms.Padding(2)
        Me.optYxq_Flag_no.Name = "optYxq_Flag_no"
        Me.optYxq_Flag_no.Size = New System.Drawing.Size(71, 16)
        Me.optYxq_Flag_no.TabIndex = 856
        Me.optYxq_Flag_no.TabStop = True
        Me.optYxq_Flag_no.Text = "永不过期"
        Me.optYxq_Flag_no.UseVisualStyleBackColor = True
        '
        'optYxq_Flag_yes
        '
        Me.optYxq_Flag_yes.AutoSize = True
        Me.optYxq_Flag_yes.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optYxq_Flag_yes.Location = New System.Drawing.Point(9, 25)
        Me.optYxq_Flag_yes.Margin = New System.Windows.Forms.Padding(2)
        Me.optYxq_Flag_yes.Name = "optYxq_Flag_yes"
        Me.optYxq_Flag_yes.Size = New System.Drawing.Size(119, 16)
        Me.optYxq_Flag_yes.TabIndex = 857
        Me.optYxq_Flag_yes.Text = "登录时间有效期："
        Me.optYxq_Flag_yes.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optYxq_Flag_yes)
        Me.Panel3.Controls.Add(Me.optYxq_Flag_no)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.dtpyxq_end)
        Me.Panel3.Controls.Add(Me.dtpyxq_start)
        Me.Panel3.Location = New System.Drawing.Point(153, 197)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(527, 47)
        Me.Panel3.TabIndex = 858
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel4)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1053, 49)
        Me.Pan_btn.TabIndex = 859
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Btnclose)
        Me.Panel4.Controls.Add(Me.btnsave)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel4.Size = New System.Drawing.Size(766, 45)
        Me.Panel4.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(79, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 35)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(4, 5)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 35)
        Me.btnsave.TabIndex = 7
        Me.btnsave.Text = "&S 保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Location = New System.Drawing.Point(351, 162)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(629, 12)
        Me.Label16.TabIndex = 860
        Me.Label16.Text = "要对每一位需要登录操作的客户（供应商）创建登录帐号。没有创建的客户（供应商）是不可以登录使用商家小程序的"
        '
        'nudgys_salenum_days
        '
        Me.nudgys_salenum_days.Location = New System.Drawing.Point(150, 242)
        Me.nudgys_salenum_days.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudgys_salenum_days.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudgys_salenum_days.Name = "nudgys_salenum_days"
        Me.nudgys_salenum_days.Size = New System.Drawing.Size(59, 21)
        Me.nudgys_salenum_days.TabIndex = 849
        Me.nudgys_salenum_days.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudgys_salenum_days.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'frmwxxcx_khgys_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1053, 739)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkStop_Flag)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panmain)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtnc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtpwd)
        Me.Controls.Add(Me.txtzh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optzhtype_gys)
        Me.Controls.Add(Me.optzhtype_kh)
        Me.Controls.Add(Me.Label63)
        Me.Name = "frmwxxcx_khgys_info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "微信商家小程序--客户、供应商 登录设置"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudkh_look_pfdj_days, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvqtsx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.nudgys_salenum_days, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Optsplb As System.Windows.Forms.RadioButton
    Friend WithEvents Optall As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectsplb As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents optzhtype_gys As System.Windows.Forms.RadioButton
    Friend WithEvents optzhtype_kh As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtzh As System.Windows.Forms.TextBox
    Friend WithEvents txtpwd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtnc As System.Windows.Forms.TextBox
    Friend WithEvents chkkh_newadd_pfdj_flag As System.Windows.Forms.CheckBox
    Friend WithEvents chkkh_look_pfdj_flag As System.Windows.Forms.CheckBox
    Friend WithEvents Uc_kh1 As Uc_kh
    Friend WithEvents Uc_Gys1 As Uc_Gys
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkgys_look_sp_items_kcsl As System.Windows.Forms.CheckBox
    Friend WithEvents chkgys_look_sp_items_zhjhsj As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkStop_Flag As System.Windows.Forms.CheckBox
    Friend WithEvents dtpyxq_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpyxq_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents optYxq_Flag_no As System.Windows.Forms.RadioButton
    Friend WithEvents optYxq_Flag_yes As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents nudkh_look_pfdj_days As System.Windows.Forms.NumericUpDown
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Optwsclb As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectallqtsx As System.Windows.Forms.Button
    Friend WithEvents dgvqtsx As System.Windows.Forms.DataGridView
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkgys_look_sp_items_salenum As System.Windows.Forms.CheckBox
    Friend WithEvents nudgys_salenum_days As System.Windows.Forms.NumericUpDown
End Class
