<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_onlinesp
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
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.optkcsl_check_yes = New System.Windows.Forms.RadioButton()
        Me.optkcsl_check_no = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.optdisp_lbname_wsclb = New System.Windows.Forms.RadioButton()
        Me.optdisp_lbname_splb = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optdisp_kcbz_get_kcsl_ck = New System.Windows.Forms.RadioButton()
        Me.optdisp_kcbz_get_kcsl_all = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.optkcsl_disp_no = New System.Windows.Forms.RadioButton()
        Me.optkcsl_disp_yes = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.optkcbz_no_disp_fkc = New System.Windows.Forms.RadioButton()
        Me.optkcbz_no_disp_lkc = New System.Windows.Forms.RadioButton()
        Me.optkcbz_no_disp_fkclkc = New System.Windows.Forms.RadioButton()
        Me.optkcbz_disp_all = New System.Windows.Forms.RadioButton()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Lbck = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btndgv_move_up = New System.Windows.Forms.Button()
        Me.btndgv_move_down = New System.Windows.Forms.Button()
        Me.optset = New System.Windows.Forms.RadioButton()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.optall = New System.Windows.Forms.RadioButton()
        Me.btncls = New System.Windows.Forms.Button()
        Me.btndel = New System.Windows.Forms.Button()
        Me.btnsp_select = New System.Windows.Forms.Button()
        Me.btnsp_in = New System.Windows.Forms.Button()
        Me.从盘点单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从批发单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从进货单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.从Excel文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从报损单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从报溢单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从转仓单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从调拨单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从txt文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Panel1)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.cmbck)
        Me.Panel4.Controls.Add(Me.Lbck)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.btndgv_move_up)
        Me.Panel4.Controls.Add(Me.btndgv_move_down)
        Me.Panel4.Controls.Add(Me.optset)
        Me.Panel4.Controls.Add(Me.BtnDgvSet)
        Me.Panel4.Controls.Add(Me.BtnPrn)
        Me.Panel4.Controls.Add(Me.optall)
        Me.Panel4.Controls.Add(Me.btncls)
        Me.Panel4.Controls.Add(Me.btndel)
        Me.Panel4.Controls.Add(Me.btnsp_select)
        Me.Panel4.Controls.Add(Me.btnsp_in)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 79)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(895, 367)
        Me.Panel4.TabIndex = 50
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.optkcsl_check_yes)
        Me.Panel7.Controls.Add(Me.optkcsl_check_no)
        Me.Panel7.Location = New System.Drawing.Point(320, 151)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(427, 24)
        Me.Panel7.TabIndex = 683
        '
        'optkcsl_check_yes
        '
        Me.optkcsl_check_yes.AutoSize = True
        Me.optkcsl_check_yes.Checked = True
        Me.optkcsl_check_yes.Location = New System.Drawing.Point(177, 3)
        Me.optkcsl_check_yes.Name = "optkcsl_check_yes"
        Me.optkcsl_check_yes.Size = New System.Drawing.Size(179, 16)
        Me.optkcsl_check_yes.TabIndex = 1
        Me.optkcsl_check_yes.TabStop = True
        Me.optkcsl_check_yes.Text = "检查，低于库存数不可以下单"
        Me.optkcsl_check_yes.UseVisualStyleBackColor = True
        '
        'optkcsl_check_no
        '
        Me.optkcsl_check_no.AutoSize = True
        Me.optkcsl_check_no.Location = New System.Drawing.Point(6, 3)
        Me.optkcsl_check_no.Name = "optkcsl_check_no"
        Me.optkcsl_check_no.Size = New System.Drawing.Size(143, 16)
        Me.optkcsl_check_no.TabIndex = 0
        Me.optkcsl_check_no.Text = "不检查，全部允许下单"
        Me.optkcsl_check_no.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 157)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(269, 12)
        Me.Label5.TabIndex = 682
        Me.Label5.Text = "客户支付前是否检查库存数（支付后扣减库存）："
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.optdisp_lbname_wsclb)
        Me.Panel8.Controls.Add(Me.optdisp_lbname_splb)
        Me.Panel8.Location = New System.Drawing.Point(185, 15)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(381, 30)
        Me.Panel8.TabIndex = 681
        '
        'optdisp_lbname_wsclb
        '
        Me.optdisp_lbname_wsclb.AutoSize = True
        Me.optdisp_lbname_wsclb.Location = New System.Drawing.Point(165, 7)
        Me.optdisp_lbname_wsclb.Name = "optdisp_lbname_wsclb"
        Me.optdisp_lbname_wsclb.Size = New System.Drawing.Size(179, 16)
        Me.optdisp_lbname_wsclb.TabIndex = 1
        Me.optdisp_lbname_wsclb.TabStop = True
        Me.optdisp_lbname_wsclb.Text = "商品档案里的【微商城分类】"
        Me.optdisp_lbname_wsclb.UseVisualStyleBackColor = True
        '
        'optdisp_lbname_splb
        '
        Me.optdisp_lbname_splb.AutoSize = True
        Me.optdisp_lbname_splb.Location = New System.Drawing.Point(6, 7)
        Me.optdisp_lbname_splb.Name = "optdisp_lbname_splb"
        Me.optdisp_lbname_splb.Size = New System.Drawing.Size(143, 16)
        Me.optdisp_lbname_splb.TabIndex = 0
        Me.optdisp_lbname_splb.TabStop = True
        Me.optdisp_lbname_splb.Text = "商品档案里的【类别】"
        Me.optdisp_lbname_splb.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 12)
        Me.Label4.TabIndex = 680
        Me.Label4.Text = "微商城里显示的商品分类:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(42, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 12)
        Me.Label3.TabIndex = 666
        Me.Label3.Text = "展示商品的条件："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 12)
        Me.Label2.TabIndex = 665
        Me.Label2.Text = "库存数的取值（用来下面的判断数值）："
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optdisp_kcbz_get_kcsl_ck)
        Me.Panel1.Controls.Add(Me.optdisp_kcbz_get_kcsl_all)
        Me.Panel1.Location = New System.Drawing.Point(320, 118)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(427, 24)
        Me.Panel1.TabIndex = 1
        '
        'optdisp_kcbz_get_kcsl_ck
        '
        Me.optdisp_kcbz_get_kcsl_ck.AutoSize = True
        Me.optdisp_kcbz_get_kcsl_ck.Checked = True
        Me.optdisp_kcbz_get_kcsl_ck.Location = New System.Drawing.Point(177, 3)
        Me.optdisp_kcbz_get_kcsl_ck.Name = "optdisp_kcbz_get_kcsl_ck"
        Me.optdisp_kcbz_get_kcsl_ck.Size = New System.Drawing.Size(155, 16)
        Me.optdisp_kcbz_get_kcsl_ck.TabIndex = 1
        Me.optdisp_kcbz_get_kcsl_ck.TabStop = True
        Me.optdisp_kcbz_get_kcsl_ck.Text = "销售出货仓库里的库存数"
        Me.optdisp_kcbz_get_kcsl_ck.UseVisualStyleBackColor = True
        '
        'optdisp_kcbz_get_kcsl_all
        '
        Me.optdisp_kcbz_get_kcsl_all.AutoSize = True
        Me.optdisp_kcbz_get_kcsl_all.Location = New System.Drawing.Point(6, 3)
        Me.optdisp_kcbz_get_kcsl_all.Name = "optdisp_kcbz_get_kcsl_all"
        Me.optdisp_kcbz_get_kcsl_all.Size = New System.Drawing.Size(155, 16)
        Me.optdisp_kcbz_get_kcsl_all.TabIndex = 0
        Me.optdisp_kcbz_get_kcsl_all.Text = "所有门店仓库的总库存数"
        Me.optdisp_kcbz_get_kcsl_all.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 258)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 12)
        Me.Label1.TabIndex = 663
        Me.Label1.Text = "微商城中可以销售的商品:"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.optkcsl_disp_no)
        Me.Panel5.Controls.Add(Me.optkcsl_disp_yes)
        Me.Panel5.Location = New System.Drawing.Point(381, 216)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(381, 30)
        Me.Panel5.TabIndex = 3
        '
        'optkcsl_disp_no
        '
        Me.optkcsl_disp_no.AutoSize = True
        Me.optkcsl_disp_no.Location = New System.Drawing.Point(71, 7)
        Me.optkcsl_disp_no.Name = "optkcsl_disp_no"
        Me.optkcsl_disp_no.Size = New System.Drawing.Size(59, 16)
        Me.optkcsl_disp_no.TabIndex = 1
        Me.optkcsl_disp_no.TabStop = True
        Me.optkcsl_disp_no.Text = "不显示"
        Me.optkcsl_disp_no.UseVisualStyleBackColor = True
        '
        'optkcsl_disp_yes
        '
        Me.optkcsl_disp_yes.AutoSize = True
        Me.optkcsl_disp_yes.Location = New System.Drawing.Point(6, 7)
        Me.optkcsl_disp_yes.Name = "optkcsl_disp_yes"
        Me.optkcsl_disp_yes.Size = New System.Drawing.Size(47, 16)
        Me.optkcsl_disp_yes.TabIndex = 0
        Me.optkcsl_disp_yes.TabStop = True
        Me.optkcsl_disp_yes.Text = "显示"
        Me.optkcsl_disp_yes.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(42, 223)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(329, 12)
        Me.Label14.TabIndex = 661
        Me.Label14.Text = "是否在商城上显示商品的库存数（所有门店仓库的总库存）："
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.optkcbz_no_disp_fkc)
        Me.Panel6.Controls.Add(Me.optkcbz_no_disp_lkc)
        Me.Panel6.Controls.Add(Me.optkcbz_no_disp_fkclkc)
        Me.Panel6.Controls.Add(Me.optkcbz_disp_all)
        Me.Panel6.Location = New System.Drawing.Point(153, 184)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(657, 24)
        Me.Panel6.TabIndex = 2
        '
        'optkcbz_no_disp_fkc
        '
        Me.optkcbz_no_disp_fkc.AutoSize = True
        Me.optkcbz_no_disp_fkc.Location = New System.Drawing.Point(456, 4)
        Me.optkcbz_no_disp_fkc.Name = "optkcbz_no_disp_fkc"
        Me.optkcbz_no_disp_fkc.Size = New System.Drawing.Size(137, 16)
        Me.optkcbz_no_disp_fkc.TabIndex = 3
        Me.optkcbz_no_disp_fkc.TabStop = True
        Me.optkcbz_no_disp_fkc.Text = "库存数小于0的不展示"
        Me.optkcbz_no_disp_fkc.UseVisualStyleBackColor = True
        '
        'optkcbz_no_disp_lkc
        '
        Me.optkcbz_no_disp_lkc.AutoSize = True
        Me.optkcbz_no_disp_lkc.Location = New System.Drawing.Point(295, 4)
        Me.optkcbz_no_disp_lkc.Name = "optkcbz_no_disp_lkc"
        Me.optkcbz_no_disp_lkc.Size = New System.Drawing.Size(137, 16)
        Me.optkcbz_no_disp_lkc.TabIndex = 2
        Me.optkcbz_no_disp_lkc.TabStop = True
        Me.optkcbz_no_disp_lkc.Text = "库存数等于0的不展示"
        Me.optkcbz_no_disp_lkc.UseVisualStyleBackColor = True
        '
        'optkcbz_no_disp_fkclkc
        '
        Me.optkcbz_no_disp_fkclkc.AutoSize = True
        Me.optkcbz_no_disp_fkclkc.Location = New System.Drawing.Point(114, 4)
        Me.optkcbz_no_disp_fkclkc.Name = "optkcbz_no_disp_fkclkc"
        Me.optkcbz_no_disp_fkclkc.Size = New System.Drawing.Size(161, 16)
        Me.optkcbz_no_disp_fkclkc.TabIndex = 1
        Me.optkcbz_no_disp_fkclkc.TabStop = True
        Me.optkcbz_no_disp_fkclkc.Text = "库存数小于等于0的不展示"
        Me.optkcbz_no_disp_fkclkc.UseVisualStyleBackColor = True
        '
        'optkcbz_disp_all
        '
        Me.optkcbz_disp_all.AutoSize = True
        Me.optkcbz_disp_all.Location = New System.Drawing.Point(6, 4)
        Me.optkcbz_disp_all.Name = "optkcbz_disp_all"
        Me.optkcbz_disp_all.Size = New System.Drawing.Size(95, 16)
        Me.optkcbz_disp_all.TabIndex = 0
        Me.optkcbz_disp_all.TabStop = True
        Me.optkcbz_disp_all.Text = "展示所有商品"
        Me.optkcbz_disp_all.UseVisualStyleBackColor = True
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(416, 85)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(170, 20)
        Me.cmbck.TabIndex = 0
        '
        'Lbck
        '
        Me.Lbck.AutoSize = True
        Me.Lbck.Location = New System.Drawing.Point(42, 91)
        Me.Lbck.Name = "Lbck"
        Me.Lbck.Size = New System.Drawing.Size(365, 12)
        Me.Lbck.TabIndex = 658
        Me.Lbck.Text = "销售商品的出货仓库（扣减库存的仓库，销售额也计入这个门店）："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 12)
        Me.Label6.TabIndex = 656
        Me.Label6.Text = "商品库存设置:"
        '
        'btndgv_move_up
        '
        Me.btndgv_move_up.AutoSize = True
        Me.btndgv_move_up.Location = New System.Drawing.Point(248, 333)
        Me.btndgv_move_up.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_up.Name = "btndgv_move_up"
        Me.btndgv_move_up.Size = New System.Drawing.Size(68, 30)
        Me.btndgv_move_up.TabIndex = 8
        Me.btndgv_move_up.Text = "&U 上移"
        Me.btndgv_move_up.UseVisualStyleBackColor = True
        '
        'btndgv_move_down
        '
        Me.btndgv_move_down.AutoSize = True
        Me.btndgv_move_down.Location = New System.Drawing.Point(317, 333)
        Me.btndgv_move_down.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_down.Name = "btndgv_move_down"
        Me.btndgv_move_down.Size = New System.Drawing.Size(68, 30)
        Me.btndgv_move_down.TabIndex = 9
        Me.btndgv_move_down.Text = "&B 下移"
        Me.btndgv_move_down.UseVisualStyleBackColor = True
        '
        'optset
        '
        Me.optset.AutoSize = True
        Me.optset.Location = New System.Drawing.Point(41, 308)
        Me.optset.Name = "optset"
        Me.optset.Size = New System.Drawing.Size(179, 16)
        Me.optset.TabIndex = 5
        Me.optset.TabStop = True
        Me.optset.Text = "自定义商品清单【固定不变】"
        Me.optset.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(600, 333)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 13
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(524, 333)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(75, 30)
        Me.BtnPrn.TabIndex = 12
        Me.BtnPrn.Text = "&P 打印输出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'optall
        '
        Me.optall.AutoSize = True
        Me.optall.Checked = True
        Me.optall.Location = New System.Drawing.Point(41, 282)
        Me.optall.Name = "optall"
        Me.optall.Size = New System.Drawing.Size(71, 16)
        Me.optall.TabIndex = 4
        Me.optall.TabStop = True
        Me.optall.Text = "所有商品"
        Me.optall.UseVisualStyleBackColor = True
        '
        'btncls
        '
        Me.btncls.AutoSize = True
        Me.btncls.Location = New System.Drawing.Point(455, 333)
        Me.btncls.Margin = New System.Windows.Forms.Padding(2)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(68, 30)
        Me.btncls.TabIndex = 11
        Me.btncls.Text = "&C 清空"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.AutoSize = True
        Me.btndel.Location = New System.Drawing.Point(386, 333)
        Me.btndel.Margin = New System.Windows.Forms.Padding(2)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(68, 30)
        Me.btndel.TabIndex = 10
        Me.btndel.Text = "&D 删除行"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'btnsp_select
        '
        Me.btnsp_select.AutoSize = True
        Me.btnsp_select.Location = New System.Drawing.Point(60, 333)
        Me.btnsp_select.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsp_select.Name = "btnsp_select"
        Me.btnsp_select.Size = New System.Drawing.Size(75, 30)
        Me.btnsp_select.TabIndex = 6
        Me.btnsp_select.Text = "&A 添加商品"
        Me.btnsp_select.UseVisualStyleBackColor = True
        '
        'btnsp_in
        '
        Me.btnsp_in.AutoSize = True
        Me.btnsp_in.Location = New System.Drawing.Point(136, 333)
        Me.btnsp_in.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsp_in.Name = "btnsp_in"
        Me.btnsp_in.Size = New System.Drawing.Size(111, 30)
        Me.btnsp_in.TabIndex = 7
        Me.btnsp_in.Text = "&I 从单据导入商品"
        Me.btnsp_in.UseVisualStyleBackColor = True
        '
        '从盘点单导入ToolStripMenuItem
        '
        Me.从盘点单导入ToolStripMenuItem.Name = "从盘点单导入ToolStripMenuItem"
        Me.从盘点单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从盘点单导入ToolStripMenuItem.Text = "从盘点单导入"
        '
        '从批发单导入ToolStripMenuItem
        '
        Me.从批发单导入ToolStripMenuItem.Name = "从批发单导入ToolStripMenuItem"
        Me.从批发单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从批发单导入ToolStripMenuItem.Text = "从批发单导入"
        '
        '从进货单导入ToolStripMenuItem
        '
        Me.从进货单导入ToolStripMenuItem.Name = "从进货单导入ToolStripMenuItem"
        Me.从进货单导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从进货单导入ToolStripMenuItem.Text = "从进货单导入"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(162, 6)
        '
        '从Excel文件导入ToolStripMenuItem
        '
        Me.从Excel文件导入ToolStripMenuItem.Name = "从Excel文件导入ToolStripMenuItem"
        Me.从Excel文件导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从Excel文件导入ToolStripMenuItem.Text = "从Excel文件导入"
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
        '从txt文件导入ToolStripMenuItem
        '
        Me.从txt文件导入ToolStripMenuItem.Name = "从txt文件导入ToolStripMenuItem"
        Me.从txt文件导入ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.从txt文件导入ToolStripMenuItem.Text = "从txt文件导入"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.Btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel2.Size = New System.Drawing.Size(556, 40)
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
        Me.btnclose.Size = New System.Drawing.Size(75, 32)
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
        Me.Btnsave.Size = New System.Drawing.Size(75, 32)
        Me.Btnsave.TabIndex = 0
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 446)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(895, 132)
        Me.DGV.TabIndex = 48
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(895, 44)
        Me.Panel3.TabIndex = 49
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从txt文件导入ToolStripMenuItem, Me.从Excel文件导入ToolStripMenuItem, Me.ToolStripMenuItem2, Me.从进货单导入ToolStripMenuItem, Me.从批发单导入ToolStripMenuItem, Me.从盘点单导入ToolStripMenuItem, Me.从报损单导入ToolStripMenuItem, Me.从报溢单导入ToolStripMenuItem, Me.从转仓单导入ToolStripMenuItem, Me.从调拨单导入ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(166, 208)
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.White
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(895, 35)
        Me.Panmain.TabIndex = 51
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(303, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "定义可以在微商城里销售的商品"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(597, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(263, 12)
        Me.Label10.TabIndex = 727
        Me.Label10.Text = "订单的仓库信息,可以在订单生成后，再进行修改"
        '
        'frmset_hyxcx_onlinesp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(895, 578)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx_onlinesp"
        Me.Text = "frmset_hyxcx_onlinesp"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents optset As System.Windows.Forms.RadioButton
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents optall As System.Windows.Forms.RadioButton
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents btnsp_select As System.Windows.Forms.Button
    Friend WithEvents btnsp_in As System.Windows.Forms.Button
    Friend WithEvents 从盘点单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从批发单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从进货单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 从Excel文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从报损单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从报溢单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从转仓单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从调拨单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从txt文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btndgv_move_up As System.Windows.Forms.Button
    Friend WithEvents btndgv_move_down As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents optkcsl_disp_no As System.Windows.Forms.RadioButton
    Friend WithEvents optkcsl_disp_yes As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents optkcbz_no_disp_fkc As System.Windows.Forms.RadioButton
    Friend WithEvents optkcbz_no_disp_lkc As System.Windows.Forms.RadioButton
    Friend WithEvents optkcbz_no_disp_fkclkc As System.Windows.Forms.RadioButton
    Friend WithEvents optkcbz_disp_all As System.Windows.Forms.RadioButton
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Lbck As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optdisp_kcbz_get_kcsl_ck As System.Windows.Forms.RadioButton
    Friend WithEvents optdisp_kcbz_get_kcsl_all As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents optdisp_lbname_wsclb As System.Windows.Forms.RadioButton
    Friend WithEvents optdisp_lbname_splb As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents optkcsl_check_yes As System.Windows.Forms.RadioButton
    Friend WithEvents optkcsl_check_no As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
