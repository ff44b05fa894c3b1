Partial Class frmqt_find
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.chkzt_sale = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Optdispmode_dj = New System.Windows.Forms.RadioButton()
        Me.chkzt_TH = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Pandj = New System.Windows.Forms.Panel()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtdjj_name = New System.Windows.Forms.TextBox()
        Me.chkdjj_name = New System.Windows.Forms.CheckBox()
        Me.chkonly_disp_ycjs = New System.Windows.Forms.CheckBox()
        Me.cmbjqbh = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.cmbhdtype = New System.Windows.Forms.ComboBox()
        Me.cmbhdname = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.panjszt = New System.Windows.Forms.Panel()
        Me.chkjszt_qk = New System.Windows.Forms.CheckBox()
        Me.chkjszt_jq = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbgh = New System.Windows.Forms.ComboBox()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.cmbywy = New System.Windows.Forms.ComboBox()
        Me.Txtdjbh2 = New System.Windows.Forms.TextBox()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.Txtdjbh1 = New System.Windows.Forms.TextBox()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnfind_sp = New System.Windows.Forms.Button()
        Me.lbywy = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Optdispmode_tj = New System.Windows.Forms.RadioButton()
        Me.Optdispmode_mx = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnchgbz = New System.Windows.Forms.Button()
        Me.BtnSelect_djbh = New System.Windows.Forms.Button()
        Me.btnjsqkd = New System.Windows.Forms.Button()
        Me.btnlook = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.UC_jefwsp = New WindowsApplication1.UC_jefw()
        Me.UC_jefwdj = New WindowsApplication1.UC_jefw()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.Pandj.SuspendLayout()
        Me.panjszt.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.panmain.SuspendLayout()
        Me.SuspendLayout()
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
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1203, 234)
        Me.DGV.TabIndex = 0
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "查询零售单"
        '
        'chkzt_sale
        '
        Me.chkzt_sale.AutoSize = True
        Me.chkzt_sale.Checked = True
        Me.chkzt_sale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkzt_sale.Location = New System.Drawing.Point(89, 50)
        Me.chkzt_sale.Name = "chkzt_sale"
        Me.chkzt_sale.Size = New System.Drawing.Size(48, 16)
        Me.chkzt_sale.TabIndex = 1
        Me.chkzt_sale.Text = "销售"
        Me.chkzt_sale.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 351)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1203, 234)
        Me.Panel4.TabIndex = 32
        '
        'Optdispmode_dj
        '
        Me.Optdispmode_dj.AutoSize = True
        Me.Optdispmode_dj.Checked = True
        Me.Optdispmode_dj.Location = New System.Drawing.Point(5, 6)
        Me.Optdispmode_dj.Name = "Optdispmode_dj"
        Me.Optdispmode_dj.Size = New System.Drawing.Size(47, 16)
        Me.Optdispmode_dj.TabIndex = 0
        Me.Optdispmode_dj.TabStop = True
        Me.Optdispmode_dj.Text = "单据"
        Me.Optdispmode_dj.UseVisualStyleBackColor = True
        '
        'chkzt_TH
        '
        Me.chkzt_TH.AutoSize = True
        Me.chkzt_TH.Checked = True
        Me.chkzt_TH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkzt_TH.Location = New System.Drawing.Point(148, 50)
        Me.chkzt_TH.Name = "chkzt_TH"
        Me.chkzt_TH.Size = New System.Drawing.Size(48, 16)
        Me.chkzt_TH.TabIndex = 2
        Me.chkzt_TH.Text = "退货"
        Me.chkzt_TH.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(590, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 691
        Me.Label11.Text = "单据备注:"
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Controls.Add(Me.Pandj)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1203, 272)
        Me.Pan_find.TabIndex = 0
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(4, 182)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(587, 81)
        Me.UC_find_windows_sp1.TabIndex = 1
        '
        'Pandj
        '
        Me.Pandj.Controls.Add(Me.UC_jefwsp)
        Me.Pandj.Controls.Add(Me.UC_jefwdj)
        Me.Pandj.Controls.Add(Me.cmbjsfs)
        Me.Pandj.Controls.Add(Me.Label14)
        Me.Pandj.Controls.Add(Me.txtdjj_name)
        Me.Pandj.Controls.Add(Me.chkdjj_name)
        Me.Pandj.Controls.Add(Me.chkonly_disp_ycjs)
        Me.Pandj.Controls.Add(Me.cmbjqbh)
        Me.Pandj.Controls.Add(Me.Label13)
        Me.Pandj.Controls.Add(Me.cmbStoreName)
        Me.Pandj.Controls.Add(Me.cmbhdtype)
        Me.Pandj.Controls.Add(Me.cmbhdname)
        Me.Pandj.Controls.Add(Me.Label8)
        Me.Pandj.Controls.Add(Me.Label12)
        Me.Pandj.Controls.Add(Me.panjszt)
        Me.Pandj.Controls.Add(Me.cmbgh)
        Me.Pandj.Controls.Add(Me.txthykh)
        Me.Pandj.Controls.Add(Me.cmbywy)
        Me.Pandj.Controls.Add(Me.Txtdjbh2)
        Me.Pandj.Controls.Add(Me.DTPrq1)
        Me.Pandj.Controls.Add(Me.DTPrq2)
        Me.Pandj.Controls.Add(Me.Txtdjbh1)
        Me.Pandj.Controls.Add(Me.cmbdjbz)
        Me.Pandj.Controls.Add(Me.Label6)
        Me.Pandj.Controls.Add(Me.Label5)
        Me.Pandj.Controls.Add(Me.Label2)
        Me.Pandj.Controls.Add(Me.btnfind_sp)
        Me.Pandj.Controls.Add(Me.Label11)
        Me.Pandj.Controls.Add(Me.lbywy)
        Me.Pandj.Controls.Add(Me.chkzt_TH)
        Me.Pandj.Controls.Add(Me.chkzt_sale)
        Me.Pandj.Controls.Add(Me.Panel5)
        Me.Pandj.Controls.Add(Me.Label4)
        Me.Pandj.Controls.Add(Me.Label3)
        Me.Pandj.Controls.Add(Me.Label7)
        Me.Pandj.Controls.Add(Me.Label1)
        Me.Pandj.Controls.Add(Me.Label10)
        Me.Pandj.Controls.Add(Me.Label29)
        Me.Pandj.Controls.Add(Me.cmbck)
        Me.Pandj.Controls.Add(Me.Label15)
        Me.Pandj.Location = New System.Drawing.Point(0, 0)
        Me.Pandj.Name = "Pandj"
        Me.Pandj.Size = New System.Drawing.Size(1144, 179)
        Me.Pandj.TabIndex = 0
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(916, 54)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(156, 20)
        Me.cmbjsfs.TabIndex = 719
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(854, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 720
        Me.Label14.Text = "结算方式:"
        '
        'txtdjj_name
        '
        Me.txtdjj_name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtdjj_name.Location = New System.Drawing.Point(916, 25)
        Me.txtdjj_name.Name = "txtdjj_name"
        Me.txtdjj_name.Size = New System.Drawing.Size(156, 21)
        Me.txtdjj_name.TabIndex = 718
        '
        'chkdjj_name
        '
        Me.chkdjj_name.AutoSize = True
        Me.chkdjj_name.Location = New System.Drawing.Point(778, 29)
        Me.chkdjj_name.Name = "chkdjj_name"
        Me.chkdjj_name.Size = New System.Drawing.Size(132, 16)
        Me.chkdjj_name.TabIndex = 717
        Me.chkdjj_name.Text = "代金券结算,券名称:"
        Me.chkdjj_name.UseVisualStyleBackColor = True
        '
        'chkonly_disp_ycjs
        '
        Me.chkonly_disp_ycjs.AutoSize = True
        Me.chkonly_disp_ycjs.Location = New System.Drawing.Point(592, 158)
        Me.chkonly_disp_ycjs.Name = "chkonly_disp_ycjs"
        Me.chkonly_disp_ycjs.Size = New System.Drawing.Size(276, 16)
        Me.chkonly_disp_ycjs.TabIndex = 716
        Me.chkonly_disp_ycjs.Text = "仅显示异常结算单据【是手动变更折扣与金额】"
        Me.chkonly_disp_ycjs.UseVisualStyleBackColor = True
        '
        'cmbjqbh
        '
        Me.cmbjqbh.FormattingEnabled = True
        Me.cmbjqbh.Location = New System.Drawing.Point(655, 130)
        Me.cmbjqbh.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbjqbh.Name = "cmbjqbh"
        Me.cmbjqbh.Size = New System.Drawing.Size(95, 20)
        Me.cmbjqbh.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(590, 135)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 713
        Me.Label13.Text = "机器编号:"
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(89, 98)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(173, 20)
        Me.cmbStoreName.TabIndex = 4
        '
        'cmbhdtype
        '
        Me.cmbhdtype.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbhdtype.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbhdtype.FormattingEnabled = True
        Me.cmbhdtype.Location = New System.Drawing.Point(412, 130)
        Me.cmbhdtype.Name = "cmbhdtype"
        Me.cmbhdtype.Size = New System.Drawing.Size(152, 20)
        Me.cmbhdtype.TabIndex = 10
        '
        'cmbhdname
        '
        Me.cmbhdname.FormattingEnabled = True
        Me.cmbhdname.Location = New System.Drawing.Point(412, 156)
        Me.cmbhdname.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbhdname.Name = "cmbhdname"
        Me.cmbhdname.Size = New System.Drawing.Size(152, 20)
        Me.cmbhdname.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(326, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 711
        Me.Label8.Text = "参加活动名称:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(326, 135)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 12)
        Me.Label12.TabIndex = 710
        Me.Label12.Text = "参加活动类型:"
        '
        'panjszt
        '
        Me.panjszt.Controls.Add(Me.chkjszt_qk)
        Me.panjszt.Controls.Add(Me.chkjszt_jq)
        Me.panjszt.Controls.Add(Me.Label9)
        Me.panjszt.Location = New System.Drawing.Point(14, 67)
        Me.panjszt.Margin = New System.Windows.Forms.Padding(2)
        Me.panjszt.Name = "panjszt"
        Me.panjszt.Size = New System.Drawing.Size(292, 21)
        Me.panjszt.TabIndex = 3
        '
        'chkjszt_qk
        '
        Me.chkjszt_qk.AutoSize = True
        Me.chkjszt_qk.Checked = True
        Me.chkjszt_qk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkjszt_qk.Location = New System.Drawing.Point(134, 3)
        Me.chkjszt_qk.Name = "chkjszt_qk"
        Me.chkjszt_qk.Size = New System.Drawing.Size(48, 16)
        Me.chkjszt_qk.TabIndex = 1
        Me.chkjszt_qk.Text = "欠款"
        Me.chkjszt_qk.UseVisualStyleBackColor = True
        '
        'chkjszt_jq
        '
        Me.chkjszt_jq.AutoSize = True
        Me.chkjszt_jq.Checked = True
        Me.chkjszt_jq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkjszt_jq.Location = New System.Drawing.Point(75, 4)
        Me.chkjszt_jq.Name = "chkjszt_jq"
        Me.chkjszt_jq.Size = New System.Drawing.Size(48, 16)
        Me.chkjszt_jq.TabIndex = 0
        Me.chkjszt_jq.Text = "结清"
        Me.chkjszt_jq.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 706
        Me.Label9.Text = "结算状态:"
        '
        'cmbgh
        '
        Me.cmbgh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbgh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgh.FormattingEnabled = True
        Me.cmbgh.Location = New System.Drawing.Point(655, 52)
        Me.cmbgh.Name = "cmbgh"
        Me.cmbgh.Size = New System.Drawing.Size(95, 20)
        Me.cmbgh.TabIndex = 13
        '
        'txthykh
        '
        Me.txthykh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthykh.Location = New System.Drawing.Point(655, 25)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(94, 21)
        Me.txthykh.TabIndex = 12
        '
        'cmbywy
        '
        Me.cmbywy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbywy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbywy.FormattingEnabled = True
        Me.cmbywy.Location = New System.Drawing.Point(655, 78)
        Me.cmbywy.Name = "cmbywy"
        Me.cmbywy.Size = New System.Drawing.Size(95, 20)
        Me.cmbywy.TabIndex = 14
        '
        'Txtdjbh2
        '
        Me.Txtdjbh2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtdjbh2.Location = New System.Drawing.Point(412, 50)
        Me.Txtdjbh2.Name = "Txtdjbh2"
        Me.Txtdjbh2.Size = New System.Drawing.Size(151, 21)
        Me.Txtdjbh2.TabIndex = 7
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(412, 77)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(152, 21)
        Me.DTPrq1.TabIndex = 8
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(412, 104)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(152, 21)
        Me.DTPrq2.TabIndex = 9
        '
        'Txtdjbh1
        '
        Me.Txtdjbh1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtdjbh1.Location = New System.Drawing.Point(412, 25)
        Me.Txtdjbh1.Name = "Txtdjbh1"
        Me.Txtdjbh1.Size = New System.Drawing.Size(151, 21)
        Me.Txtdjbh1.TabIndex = 6
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(655, 104)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(95, 20)
        Me.cmbdjbz.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(613, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 699
        Me.Label6.Text = "工号:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 697
        Me.Label5.Text = "门店名称:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(590, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 695
        Me.Label2.Text = "会员卡号:"
        '
        'btnfind_sp
        '
        Me.btnfind_sp.Location = New System.Drawing.Point(21, 154)
        Me.btnfind_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.btnfind_sp.Name = "btnfind_sp"
        Me.btnfind_sp.Size = New System.Drawing.Size(134, 22)
        Me.btnfind_sp.TabIndex = 17
        Me.btnfind_sp.Text = "增加商品筛选条件▼"
        Me.btnfind_sp.UseVisualStyleBackColor = True
        '
        'lbywy
        '
        Me.lbywy.AutoSize = True
        Me.lbywy.Location = New System.Drawing.Point(602, 84)
        Me.lbywy.Name = "lbywy"
        Me.lbywy.Size = New System.Drawing.Size(47, 12)
        Me.lbywy.TabIndex = 676
        Me.lbywy.Text = "业务员:"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Optdispmode_tj)
        Me.Panel5.Controls.Add(Me.Optdispmode_mx)
        Me.Panel5.Controls.Add(Me.Optdispmode_dj)
        Me.Panel5.Location = New System.Drawing.Point(84, 25)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(221, 24)
        Me.Panel5.TabIndex = 0
        '
        'Optdispmode_tj
        '
        Me.Optdispmode_tj.AutoSize = True
        Me.Optdispmode_tj.Location = New System.Drawing.Point(144, 6)
        Me.Optdispmode_tj.Name = "Optdispmode_tj"
        Me.Optdispmode_tj.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_tj.TabIndex = 2
        Me.Optdispmode_tj.Text = "商品汇总"
        Me.Optdispmode_tj.UseVisualStyleBackColor = True
        '
        'Optdispmode_mx
        '
        Me.Optdispmode_mx.AutoSize = True
        Me.Optdispmode_mx.Location = New System.Drawing.Point(63, 6)
        Me.Optdispmode_mx.Name = "Optdispmode_mx"
        Me.Optdispmode_mx.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_mx.TabIndex = 1
        Me.Optdispmode_mx.Text = "商品明细"
        Me.Optdispmode_mx.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 671
        Me.Label4.Text = "显示方式:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 663
        Me.Label3.Text = "业务类型:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 12)
        Me.Label7.TabIndex = 661
        Me.Label7.Text = "单据条件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(370, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 660
        Me.Label1.Text = "终止:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(314, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 12)
        Me.Label10.TabIndex = 658
        Me.Label10.Text = "零售单号  起始:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(314, 83)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(95, 12)
        Me.Label29.TabIndex = 656
        Me.Label29.Text = "销售日期  起始:"
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(89, 126)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(173, 20)
        Me.cmbck.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 654
        Me.Label15.Text = "出货仓库:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btnchgbz)
        Me.Panel2.Controls.Add(Me.BtnSelect_djbh)
        Me.Panel2.Controls.Add(Me.btnjsqkd)
        Me.Panel2.Controls.Add(Me.btnlook)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(766, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(541, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 7
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(466, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 6
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(379, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 5
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnchgbz
        '
        Me.btnchgbz.AutoSize = True
        Me.btnchgbz.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchgbz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchgbz.Location = New System.Drawing.Point(304, 5)
        Me.btnchgbz.Name = "btnchgbz"
        Me.btnchgbz.Size = New System.Drawing.Size(75, 30)
        Me.btnchgbz.TabIndex = 4
        Me.btnchgbz.Text = "更改备注"
        Me.btnchgbz.UseVisualStyleBackColor = True
        '
        'BtnSelect_djbh
        '
        Me.BtnSelect_djbh.AutoSize = True
        Me.BtnSelect_djbh.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelect_djbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSelect_djbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_djbh.Location = New System.Drawing.Point(229, 5)
        Me.BtnSelect_djbh.Name = "BtnSelect_djbh"
        Me.BtnSelect_djbh.Size = New System.Drawing.Size(75, 30)
        Me.BtnSelect_djbh.TabIndex = 3
        Me.BtnSelect_djbh.Text = "选择单据"
        Me.BtnSelect_djbh.UseVisualStyleBackColor = True
        Me.BtnSelect_djbh.Visible = False
        '
        'btnjsqkd
        '
        Me.btnjsqkd.AutoSize = True
        Me.btnjsqkd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnjsqkd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnjsqkd.Location = New System.Drawing.Point(154, 5)
        Me.btnjsqkd.Name = "btnjsqkd"
        Me.btnjsqkd.Size = New System.Drawing.Size(75, 30)
        Me.btnjsqkd.TabIndex = 2
        Me.btnjsqkd.Text = "&S 欠款结算"
        Me.btnjsqkd.UseVisualStyleBackColor = True
        '
        'btnlook
        '
        Me.btnlook.AutoSize = True
        Me.btnlook.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlook.Location = New System.Drawing.Point(79, 5)
        Me.btnlook.Name = "btnlook"
        Me.btnlook.Size = New System.Drawing.Size(75, 30)
        Me.btnlook.TabIndex = 1
        Me.btnlook.Text = "&L 查看单据"
        Me.btnlook.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 查询"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1203, 44)
        Me.Pan_btn.TabIndex = 1
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(1203, 35)
        Me.panmain.TabIndex = 30
        '
        'UC_jefwsp
        '
        Me.UC_jefwsp.Location = New System.Drawing.Point(774, 81)
        Me.UC_jefwsp.Name = "UC_jefwsp"
        Me.UC_jefwsp.Size = New System.Drawing.Size(352, 27)
        Me.UC_jefwsp.TabIndex = 728
        '
        'UC_jefwdj
        '
        Me.UC_jefwdj.Location = New System.Drawing.Point(774, 81)
        Me.UC_jefwdj.Name = "UC_jefwdj"
        Me.UC_jefwdj.Size = New System.Drawing.Size(352, 27)
        Me.UC_jefwdj.TabIndex = 727
        '
        'frmqt_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1203, 585)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt_find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查询零售单"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Pan_find.ResumeLayout(False)
        Me.Pandj.ResumeLayout(False)
        Me.Pandj.PerformLayout()
        Me.panjszt.ResumeLayout(False)
        Me.panjszt.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
