<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_find_windows_sp
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txtspmc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txttxm = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Pan_basic = New System.Windows.Forms.Panel()
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys()
        Me.chkFind_py = New System.Windows.Forms.CheckBox()
        Me.lbf1 = New System.Windows.Forms.Label()
        Me.chkFind_SPbh_mhcz = New System.Windows.Forms.CheckBox()
        Me.btnstate = New System.Windows.Forms.Button()
        Me.BtnLb_GEt = New System.Windows.Forms.Button()
        Me.CmbLb = New WindowsApplication1.ComboBoxTreeView()
        Me.Chkinsublb = New System.Windows.Forms.CheckBox()
        Me.cmbcbs = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbbc = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbstate_stop = New System.Windows.Forms.ComboBox()
        Me.cmbstate_jf = New System.Windows.Forms.ComboBox()
        Me.cmbstate_tzs = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Pan_state = New System.Windows.Forms.Panel()
        Me.chkno_ywdj = New System.Windows.Forms.CheckBox()
        Me.cmbpic = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Btnqtsx1_GEt = New System.Windows.Forms.Button()
        Me.txtkw = New System.Windows.Forms.TextBox()
        Me.btnkw_select = New System.Windows.Forms.Button()
        Me.txtsh = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.panthrq = New System.Windows.Forms.Panel()
        Me.txtthrq2 = New System.Windows.Forms.TextBox()
        Me.txtthrq1 = New System.Windows.Forms.TextBox()
        Me.chkthrq = New System.Windows.Forms.CheckBox()
        Me.cmbdz = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbzd = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbkb = New System.Windows.Forms.ComboBox()
        Me.cmbzz = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbyz = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbstate_kctx = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbqtsx1 = New WindowsApplication1.ComboBoxTreeView()
        Me.cmbstate_qk = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DTPChg_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPChg_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.ChkChgSj = New System.Windows.Forms.CheckBox()
        Me.DTPCreat_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPCreat_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.ChkCreatSj = New System.Windows.Forms.CheckBox()
        Me.PanLSJ = New System.Windows.Forms.Panel()
        Me.cmbLsj_Gs = New System.Windows.Forms.ComboBox()
        Me.txtLSJ2 = New System.Windows.Forms.TextBox()
        Me.txtLSJ1 = New System.Windows.Forms.TextBox()
        Me.ChkFind_LSJ = New System.Windows.Forms.CheckBox()
        Me.cmbstate_kc = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnSelect_spbh = New System.Windows.Forms.Button()
        Me.Pan_basic.SuspendLayout()
        Me.Pan_state.SuspendLayout()
        Me.panthrq.SuspendLayout()
        Me.PanLSJ.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "品名:"
        '
        'Txtspmc
        '
        Me.Txtspmc.Location = New System.Drawing.Point(70, 54)
        Me.Txtspmc.Name = "Txtspmc"
        Me.Txtspmc.Size = New System.Drawing.Size(114, 21)
        Me.Txtspmc.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 12)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "商品筛选条件"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "所在库位:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "版次:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "条形码:"
        '
        'Txttxm
        '
        Me.Txttxm.Location = New System.Drawing.Point(70, 27)
        Me.Txttxm.Name = "Txttxm"
        Me.Txttxm.Size = New System.Drawing.Size(114, 21)
        Me.Txttxm.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(278, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "类别:"
        '
        'Pan_basic
        '
        Me.Pan_basic.Controls.Add(Me.BtnSelect_spbh)
        Me.Pan_basic.Controls.Add(Me.Uc_Gys1)
        Me.Pan_basic.Controls.Add(Me.chkFind_py)
        Me.Pan_basic.Controls.Add(Me.lbf1)
        Me.Pan_basic.Controls.Add(Me.chkFind_SPbh_mhcz)
        Me.Pan_basic.Controls.Add(Me.btnstate)
        Me.Pan_basic.Controls.Add(Me.BtnLb_GEt)
        Me.Pan_basic.Controls.Add(Me.CmbLb)
        Me.Pan_basic.Controls.Add(Me.Txtspmc)
        Me.Pan_basic.Controls.Add(Me.Txttxm)
        Me.Pan_basic.Controls.Add(Me.Label6)
        Me.Pan_basic.Controls.Add(Me.Label7)
        Me.Pan_basic.Controls.Add(Me.Label3)
        Me.Pan_basic.Controls.Add(Me.Label2)
        Me.Pan_basic.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_basic.Location = New System.Drawing.Point(0, 0)
        Me.Pan_basic.Name = "Pan_basic"
        Me.Pan_basic.Size = New System.Drawing.Size(488, 82)
        Me.Pan_basic.TabIndex = 0
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(263, 24)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(218, 26)
        Me.Uc_Gys1.TabIndex = 2
        '
        'chkFind_py
        '
        Me.chkFind_py.AutoSize = True
        Me.chkFind_py.Location = New System.Drawing.Point(189, 58)
        Me.chkFind_py.Name = "chkFind_py"
        Me.chkFind_py.Size = New System.Drawing.Size(48, 16)
        Me.chkFind_py.TabIndex = 8
        Me.chkFind_py.Text = "拼音"
        Me.ToolTip1.SetToolTip(Me.chkFind_py, "打勾:同时会增加对品名的拼音首字母的模糊查询" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "不打勾:只有品名进行模糊查询")
        Me.chkFind_py.UseVisualStyleBackColor = True
        '
        'lbf1
        '
        Me.lbf1.AutoSize = True
        Me.lbf1.Location = New System.Drawing.Point(187, 18)
        Me.lbf1.Name = "lbf1"
        Me.lbf1.Size = New System.Drawing.Size(17, 12)
        Me.lbf1.TabIndex = 64
        Me.lbf1.Text = "F1"
        Me.lbf1.Visible = False
        '
        'chkFind_SPbh_mhcz
        '
        Me.chkFind_SPbh_mhcz.AutoSize = True
        Me.chkFind_SPbh_mhcz.Checked = True
        Me.chkFind_SPbh_mhcz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFind_SPbh_mhcz.Location = New System.Drawing.Point(189, 34)
        Me.chkFind_SPbh_mhcz.Name = "chkFind_SPbh_mhcz"
        Me.chkFind_SPbh_mhcz.Size = New System.Drawing.Size(48, 16)
        Me.chkFind_SPbh_mhcz.TabIndex = 7
        Me.chkFind_SPbh_mhcz.Text = "模糊"
        Me.ToolTip1.SetToolTip(Me.chkFind_SPbh_mhcz, "打勾模糊:只要有部分匹配就可以" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "不打勾:只有完全相同的编号才可以" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.chkFind_SPbh_mhcz.UseVisualStyleBackColor = True
        '
        'btnstate
        '
        Me.btnstate.AutoSize = True
        Me.btnstate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnstate.Font = New System.Drawing.Font("宋体", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnstate.Location = New System.Drawing.Point(238, 54)
        Me.btnstate.Margin = New System.Windows.Forms.Padding(2)
        Me.btnstate.Name = "btnstate"
        Me.btnstate.Size = New System.Drawing.Size(30, 21)
        Me.btnstate.TabIndex = 3
        Me.btnstate.Tag = " "
        Me.btnstate.Text = "▼"
        Me.ToolTip1.SetToolTip(Me.btnstate, "显示更多的筛选猹件")
        Me.btnstate.UseVisualStyleBackColor = True
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt.Location = New System.Drawing.Point(430, 53)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(27, 21)
        Me.BtnLb_GEt.TabIndex = 4
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'CmbLb
        '
        Me.CmbLb.Allow_New_LB = False
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(320, 54)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(105, 20)
        Me.CmbLb.TabIndex = 3
        '
        'Chkinsublb
        '
        Me.Chkinsublb.AutoSize = True
        Me.Chkinsublb.Checked = True
        Me.Chkinsublb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkinsublb.Location = New System.Drawing.Point(383, 245)
        Me.Chkinsublb.Name = "Chkinsublb"
        Me.Chkinsublb.Size = New System.Drawing.Size(72, 16)
        Me.Chkinsublb.TabIndex = 26
        Me.Chkinsublb.Text = "含子类别"
        Me.Chkinsublb.UseVisualStyleBackColor = True
        '
        'cmbcbs
        '
        Me.cmbcbs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbcbs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcbs.FormattingEnabled = True
        Me.cmbcbs.Location = New System.Drawing.Point(70, 62)
        Me.cmbcbs.Name = "cmbcbs"
        Me.cmbcbs.Size = New System.Drawing.Size(87, 20)
        Me.cmbcbs.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 12)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "出版社:"
        '
        'cmbbc
        '
        Me.cmbbc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbbc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbc.FormattingEnabled = True
        Me.cmbbc.Location = New System.Drawing.Point(70, 37)
        Me.cmbbc.Name = "cmbbc"
        Me.cmbbc.Size = New System.Drawing.Size(87, 20)
        Me.cmbbc.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(167, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 55
        Me.Label11.Tag = ""
        Me.Label11.Text = "停用商品:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(167, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 58
        Me.Label12.Tag = ""
        Me.Label12.Text = "积分商品:"
        '
        'cmbstate_stop
        '
        Me.cmbstate_stop.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_stop.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_stop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_stop.FormattingEnabled = True
        Me.cmbstate_stop.Location = New System.Drawing.Point(230, 163)
        Me.cmbstate_stop.Name = "cmbstate_stop"
        Me.cmbstate_stop.Size = New System.Drawing.Size(86, 20)
        Me.cmbstate_stop.TabIndex = 17
        '
        'cmbstate_jf
        '
        Me.cmbstate_jf.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_jf.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_jf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_jf.FormattingEnabled = True
        Me.cmbstate_jf.Location = New System.Drawing.Point(230, 138)
        Me.cmbstate_jf.Name = "cmbstate_jf"
        Me.cmbstate_jf.Size = New System.Drawing.Size(86, 20)
        Me.cmbstate_jf.TabIndex = 14
        '
        'cmbstate_tzs
        '
        Me.cmbstate_tzs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_tzs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_tzs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_tzs.FormattingEnabled = True
        Me.cmbstate_tzs.Location = New System.Drawing.Point(70, 138)
        Me.cmbstate_tzs.Name = "cmbstate_tzs"
        Me.cmbstate_tzs.Size = New System.Drawing.Size(87, 20)
        Me.cmbstate_tzs.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 12)
        Me.Label15.TabIndex = 69
        Me.Label15.Tag = ""
        Me.Label15.Text = "套装书:"
        '
        'Pan_state
        '
        Me.Pan_state.Controls.Add(Me.chkno_ywdj)
        Me.Pan_state.Controls.Add(Me.cmbpic)
        Me.Pan_state.Controls.Add(Me.Label20)
        Me.Pan_state.Controls.Add(Me.Btnqtsx1_GEt)
        Me.Pan_state.Controls.Add(Me.txtkw)
        Me.Pan_state.Controls.Add(Me.btnkw_select)
        Me.Pan_state.Controls.Add(Me.txtsh)
        Me.Pan_state.Controls.Add(Me.Label19)
        Me.Pan_state.Controls.Add(Me.panthrq)
        Me.Pan_state.Controls.Add(Me.cmbdz)
        Me.Pan_state.Controls.Add(Me.Label16)
        Me.Pan_state.Controls.Add(Me.Label14)
        Me.Pan_state.Controls.Add(Me.cmbzd)
        Me.Pan_state.Controls.Add(Me.Label13)
        Me.Pan_state.Controls.Add(Me.cmbkb)
        Me.Pan_state.Controls.Add(Me.cmbzz)
        Me.Pan_state.Controls.Add(Me.Label8)
        Me.Pan_state.Controls.Add(Me.cmbyz)
        Me.Pan_state.Controls.Add(Me.Label10)
        Me.Pan_state.Controls.Add(Me.cmbstate_kctx)
        Me.Pan_state.Controls.Add(Me.Label4)
        Me.Pan_state.Controls.Add(Me.cmbqtsx1)
        Me.Pan_state.Controls.Add(Me.cmbstate_qk)
        Me.Pan_state.Controls.Add(Me.cmbcbs)
        Me.Pan_state.Controls.Add(Me.Label21)
        Me.Pan_state.Controls.Add(Me.Label1)
        Me.Pan_state.Controls.Add(Me.cmbbc)
        Me.Pan_state.Controls.Add(Me.Label18)
        Me.Pan_state.Controls.Add(Me.Label9)
        Me.Pan_state.Controls.Add(Me.Chkinsublb)
        Me.Pan_state.Controls.Add(Me.DTPChg_rq1)
        Me.Pan_state.Controls.Add(Me.DTPChg_rq2)
        Me.Pan_state.Controls.Add(Me.ChkChgSj)
        Me.Pan_state.Controls.Add(Me.DTPCreat_rq1)
        Me.Pan_state.Controls.Add(Me.DTPCreat_rq2)
        Me.Pan_state.Controls.Add(Me.ChkCreatSj)
        Me.Pan_state.Controls.Add(Me.PanLSJ)
        Me.Pan_state.Controls.Add(Me.cmbstate_kc)
        Me.Pan_state.Controls.Add(Me.Label17)
        Me.Pan_state.Controls.Add(Me.Label5)
        Me.Pan_state.Controls.Add(Me.cmbstate_tzs)
        Me.Pan_state.Controls.Add(Me.Label15)
        Me.Pan_state.Controls.Add(Me.cmbstate_jf)
        Me.Pan_state.Controls.Add(Me.cmbstate_stop)
        Me.Pan_state.Controls.Add(Me.Label12)
        Me.Pan_state.Controls.Add(Me.Label11)
        Me.Pan_state.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_state.Location = New System.Drawing.Point(0, 82)
        Me.Pan_state.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_state.Name = "Pan_state"
        Me.Pan_state.Size = New System.Drawing.Size(488, 305)
        Me.Pan_state.TabIndex = 1
        Me.Pan_state.Visible = False
        '
        'chkno_ywdj
        '
        Me.chkno_ywdj.AutoSize = True
        Me.chkno_ywdj.Location = New System.Drawing.Point(383, 272)
        Me.chkno_ywdj.Name = "chkno_ywdj"
        Me.chkno_ywdj.Size = New System.Drawing.Size(96, 16)
        Me.chkno_ywdj.TabIndex = 102
        Me.chkno_ywdj.Text = "未做业务单据"
        Me.ToolTip1.SetToolTip(Me.chkno_ywdj, "没有做过业务单据(进货、零售、批销。。。）的商品")
        Me.chkno_ywdj.UseVisualStyleBackColor = True
        '
        'cmbpic
        '
        Me.cmbpic.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbpic.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbpic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbpic.FormattingEnabled = True
        Me.cmbpic.Location = New System.Drawing.Point(388, 9)
        Me.cmbpic.Name = "cmbpic"
        Me.cmbpic.Size = New System.Drawing.Size(82, 20)
        Me.cmbpic.TabIndex = 100
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(326, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 101
        Me.Label20.Tag = ""
        Me.Label20.Text = "图片情况:"
        '
        'Btnqtsx1_GEt
        '
        Me.Btnqtsx1_GEt.Image = My.Resources.Resources.放大镜
        Me.Btnqtsx1_GEt.Location = New System.Drawing.Point(432, 84)
        Me.Btnqtsx1_GEt.Name = "Btnqtsx1_GEt"
        Me.Btnqtsx1_GEt.Size = New System.Drawing.Size(27, 21)
        Me.Btnqtsx1_GEt.TabIndex = 99
        Me.Btnqtsx1_GEt.UseVisualStyleBackColor = True
        '
        'txtkw
        '
        Me.txtkw.Location = New System.Drawing.Point(70, 9)
        Me.txtkw.Name = "txtkw"
        Me.txtkw.Size = New System.Drawing.Size(198, 21)
        Me.txtkw.TabIndex = 98
        '
        'btnkw_select
        '
        Me.btnkw_select.Image = My.Resources.Resources.放大镜
        Me.btnkw_select.Location = New System.Drawing.Point(273, 9)
        Me.btnkw_select.Name = "btnkw_select"
        Me.btnkw_select.Size = New System.Drawing.Size(27, 21)
        Me.btnkw_select.TabIndex = 97
        Me.btnkw_select.UseVisualStyleBackColor = True
        '
        'txtsh
        '
        Me.txtsh.Location = New System.Drawing.Point(388, 60)
        Me.txtsh.Name = "txtsh"
        Me.txtsh.Size = New System.Drawing.Size(82, 21)
        Me.txtsh.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(349, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 96
        Me.Label19.Text = "书号:"
        '
        'panthrq
        '
        Me.panthrq.Controls.Add(Me.txtthrq2)
        Me.panthrq.Controls.Add(Me.txtthrq1)
        Me.panthrq.Controls.Add(Me.chkthrq)
        Me.panthrq.Location = New System.Drawing.Point(8, 269)
        Me.panthrq.Margin = New System.Windows.Forms.Padding(2)
        Me.panthrq.Name = "panthrq"
        Me.panthrq.Size = New System.Drawing.Size(355, 29)
        Me.panthrq.TabIndex = 25
        '
        'txtthrq2
        '
        Me.txtthrq2.Location = New System.Drawing.Point(242, 3)
        Me.txtthrq2.Name = "txtthrq2"
        Me.txtthrq2.Size = New System.Drawing.Size(97, 21)
        Me.txtthrq2.TabIndex = 3
        '
        'txtthrq1
        '
        Me.txtthrq1.Location = New System.Drawing.Point(123, 3)
        Me.txtthrq1.Name = "txtthrq1"
        Me.txtthrq1.Size = New System.Drawing.Size(97, 21)
        Me.txtthrq1.TabIndex = 2
        '
        'chkthrq
        '
        Me.chkthrq.AutoSize = True
        Me.chkthrq.Location = New System.Drawing.Point(8, 8)
        Me.chkthrq.Margin = New System.Windows.Forms.Padding(2)
        Me.chkthrq.Name = "chkthrq"
        Me.chkthrq.Size = New System.Drawing.Size(114, 16)
        Me.chkthrq.TabIndex = 0
        Me.chkthrq.Text = "退货日期  区间:"
        Me.chkthrq.UseVisualStyleBackColor = True
        '
        'cmbdz
        '
        Me.cmbdz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdz.FormattingEnabled = True
        Me.cmbdz.Location = New System.Drawing.Point(214, 112)
        Me.cmbdz.Name = "cmbdz"
        Me.cmbdz.Size = New System.Drawing.Size(257, 20)
        Me.cmbdz.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(174, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 12)
        Me.Label16.TabIndex = 94
        Me.Label16.Tag = ""
        Me.Label16.Text = "读者:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(31, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 12)
        Me.Label14.TabIndex = 92
        Me.Label14.Text = "装帧:"
        '
        'cmbzd
        '
        Me.cmbzd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbzd.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbzd.FormattingEnabled = True
        Me.cmbzd.Location = New System.Drawing.Point(70, 112)
        Me.cmbzd.Name = "cmbzd"
        Me.cmbzd.Size = New System.Drawing.Size(87, 20)
        Me.cmbzd.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(174, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 12)
        Me.Label13.TabIndex = 90
        Me.Label13.Text = "开本:"
        '
        'cmbkb
        '
        Me.cmbkb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbkb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbkb.FormattingEnabled = True
        Me.cmbkb.Location = New System.Drawing.Point(214, 61)
        Me.cmbkb.Name = "cmbkb"
        Me.cmbkb.Size = New System.Drawing.Size(87, 20)
        Me.cmbkb.TabIndex = 9
        '
        'cmbzz
        '
        Me.cmbzz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbzz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbzz.FormattingEnabled = True
        Me.cmbzz.Location = New System.Drawing.Point(214, 36)
        Me.cmbzz.Name = "cmbzz"
        Me.cmbzz.Size = New System.Drawing.Size(87, 20)
        Me.cmbzz.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(174, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "著作:"
        '
        'cmbyz
        '
        Me.cmbyz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbyz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbyz.FormattingEnabled = True
        Me.cmbyz.Location = New System.Drawing.Point(70, 87)
        Me.cmbyz.Name = "cmbyz"
        Me.cmbyz.Size = New System.Drawing.Size(87, 20)
        Me.cmbyz.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(31, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 87
        Me.Label10.Text = "译者:"
        '
        'cmbstate_kctx
        '
        Me.cmbstate_kctx.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_kctx.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_kctx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_kctx.FormattingEnabled = True
        Me.cmbstate_kctx.Location = New System.Drawing.Point(388, 138)
        Me.cmbstate_kctx.Name = "cmbstate_kctx"
        Me.cmbstate_kctx.Size = New System.Drawing.Size(82, 20)
        Me.cmbstate_kctx.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 84
        Me.Label4.Tag = ""
        Me.Label4.Text = "库存提醒:"
        '
        'cmbqtsx1
        '
        Me.cmbqtsx1.Allow_New_LB = False
        Me.cmbqtsx1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbqtsx1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbqtsx1.FormattingEnabled = True
        Me.cmbqtsx1.Location = New System.Drawing.Point(251, 86)
        Me.cmbqtsx1.Name = "cmbqtsx1"
        Me.cmbqtsx1.Size = New System.Drawing.Size(176, 20)
        Me.cmbqtsx1.TabIndex = 4
        '
        'cmbstate_qk
        '
        Me.cmbstate_qk.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_qk.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_qk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstate_qk.FormattingEnabled = True
        Me.cmbstate_qk.Location = New System.Drawing.Point(70, 163)
        Me.cmbstate_qk.Name = "cmbstate_qk"
        Me.cmbstate_qk.Size = New System.Drawing.Size(87, 20)
        Me.cmbstate_qk.TabIndex = 16
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(31, 169)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 82
        Me.Label21.Tag = ""
        Me.Label21.Text = "期刊:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(174, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 12)
        Me.Label18.TabIndex = 75
        Me.Label18.Tag = ""
        Me.Label18.Text = "微商城分类:"
        '
        'DTPChg_rq1
        '
        Me.DTPChg_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPChg_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPChg_rq1.Location = New System.Drawing.Point(130, 216)
        Me.DTPChg_rq1.Name = "DTPChg_rq1"
        Me.DTPChg_rq1.Size = New System.Drawing.Size(154, 21)
        Me.DTPChg_rq1.TabIndex = 22
        '
        'DTPChg_rq2
        '
        Me.DTPChg_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPChg_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPChg_rq2.Location = New System.Drawing.Point(316, 216)
        Me.DTPChg_rq2.Name = "DTPChg_rq2"
        Me.DTPChg_rq2.Size = New System.Drawing.Size(154, 21)
        Me.DTPChg_rq2.TabIndex = 23
        '
        'ChkChgSj
        '
        Me.ChkChgSj.AutoSize = True
        Me.ChkChgSj.Location = New System.Drawing.Point(16, 221)
        Me.ChkChgSj.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkChgSj.Name = "ChkChgSj"
        Me.ChkChgSj.Size = New System.Drawing.Size(114, 16)
        Me.ChkChgSj.TabIndex = 21
        Me.ChkChgSj.Text = "变更时间--区间:"
        Me.ChkChgSj.UseVisualStyleBackColor = True
        '
        'DTPCreat_rq1
        '
        Me.DTPCreat_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPCreat_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPCreat_rq1.Location = New System.Drawing.Point(130, 189)
        Me.DTPCreat_rq1.Name = "DTPCreat_rq1"
        Me.DTPCreat_rq1.Size = New System.Drawing.Size(154, 21)
        Me.DTPCreat_rq1.TabIndex = 19
        '
        'DTPCreat_rq2
        '
        Me.DTPCreat_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPCreat_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPCreat_rq2.Location = New System.Drawing.Point(316, 189)
        Me.DTPCreat_rq2.Name = "DTPCreat_rq2"
        Me.DTPCreat_rq2.Size = New System.Drawing.Size(154, 21)
        Me.DTPCreat_rq2.TabIndex = 20
        '
        'ChkCreatSj
        '
        Me.ChkCreatSj.AutoSize = True
        Me.ChkCreatSj.Location = New System.Drawing.Point(16, 194)
        Me.ChkCreatSj.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkCreatSj.Name = "ChkCreatSj"
        Me.ChkCreatSj.Size = New System.Drawing.Size(114, 16)
        Me.ChkCreatSj.TabIndex = 18
        Me.ChkCreatSj.Text = "建档时间--区间:"
        Me.ChkCreatSj.UseVisualStyleBackColor = True
        '
        'PanLSJ
        '
        Me.PanLSJ.Controls.Add(Me.cmbLsj_Gs)
        Me.PanLSJ.Controls.Add(Me.txtLSJ2)
        Me.PanLSJ.Controls.Add(Me.txtLSJ1)
        Me.PanLSJ.Controls.Add(Me.ChkFind_LSJ)
        Me.PanLSJ.Location = New System.Drawing.Point(8, 239)
        Me.PanLSJ.Margin = New System.Windows.Forms.Padding(2)
        Me.PanLSJ.Name = "PanLSJ"
        Me.PanLSJ.Size = New System.Drawing.Size(355, 29)
        Me.PanLSJ.TabIndex = 24
        '
        'cmbLsj_Gs
        '
        Me.cmbLsj_Gs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbLsj_Gs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLsj_Gs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLsj_Gs.FormattingEnabled = True
        Me.cmbLsj_Gs.Location = New System.Drawing.Point(79, 5)
        Me.cmbLsj_Gs.Name = "cmbLsj_Gs"
        Me.cmbLsj_Gs.Size = New System.Drawing.Size(88, 20)
        Me.cmbLsj_Gs.TabIndex = 1
        '
        'txtLSJ2
        '
        Me.txtLSJ2.Location = New System.Drawing.Point(262, 3)
        Me.txtLSJ2.Name = "txtLSJ2"
        Me.txtLSJ2.Size = New System.Drawing.Size(78, 21)
        Me.txtLSJ2.TabIndex = 3
        '
        'txtLSJ1
        '
        Me.txtLSJ1.Location = New System.Drawing.Point(176, 3)
        Me.txtLSJ1.Name = "txtLSJ1"
        Me.txtLSJ1.Size = New System.Drawing.Size(78, 21)
        Me.txtLSJ1.TabIndex = 2
        '
        'ChkFind_LSJ
        '
        Me.ChkFind_LSJ.AutoSize = True
        Me.ChkFind_LSJ.Location = New System.Drawing.Point(8, 8)
        Me.ChkFind_LSJ.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkFind_LSJ.Name = "ChkFind_LSJ"
        Me.ChkFind_LSJ.Size = New System.Drawing.Size(54, 16)
        Me.ChkFind_LSJ.TabIndex = 0
        Me.ChkFind_LSJ.Text = "单价:"
        Me.ChkFind_LSJ.UseVisualStyleBackColor = True
        '
        'cmbstate_kc
        '
        Me.cmbstate_kc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstate_kc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstate_kc.FormattingEnabled = True
        Me.cmbstate_kc.Location = New System.Drawing.Point(388, 36)
        Me.cmbstate_kc.Name = "cmbstate_kc"
        Me.cmbstate_kc.Size = New System.Drawing.Size(82, 20)
        Me.cmbstate_kc.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(325, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 73
        Me.Label17.Tag = ""
        Me.Label17.Text = "库存数量:"
        '
        'BtnSelect_spbh
        '
        Me.BtnSelect_spbh.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_spbh.Location = New System.Drawing.Point(233, 27)
        Me.BtnSelect_spbh.Name = "BtnSelect_spbh"
        Me.BtnSelect_spbh.Size = New System.Drawing.Size(28, 23)
        Me.BtnSelect_spbh.TabIndex = 66
        Me.BtnSelect_spbh.TabStop = False
        Me.BtnSelect_spbh.UseVisualStyleBackColor = True
        '
        'UC_find_windows_sp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Pan_state)
        Me.Controls.Add(Me.Pan_basic)
        Me.Name = "UC_find_windows_sp"
        Me.Size = New System.Drawing.Size(488, 395)
        Me.Pan_basic.ResumeLayout(False)
        Me.Pan_basic.PerformLayout()
        Me.Pan_state.ResumeLayout(False)
        Me.Pan_state.PerformLayout()
        Me.panthrq.ResumeLayout(False)
        Me.panthrq.PerformLayout()
        Me.PanLSJ.ResumeLayout(False)
        Me.PanLSJ.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txtspmc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txttxm As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Pan_basic As System.Windows.Forms.Panel
    Friend WithEvents CmbLb As WindowsApplication1.ComboBoxTreeView
    Friend WithEvents BtnLb_GEt As System.Windows.Forms.Button
    Friend WithEvents cmbbc As System.Windows.Forms.ComboBox
    Friend WithEvents Chkinsublb As System.Windows.Forms.CheckBox
    Friend WithEvents cmbcbs As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_stop As System.Windows.Forms.ComboBox
    Friend WithEvents cmbstate_jf As System.Windows.Forms.ComboBox
    Friend WithEvents cmbstate_tzs As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Pan_state As System.Windows.Forms.Panel
    Friend WithEvents cmbstate_kc As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnstate As System.Windows.Forms.Button
    Friend WithEvents txtLSJ1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbLsj_Gs As System.Windows.Forms.ComboBox
    Friend WithEvents ChkFind_LSJ As System.Windows.Forms.CheckBox
    Friend WithEvents txtLSJ2 As System.Windows.Forms.TextBox
    Friend WithEvents PanLSJ As System.Windows.Forms.Panel
    Friend WithEvents ChkCreatSj As System.Windows.Forms.CheckBox
    Friend WithEvents DTPCreat_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPCreat_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPChg_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPChg_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkChgSj As System.Windows.Forms.CheckBox
    Friend WithEvents cmbqtsx1 As WindowsApplication1.ComboBoxTreeView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkFind_SPbh_mhcz As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmbstate_qk As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbf1 As System.Windows.Forms.Label
    Friend WithEvents chkFind_py As System.Windows.Forms.CheckBox
    Friend WithEvents cmbkb As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbzz As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbyz As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_kctx As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbdz As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbzd As System.Windows.Forms.ComboBox
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
    Friend WithEvents panthrq As System.Windows.Forms.Panel
    Friend WithEvents txtthrq2 As System.Windows.Forms.TextBox
    Friend WithEvents txtthrq1 As System.Windows.Forms.TextBox
    Friend WithEvents chkthrq As System.Windows.Forms.CheckBox
    Friend WithEvents txtsh As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtkw As System.Windows.Forms.TextBox
    Friend WithEvents btnkw_select As System.Windows.Forms.Button
    Friend WithEvents Btnqtsx1_GEt As System.Windows.Forms.Button
    Friend WithEvents cmbpic As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkno_ywdj As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSelect_spbh As System.Windows.Forms.Button

End Class
