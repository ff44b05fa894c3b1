<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmKcpd_Find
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
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnprn_mult = New System.Windows.Forms.Button()
        Me.btndj_cxzf = New System.Windows.Forms.Button()
        Me.btndj_zf = New System.Windows.Forms.Button()
        Me.BtnSelect_djbh = New System.Windows.Forms.Button()
        Me.btndelydd = New System.Windows.Forms.Button()
        Me.btnchgbz = New System.Windows.Forms.Button()
        Me.btnlook = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.BtnDjsh = New System.Windows.Forms.Button()
        Me.btndjhb = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Pandj = New System.Windows.Forms.Panel()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkDisp_Have_yk = New System.Windows.Forms.CheckBox()
        Me.btnfind_sp = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Optdispmode_tj = New System.Windows.Forms.RadioButton()
        Me.Optdispmode_mx = New System.Windows.Forms.RadioButton()
        Me.Optdispmode_dj = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkzt_ZFDJ = New System.Windows.Forms.CheckBox()
        Me.chkzt_YXDJ = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optdjtype_ydd = New System.Windows.Forms.RadioButton()
        Me.optdjtype_zsd = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txtdjbh = New System.Windows.Forms.TextBox()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.panmain.SuspendLayout
        Me.Pan_btn.SuspendLayout
        CType(Me.DGV,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel4.SuspendLayout
        Me.Pan_find.SuspendLayout
        Me.Pandj.SuspendLayout
        Me.Panel5.SuspendLayout
        Me.SuspendLayout
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = true
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(1000, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 12
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = true
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = true
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(925, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 11
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = true
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(1000, 35)
        Me.panmain.TabIndex = 10
        '
        'LBmain
        '
        Me.LBmain.AutoSize = true
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "查询盘点单"
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = true
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(751, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 9
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = true
        '
        'btnprn_mult
        '
        Me.btnprn_mult.AutoSize = true
        Me.btnprn_mult.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprn_mult.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprn_mult.Location = New System.Drawing.Point(838, 5)
        Me.btnprn_mult.Name = "btnprn_mult"
        Me.btnprn_mult.Size = New System.Drawing.Size(87, 30)
        Me.btnprn_mult.TabIndex = 10
        Me.btnprn_mult.Text = "批量打印单据"
        Me.btnprn_mult.UseVisualStyleBackColor = true
        '
        'btndj_cxzf
        '
        Me.btndj_cxzf.AutoSize = true
        Me.btndj_cxzf.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndj_cxzf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndj_cxzf.Location = New System.Drawing.Point(676, 5)
        Me.btndj_cxzf.Name = "btndj_cxzf"
        Me.btndj_cxzf.Size = New System.Drawing.Size(75, 30)
        Me.btndj_cxzf.TabIndex = 8
        Me.btndj_cxzf.Text = "撤消作废"
        Me.btndj_cxzf.UseVisualStyleBackColor = true
        Me.btndj_cxzf.Visible = false
        '
        'btndj_zf
        '
        Me.btndj_zf.AutoSize = true
        Me.btndj_zf.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndj_zf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndj_zf.Location = New System.Drawing.Point(601, 5)
        Me.btndj_zf.Name = "btndj_zf"
        Me.btndj_zf.Size = New System.Drawing.Size(75, 30)
        Me.btndj_zf.TabIndex = 7
        Me.btndj_zf.Text = "作废单据"
        Me.btndj_zf.UseVisualStyleBackColor = true
        Me.btndj_zf.Visible = false
        '
        'BtnSelect_djbh
        '
        Me.BtnSelect_djbh.AutoSize = true
        Me.BtnSelect_djbh.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelect_djbh.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.BtnSelect_djbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_djbh.Location = New System.Drawing.Point(526, 5)
        Me.BtnSelect_djbh.Name = "BtnSelect_djbh"
        Me.BtnSelect_djbh.Size = New System.Drawing.Size(75, 30)
        Me.BtnSelect_djbh.TabIndex = 6
        Me.BtnSelect_djbh.Text = "选择单据"
        Me.BtnSelect_djbh.UseVisualStyleBackColor = true
        Me.BtnSelect_djbh.Visible = false
        '
        'btndelydd
        '
        Me.btndelydd.AutoSize = true
        Me.btndelydd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndelydd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndelydd.Location = New System.Drawing.Point(364, 5)
        Me.btndelydd.Name = "btndelydd"
        Me.btndelydd.Size = New System.Drawing.Size(87, 30)
        Me.btndelydd.TabIndex = 4
        Me.btndelydd.Text = "删除待审核单"
        Me.btndelydd.UseVisualStyleBackColor = true
        '
        'btnchgbz
        '
        Me.btnchgbz.AutoSize = true
        Me.btnchgbz.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchgbz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchgbz.Location = New System.Drawing.Point(154, 5)
        Me.btnchgbz.Name = "btnchgbz"
        Me.btnchgbz.Size = New System.Drawing.Size(75, 30)
        Me.btnchgbz.TabIndex = 2
        Me.btnchgbz.Text = "更改备注"
        Me.btnchgbz.UseVisualStyleBackColor = true
        '
        'btnlook
        '
        Me.btnlook.AutoSize = true
        Me.btnlook.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlook.Location = New System.Drawing.Point(79, 5)
        Me.btnlook.Name = "btnlook"
        Me.btnlook.Size = New System.Drawing.Size(75, 30)
        Me.btnlook.TabIndex = 1
        Me.btnlook.Text = "&L 查看单据"
        Me.btnlook.UseVisualStyleBackColor = true
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = true
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 查询"
        Me.BtnFind.UseVisualStyleBackColor = true
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnDgvSet)
        Me.Pan_btn.Controls.Add(Me.btnprn_mult)
        Me.Pan_btn.Controls.Add(Me.BtnPrn)
        Me.Pan_btn.Controls.Add(Me.btndj_cxzf)
        Me.Pan_btn.Controls.Add(Me.btndj_zf)
        Me.Pan_btn.Controls.Add(Me.BtnSelect_djbh)
        Me.Pan_btn.Controls.Add(Me.BtnDjsh)
        Me.Pan_btn.Controls.Add(Me.btndelydd)
        Me.Pan_btn.Controls.Add(Me.btndjhb)
        Me.Pan_btn.Controls.Add(Me.btnchgbz)
        Me.Pan_btn.Controls.Add(Me.btnlook)
        Me.Pan_btn.Controls.Add(Me.BtnFind)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(1000, 44)
        Me.Pan_btn.TabIndex = 1
        '
        'BtnDjsh
        '
        Me.BtnDjsh.AutoSize = true
        Me.BtnDjsh.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDjsh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDjsh.Location = New System.Drawing.Point(451, 5)
        Me.BtnDjsh.Name = "BtnDjsh"
        Me.BtnDjsh.Size = New System.Drawing.Size(75, 30)
        Me.BtnDjsh.TabIndex = 5
        Me.BtnDjsh.Text = "审核单据"
        Me.BtnDjsh.UseVisualStyleBackColor = true
        '
        'btndjhb
        '
        Me.btndjhb.AutoSize = true
        Me.btndjhb.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndjhb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndjhb.Location = New System.Drawing.Point(229, 5)
        Me.btndjhb.Name = "btndjhb"
        Me.btndjhb.Size = New System.Drawing.Size(135, 30)
        Me.btndjhb.TabIndex = 3
        Me.btndjhb.Text = "&M 单据合并生成新单据"
        Me.btndjhb.UseVisualStyleBackColor = true
        '
        'DGV
        '
        Me.DGV.AllowDrop = true
        Me.DGV.AllowUserToAddRows = false
        Me.DGV.AllowUserToDeleteRows = false
        Me.DGV.AllowUserToOrderColumns = true
        Me.DGV.AllowUserToResizeRows = false
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = true
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1000, 235)
        Me.DGV.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 310)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1000, 235)
        Me.Panel4.TabIndex = 12
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Controls.Add(Me.Pandj)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1000, 231)
        Me.Pan_find.TabIndex = 0
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = false
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(8, 148)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(478, 78)
        Me.UC_find_windows_sp1.TabIndex = 1
        '
        'Pandj
        '
        Me.Pandj.Controls.Add(Me.cmbStoreName)
        Me.Pandj.Controls.Add(Me.Label6)
        Me.Pandj.Controls.Add(Me.chkDisp_Have_yk)
        Me.Pandj.Controls.Add(Me.btnfind_sp)
        Me.Pandj.Controls.Add(Me.Panel5)
        Me.Pandj.Controls.Add(Me.Label4)
        Me.Pandj.Controls.Add(Me.chkzt_ZFDJ)
        Me.Pandj.Controls.Add(Me.chkzt_YXDJ)
        Me.Pandj.Controls.Add(Me.Label3)
        Me.Pandj.Controls.Add(Me.optdjtype_ydd)
        Me.Pandj.Controls.Add(Me.optdjtype_zsd)
        Me.Pandj.Controls.Add(Me.Label2)
        Me.Pandj.Controls.Add(Me.Label7)
        Me.Pandj.Controls.Add(Me.Label1)
        Me.Pandj.Controls.Add(Me.DTPrq2)
        Me.Pandj.Controls.Add(Me.Label10)
        Me.Pandj.Controls.Add(Me.Txtdjbh)
        Me.Pandj.Controls.Add(Me.DTPrq1)
        Me.Pandj.Controls.Add(Me.Label29)
        Me.Pandj.Controls.Add(Me.cmbck)
        Me.Pandj.Controls.Add(Me.Label15)
        Me.Pandj.Location = New System.Drawing.Point(0, 0)
        Me.Pandj.Name = "Pandj"
        Me.Pandj.Size = New System.Drawing.Size(709, 145)
        Me.Pandj.TabIndex = 0
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = true
        Me.cmbStoreName.Location = New System.Drawing.Point(423, 68)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(187, 20)
        Me.cmbStoreName.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(356, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 709
        Me.Label6.Text = "门店名称:"
        '
        'chkDisp_Have_yk
        '
        Me.chkDisp_Have_yk.AutoSize = true
        Me.chkDisp_Have_yk.Location = New System.Drawing.Point(21, 101)
        Me.chkDisp_Have_yk.Name = "chkDisp_Have_yk"
        Me.chkDisp_Have_yk.Size = New System.Drawing.Size(132, 16)
        Me.chkDisp_Have_yk.TabIndex = 5
        Me.chkDisp_Have_yk.Text = "只显示有盈亏的记录"
        Me.chkDisp_Have_yk.UseVisualStyleBackColor = true
        '
        'btnfind_sp
        '
        Me.btnfind_sp.Location = New System.Drawing.Point(21, 122)
        Me.btnfind_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.btnfind_sp.Name = "btnfind_sp"
        Me.btnfind_sp.Size = New System.Drawing.Size(134, 22)
        Me.btnfind_sp.TabIndex = 11
        Me.btnfind_sp.Text = "增加商品筛选条件▼"
        Me.btnfind_sp.UseVisualStyleBackColor = true
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Optdispmode_tj)
        Me.Panel5.Controls.Add(Me.Optdispmode_mx)
        Me.Panel5.Controls.Add(Me.Optdispmode_dj)
        Me.Panel5.Location = New System.Drawing.Point(80, 49)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(256, 24)
        Me.Panel5.TabIndex = 2
        '
        'Optdispmode_tj
        '
        Me.Optdispmode_tj.AutoSize = true
        Me.Optdispmode_tj.Location = New System.Drawing.Point(172, 6)
        Me.Optdispmode_tj.Name = "Optdispmode_tj"
        Me.Optdispmode_tj.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_tj.TabIndex = 2
        Me.Optdispmode_tj.Text = "商品汇总"
        Me.Optdispmode_tj.UseVisualStyleBackColor = true
        '
        'Optdispmode_mx
        '
        Me.Optdispmode_mx.AutoSize = true
        Me.Optdispmode_mx.Location = New System.Drawing.Point(85, 6)
        Me.Optdispmode_mx.Name = "Optdispmode_mx"
        Me.Optdispmode_mx.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_mx.TabIndex = 1
        Me.Optdispmode_mx.Text = "商品明细"
        Me.Optdispmode_mx.UseVisualStyleBackColor = true
        '
        'Optdispmode_dj
        '
        Me.Optdispmode_dj.AutoSize = true
        Me.Optdispmode_dj.Checked = true
        Me.Optdispmode_dj.Location = New System.Drawing.Point(5, 6)
        Me.Optdispmode_dj.Name = "Optdispmode_dj"
        Me.Optdispmode_dj.Size = New System.Drawing.Size(47, 16)
        Me.Optdispmode_dj.TabIndex = 0
        Me.Optdispmode_dj.TabStop = true
        Me.Optdispmode_dj.Text = "单据"
        Me.Optdispmode_dj.UseVisualStyleBackColor = true
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(19, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 669
        Me.Label4.Text = "显示方式:"
        '
        'chkzt_ZFDJ
        '
        Me.chkzt_ZFDJ.AutoSize = true
        Me.chkzt_ZFDJ.Checked = true
        Me.chkzt_ZFDJ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkzt_ZFDJ.Location = New System.Drawing.Point(165, 78)
        Me.chkzt_ZFDJ.Name = "chkzt_ZFDJ"
        Me.chkzt_ZFDJ.Size = New System.Drawing.Size(72, 16)
        Me.chkzt_ZFDJ.TabIndex = 4
        Me.chkzt_ZFDJ.Text = "作废单据"
        Me.chkzt_ZFDJ.UseVisualStyleBackColor = true
        '
        'chkzt_YXDJ
        '
        Me.chkzt_YXDJ.AutoSize = true
        Me.chkzt_YXDJ.Checked = true
        Me.chkzt_YXDJ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkzt_YXDJ.Location = New System.Drawing.Point(85, 79)
        Me.chkzt_YXDJ.Name = "chkzt_YXDJ"
        Me.chkzt_YXDJ.Size = New System.Drawing.Size(72, 16)
        Me.chkzt_YXDJ.TabIndex = 3
        Me.chkzt_YXDJ.Text = "有效单据"
        Me.chkzt_YXDJ.UseVisualStyleBackColor = true
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(18, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 663
        Me.Label3.Text = "单据状态:"
        '
        'optdjtype_ydd
        '
        Me.optdjtype_ydd.AutoSize = true
        Me.optdjtype_ydd.Location = New System.Drawing.Point(165, 33)
        Me.optdjtype_ydd.Name = "optdjtype_ydd"
        Me.optdjtype_ydd.Size = New System.Drawing.Size(71, 16)
        Me.optdjtype_ydd.TabIndex = 1
        Me.optdjtype_ydd.Text = "待审核单"
        Me.optdjtype_ydd.UseVisualStyleBackColor = true
        '
        'optdjtype_zsd
        '
        Me.optdjtype_zsd.AutoSize = true
        Me.optdjtype_zsd.Checked = true
        Me.optdjtype_zsd.Location = New System.Drawing.Point(85, 34)
        Me.optdjtype_zsd.Name = "optdjtype_zsd"
        Me.optdjtype_zsd.Size = New System.Drawing.Size(59, 16)
        Me.optdjtype_zsd.TabIndex = 0
        Me.optdjtype_zsd.TabStop = true
        Me.optdjtype_zsd.Text = "正式单"
        Me.optdjtype_zsd.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(19, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 662
        Me.Label2.Text = "单据类型:"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(19, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 12)
        Me.Label7.TabIndex = 661
        Me.Label7.Text = "单据条件"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(413, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 660
        Me.Label1.Text = "终止:"
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(458, 118)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(152, 21)
        Me.DTPrq2.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(356, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 658
        Me.Label10.Text = "盘点单号:"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtdjbh.Location = New System.Drawing.Point(423, 15)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.Size = New System.Drawing.Size(185, 21)
        Me.Txtdjbh.TabIndex = 6
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(458, 93)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(152, 21)
        Me.DTPrq1.TabIndex = 9
        '
        'Label29
        '
        Me.Label29.AutoSize = true
        Me.Label29.Location = New System.Drawing.Point(356, 99)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 12)
        Me.Label29.TabIndex = 656
        Me.Label29.Text = "盘点日期  起始:"
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = true
        Me.cmbck.Location = New System.Drawing.Point(423, 42)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(187, 20)
        Me.cmbck.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.Location = New System.Drawing.Point(356, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 654
        Me.Label15.Text = "盘点仓库:"
        '
        'FrmKcpd_Find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1000, 545)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Name = "FrmKcpd_Find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查询盘点单"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panmain.ResumeLayout(false)
        Me.panmain.PerformLayout
        Me.Pan_btn.ResumeLayout(false)
        Me.Pan_btn.PerformLayout
        CType(Me.DGV,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel4.ResumeLayout(false)
        Me.Pan_find.ResumeLayout(false)
        Me.Pandj.ResumeLayout(false)
        Me.Pandj.PerformLayout
        Me.Panel5.ResumeLayout(false)
        Me.Panel5.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Pandj As System.Windows.Forms.Panel
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optdjtype_ydd As System.Windows.Forms.RadioButton
    Friend WithEvents optdjtype_zsd As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnlook As System.Windows.Forms.Button
    Friend WithEvents btndelydd As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_djbh As System.Windows.Forms.Button
    Friend WithEvents chkzt_ZFDJ As System.Windows.Forms.CheckBox
    Friend WithEvents chkzt_YXDJ As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btndj_cxzf As System.Windows.Forms.Button
    Friend WithEvents btndj_zf As System.Windows.Forms.Button
    Friend WithEvents Optdispmode_mx As System.Windows.Forms.RadioButton
    Friend WithEvents Optdispmode_dj As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents btnfind_sp As System.Windows.Forms.Button
    Friend WithEvents chkDisp_Have_yk As System.Windows.Forms.CheckBox
    Friend WithEvents Optdispmode_tj As System.Windows.Forms.RadioButton
    Friend WithEvents btnprn_mult As System.Windows.Forms.Button
    Friend WithEvents btnchgbz As System.Windows.Forms.Button
    Friend WithEvents BtnDjsh As System.Windows.Forms.Button
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btndjhb As System.Windows.Forms.Button
End Class
