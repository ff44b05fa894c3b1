Partial Class FrmDoc_Tool_Chg
     Inherits System.Windows.Forms.Form

     'NOTE: The following procedure is required by the Windows Form Designer
     'It can be modified using the Windows Form Designer.  
     'Do not modify it using the code editor.
     <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
          Me.Panel5 = New System.Windows.Forms.Panel()
          Me.TabChgTool = New System.Windows.Forms.TabControl()
          Me.TabPage1 = New System.Windows.Forms.TabPage()
          Me.btnkw_del = New System.Windows.Forms.Button()
          Me.btnkwgl = New System.Windows.Forms.Button()
          Me.Label34 = New System.Windows.Forms.Label()
          Me.btnkw_add = New System.Windows.Forms.Button()
          Me.txttcds = New System.Windows.Forms.TextBox()
          Me.btnchg_tcds = New System.Windows.Forms.Button()
          Me.Label38 = New System.Windows.Forms.Label()
          Me.cmbzz = New System.Windows.Forms.ComboBox()
          Me.btnchgzz = New System.Windows.Forms.Button()
          Me.Label27 = New System.Windows.Forms.Label()
          Me.cmbdw = New System.Windows.Forms.ComboBox()
          Me.btnchgdw = New System.Windows.Forms.Button()
          Me.Label18 = New System.Windows.Forms.Label()
          Me.DTPthrq = New System.Windows.Forms.DateTimePicker()
          Me.txtthrq = New System.Windows.Forms.TextBox()
          Me.btnchgthrq = New System.Windows.Forms.Button()
          Me.Label37 = New System.Windows.Forms.Label()
          Me.Btnqtsx_GEt = New System.Windows.Forms.Button()
          Me.txtkcxx = New System.Windows.Forms.TextBox()
          Me.btnchg_kcxx = New System.Windows.Forms.Button()
          Me.Label33 = New System.Windows.Forms.Label()
          Me.txtkcsx = New System.Windows.Forms.TextBox()
          Me.btnchg_kcsx = New System.Windows.Forms.Button()
          Me.Label32 = New System.Windows.Forms.Label()
          Me.cmbgys = New System.Windows.Forms.ComboBox()
          Me.btnchggys = New System.Windows.Forms.Button()
          Me.Label23 = New System.Windows.Forms.Label()
          Me.cmbqtsx1 = New WindowsApplication1.ComboBoxTreeView()
          Me.btnchgqtsx1 = New System.Windows.Forms.Button()
          Me.Label22 = New System.Windows.Forms.Label()
          Me.Label3 = New System.Windows.Forms.Label()
          Me.btnchg_zt_kctx = New System.Windows.Forms.Button()
          Me.btnchg_zt_stop = New System.Windows.Forms.Button()
          Me.btnchg_zt_qk = New System.Windows.Forms.Button()
          Me.btnchg_zt_jf = New System.Windows.Forms.Button()
          Me.btnchg_zt_tzs = New System.Windows.Forms.Button()
          Me.Chkkctx_flag = New System.Windows.Forms.CheckBox()
          Me.Chkstop_flag = New System.Windows.Forms.CheckBox()
          Me.Chkqkflag = New System.Windows.Forms.CheckBox()
          Me.Chkjfsp_flag = New System.Windows.Forms.CheckBox()
          Me.Chktzs_flag = New System.Windows.Forms.CheckBox()
          Me.BtnLb_GEt = New System.Windows.Forms.Button()
          Me.btnchglb = New System.Windows.Forms.Button()
          Me.Label2 = New System.Windows.Forms.Label()
          Me.cmblb = New WindowsApplication1.ComboBoxTreeView()
          Me.TabPage2 = New System.Windows.Forms.TabPage()
          Me.Label29 = New System.Windows.Forms.Label()
          Me.optcyzk = New System.Windows.Forms.RadioButton()
          Me.optaddzk = New System.Windows.Forms.RadioButton()
          Me.txtcyzk = New System.Windows.Forms.TextBox()
          Me.txtaddzk = New System.Windows.Forms.TextBox()
          Me.cmbsouzk = New System.Windows.Forms.ComboBox()
          Me.btnchgzk2 = New System.Windows.Forms.Button()
          Me.Label24 = New System.Windows.Forms.Label()
          Me.cmbnewzk = New System.Windows.Forms.ComboBox()
          Me.btnchgzk = New System.Windows.Forms.Button()
          Me.Label6 = New System.Windows.Forms.Label()
          Me.txtchgzk_zk = New System.Windows.Forms.TextBox()
          Me.Label5 = New System.Windows.Forms.Label()
          Me.Label4 = New System.Windows.Forms.Label()
          Me.cmbzk = New System.Windows.Forms.ComboBox()
          Me.TabPage3 = New System.Windows.Forms.TabPage()
          Me.Panjhdj = New System.Windows.Forms.Panel()
          Me.Label11 = New System.Windows.Forms.Label()
          Me.txtchgdj_je = New System.Windows.Forms.TextBox()
          Me.optje = New System.Windows.Forms.RadioButton()
          Me.Label10 = New System.Windows.Forms.Label()
          Me.txtchgdj_zk = New System.Windows.Forms.TextBox()
          Me.optzk = New System.Windows.Forms.RadioButton()
          Me.Label7 = New System.Windows.Forms.Label()
          Me.Label20 = New System.Windows.Forms.Label()
          Me.Label21 = New System.Windows.Forms.Label()
          Me.Label19 = New System.Windows.Forms.Label()
          Me.Label1 = New System.Windows.Forms.Label()
          Me.Label12 = New System.Windows.Forms.Label()
          Me.cmbdjsou = New System.Windows.Forms.ComboBox()
          Me.btnchgdj = New System.Windows.Forms.Button()
          Me.Label8 = New System.Windows.Forms.Label()
          Me.Label9 = New System.Windows.Forms.Label()
          Me.cmbdjnew = New System.Windows.Forms.ComboBox()
          Me.TabPage4 = New System.Windows.Forms.TabPage()
          Me.Label31 = New System.Windows.Forms.Label()
          Me.cmbsouhylb = New System.Windows.Forms.ComboBox()
          Me.btnchghylbzk_add = New System.Windows.Forms.Button()
          Me.txtchghylb_addzk = New System.Windows.Forms.TextBox()
          Me.Label30 = New System.Windows.Forms.Label()
          Me.cmbnewhylb = New System.Windows.Forms.ComboBox()
          Me.btnchghylbzk = New System.Windows.Forms.Button()
          Me.Label13 = New System.Windows.Forms.Label()
          Me.txtchghylb_zk = New System.Windows.Forms.TextBox()
          Me.Label14 = New System.Windows.Forms.Label()
          Me.Label15 = New System.Windows.Forms.Label()
          Me.cmbhylb = New System.Windows.Forms.ComboBox()
          Me.TabPage5 = New System.Windows.Forms.TabPage()
          Me.Panel4 = New System.Windows.Forms.Panel()
          Me.txtfdjg_hyzk = New System.Windows.Forms.TextBox()
          Me.Label28 = New System.Windows.Forms.Label()
          Me.btnfdjg_hyzk = New System.Windows.Forms.Button()
          Me.Panel3 = New System.Windows.Forms.Panel()
          Me.txtfdjg_lszk = New System.Windows.Forms.TextBox()
          Me.Label25 = New System.Windows.Forms.Label()
          Me.btnfdjg_lszk = New System.Windows.Forms.Button()
          Me.Panel7 = New System.Windows.Forms.Panel()
          Me.cmbfdjg_dsg = New System.Windows.Forms.ComboBox()
          Me.Label17 = New System.Windows.Forms.Label()
          Me.btnchgfdjg_jgAndZk = New System.Windows.Forms.Button()
          Me.Panel6 = New System.Windows.Forms.Panel()
          Me.btnchgfdjg_flag = New System.Windows.Forms.Button()
          Me.chkfdjg_flag = New System.Windows.Forms.CheckBox()
          Me.Label16 = New System.Windows.Forms.Label()
          Me.cmbfdjg_sou = New System.Windows.Forms.ComboBox()
          Me.TabPage7 = New System.Windows.Forms.TabPage()
          Me.btnchg_re_cmp_lszk_qz = New System.Windows.Forms.Button()
          Me.Label26 = New System.Windows.Forms.Label()
          Me.TabPage6 = New System.Windows.Forms.TabPage()
          Me.btnchgcpbh_ok = New System.Windows.Forms.Button()
          Me.txtnewbh = New System.Windows.Forms.TextBox()
          Me.Label46 = New System.Windows.Forms.Label()
          Me.btnchgcpbh_cpqd = New System.Windows.Forms.Button()
          Me.txtsoubh = New System.Windows.Forms.TextBox()
          Me.Label45 = New System.Windows.Forms.Label()
          Me.Label44 = New System.Windows.Forms.Label()
          Me.Label43 = New System.Windows.Forms.Label()
          Me.Label42 = New System.Windows.Forms.Label()
          Me.Label41 = New System.Windows.Forms.Label()
          Me.Label40 = New System.Windows.Forms.Label()
          Me.Label39 = New System.Windows.Forms.Label()
          Me.Panel2 = New System.Windows.Forms.Panel()
          Me.Panel1 = New System.Windows.Forms.Panel()
          Me.btnclose = New System.Windows.Forms.Button()
          Me.LBmain = New System.Windows.Forms.Label()
          Me.Panel5.SuspendLayout()
          Me.TabChgTool.SuspendLayout()
          Me.TabPage1.SuspendLayout()
          Me.TabPage2.SuspendLayout()
          Me.TabPage3.SuspendLayout()
          Me.Panjhdj.SuspendLayout()
          Me.TabPage4.SuspendLayout()
          Me.TabPage5.SuspendLayout()
          Me.Panel4.SuspendLayout()
          Me.Panel3.SuspendLayout()
          Me.Panel7.SuspendLayout()
          Me.Panel6.SuspendLayout()
          Me.TabPage7.SuspendLayout()
          Me.TabPage6.SuspendLayout()
          Me.Panel1.SuspendLayout()
          Me.SuspendLayout()
          '
          'Panel5
          '
          Me.Panel5.Controls.Add(Me.TabChgTool)
          Me.Panel5.Controls.Add(Me.Panel2)
          Me.Panel5.Controls.Add(Me.Panel1)
          Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
          Me.Panel5.Location = New System.Drawing.Point(0, 0)
          Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
          Me.Panel5.Name = "Panel5"
          Me.Panel5.Size = New System.Drawing.Size(682, 637)
          Me.Panel5.TabIndex = 12
          '
          'TabChgTool
          '
          Me.TabChgTool.Controls.Add(Me.TabPage1)
          Me.TabChgTool.Controls.Add(Me.TabPage2)
          Me.TabChgTool.Controls.Add(Me.TabPage3)
          Me.TabChgTool.Controls.Add(Me.TabPage4)
          Me.TabChgTool.Controls.Add(Me.TabPage5)
          Me.TabChgTool.Controls.Add(Me.TabPage7)
          Me.TabChgTool.Controls.Add(Me.TabPage6)
          Me.TabChgTool.Dock = System.Windows.Forms.DockStyle.Fill
          Me.TabChgTool.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
          Me.TabChgTool.ItemSize = New System.Drawing.Size(177, 30)
          Me.TabChgTool.Location = New System.Drawing.Point(0, 48)
          Me.TabChgTool.Margin = New System.Windows.Forms.Padding(2)
          Me.TabChgTool.Name = "TabChgTool"
          Me.TabChgTool.SelectedIndex = 0
          Me.TabChgTool.Size = New System.Drawing.Size(682, 589)
          Me.TabChgTool.TabIndex = 6
          '
          'TabPage1
          '
          Me.TabPage1.Controls.Add(Me.btnkw_del)
          Me.TabPage1.Controls.Add(Me.btnkwgl)
          Me.TabPage1.Controls.Add(Me.Label34)
          Me.TabPage1.Controls.Add(Me.btnkw_add)
          Me.TabPage1.Controls.Add(Me.txttcds)
          Me.TabPage1.Controls.Add(Me.btnchg_tcds)
          Me.TabPage1.Controls.Add(Me.Label38)
          Me.TabPage1.Controls.Add(Me.cmbzz)
          Me.TabPage1.Controls.Add(Me.btnchgzz)
          Me.TabPage1.Controls.Add(Me.Label27)
          Me.TabPage1.Controls.Add(Me.cmbdw)
          Me.TabPage1.Controls.Add(Me.btnchgdw)
          Me.TabPage1.Controls.Add(Me.Label18)
          Me.TabPage1.Controls.Add(Me.DTPthrq)
          Me.TabPage1.Controls.Add(Me.txtthrq)
          Me.TabPage1.Controls.Add(Me.btnchgthrq)
          Me.TabPage1.Controls.Add(Me.Label37)
          Me.TabPage1.Controls.Add(Me.Btnqtsx_GEt)
          Me.TabPage1.Controls.Add(Me.txtkcxx)
          Me.TabPage1.Controls.Add(Me.btnchg_kcxx)
          Me.TabPage1.Controls.Add(Me.Label33)
          Me.TabPage1.Controls.Add(Me.txtkcsx)
          Me.TabPage1.Controls.Add(Me.btnchg_kcsx)
          Me.TabPage1.Controls.Add(Me.Label32)
          Me.TabPage1.Controls.Add(Me.cmbgys)
          Me.TabPage1.Controls.Add(Me.btnchggys)
          Me.TabPage1.Controls.Add(Me.Label23)
          Me.TabPage1.Controls.Add(Me.cmbqtsx1)
          Me.TabPage1.Controls.Add(Me.btnchgqtsx1)
          Me.TabPage1.Controls.Add(Me.Label22)
          Me.TabPage1.Controls.Add(Me.Label3)
          Me.TabPage1.Controls.Add(Me.btnchg_zt_kctx)
          Me.TabPage1.Controls.Add(Me.btnchg_zt_stop)
          Me.TabPage1.Controls.Add(Me.btnchg_zt_qk)
          Me.TabPage1.Controls.Add(Me.btnchg_zt_jf)
          Me.TabPage1.Controls.Add(Me.btnchg_zt_tzs)
          Me.TabPage1.Controls.Add(Me.Chkkctx_flag)
          Me.TabPage1.Controls.Add(Me.Chkstop_flag)
          Me.TabPage1.Controls.Add(Me.Chkqkflag)
          Me.TabPage1.Controls.Add(Me.Chkjfsp_flag)
          Me.TabPage1.Controls.Add(Me.Chktzs_flag)
          Me.TabPage1.Controls.Add(Me.BtnLb_GEt)
          Me.TabPage1.Controls.Add(Me.btnchglb)
          Me.TabPage1.Controls.Add(Me.Label2)
          Me.TabPage1.Controls.Add(Me.cmblb)
          Me.TabPage1.Location = New System.Drawing.Point(4, 34)
          Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
          Me.TabPage1.Name = "TabPage1"
          Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
          Me.TabPage1.Size = New System.Drawing.Size(674, 551)
          Me.TabPage1.TabIndex = 0
          Me.TabPage1.Text = "更改类别、状态"
          Me.TabPage1.UseVisualStyleBackColor = True
          '
          'btnkw_del
          '
          Me.btnkw_del.AutoSize = True
          Me.btnkw_del.Location = New System.Drawing.Point(319, 489)
          Me.btnkw_del.Margin = New System.Windows.Forms.Padding(2)
          Me.btnkw_del.Name = "btnkw_del"
          Me.btnkw_del.Size = New System.Drawing.Size(111, 29)
          Me.btnkw_del.TabIndex = 53
          Me.btnkw_del.Text = "商品统一删除库位"
          Me.btnkw_del.UseVisualStyleBackColor = True
          '
          'btnkwgl
          '
          Me.btnkwgl.AutoSize = True
          Me.btnkwgl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
          Me.btnkwgl.Location = New System.Drawing.Point(108, 489)
          Me.btnkwgl.Name = "btnkwgl"
          Me.btnkwgl.Size = New System.Drawing.Size(93, 29)
          Me.btnkwgl.TabIndex = 52
          Me.btnkwgl.Text = "库位信息维护"
          Me.btnkwgl.UseVisualStyleBackColor = True
          '
          'Label34
          '
          Me.Label34.AutoSize = True
          Me.Label34.Location = New System.Drawing.Point(44, 498)
          Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label34.Name = "Label34"
          Me.Label34.Size = New System.Drawing.Size(59, 12)
          Me.Label34.TabIndex = 51
          Me.Label34.Text = "统一库位:"
          '
          'btnkw_add
          '
          Me.btnkw_add.AutoSize = True
          Me.btnkw_add.Location = New System.Drawing.Point(204, 489)
          Me.btnkw_add.Margin = New System.Windows.Forms.Padding(2)
          Me.btnkw_add.Name = "btnkw_add"
          Me.btnkw_add.Size = New System.Drawing.Size(111, 29)
          Me.btnkw_add.TabIndex = 50
          Me.btnkw_add.Text = "商品统一添加库位"
          Me.btnkw_add.UseVisualStyleBackColor = True
          '
          'txttcds
          '
          Me.txttcds.Location = New System.Drawing.Point(116, 243)
          Me.txttcds.Margin = New System.Windows.Forms.Padding(2)
          Me.txttcds.Name = "txttcds"
          Me.txttcds.Size = New System.Drawing.Size(76, 21)
          Me.txttcds.TabIndex = 49
          '
          'btnchg_tcds
          '
          Me.btnchg_tcds.Location = New System.Drawing.Point(213, 239)
          Me.btnchg_tcds.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_tcds.Name = "btnchg_tcds"
          Me.btnchg_tcds.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_tcds.TabIndex = 47
          Me.btnchg_tcds.Text = "更改"
          Me.btnchg_tcds.UseVisualStyleBackColor = True
          '
          'Label38
          '
          Me.Label38.AutoSize = True
          Me.Label38.Location = New System.Drawing.Point(38, 252)
          Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label38.Name = "Label38"
          Me.Label38.Size = New System.Drawing.Size(65, 12)
          Me.Label38.TabIndex = 48
          Me.Label38.Text = "提成点数 ="
          '
          'cmbzz
          '
          Me.cmbzz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
          Me.cmbzz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
          Me.cmbzz.FormattingEnabled = True
          Me.cmbzz.Location = New System.Drawing.Point(115, 192)
          Me.cmbzz.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbzz.Name = "cmbzz"
          Me.cmbzz.Size = New System.Drawing.Size(193, 20)
          Me.cmbzz.TabIndex = 44
          '
          'btnchgzz
          '
          Me.btnchgzz.Location = New System.Drawing.Point(359, 187)
          Me.btnchgzz.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgzz.Name = "btnchgzz"
          Me.btnchgzz.Size = New System.Drawing.Size(70, 26)
          Me.btnchgzz.TabIndex = 45
          Me.btnchgzz.Text = "更改"
          Me.btnchgzz.UseVisualStyleBackColor = True
          '
          'Label27
          '
          Me.Label27.AutoSize = True
          Me.Label27.Location = New System.Drawing.Point(68, 199)
          Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label27.Name = "Label27"
          Me.Label27.Size = New System.Drawing.Size(35, 12)
          Me.Label27.TabIndex = 46
          Me.Label27.Text = "著作:"
          '
          'cmbdw
          '
          Me.cmbdw.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
          Me.cmbdw.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
          Me.cmbdw.FormattingEnabled = True
          Me.cmbdw.Location = New System.Drawing.Point(115, 156)
          Me.cmbdw.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbdw.Name = "cmbdw"
          Me.cmbdw.Size = New System.Drawing.Size(193, 20)
          Me.cmbdw.TabIndex = 41
          '
          'btnchgdw
          '
          Me.btnchgdw.Location = New System.Drawing.Point(359, 151)
          Me.btnchgdw.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgdw.Name = "btnchgdw"
          Me.btnchgdw.Size = New System.Drawing.Size(70, 26)
          Me.btnchgdw.TabIndex = 42
          Me.btnchgdw.Text = "更改"
          Me.btnchgdw.UseVisualStyleBackColor = True
          '
          'Label18
          '
          Me.Label18.AutoSize = True
          Me.Label18.Location = New System.Drawing.Point(44, 163)
          Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label18.Name = "Label18"
          Me.Label18.Size = New System.Drawing.Size(59, 12)
          Me.Label18.TabIndex = 43
          Me.Label18.Text = "商品单位:"
          '
          'DTPthrq
          '
          Me.DTPthrq.CustomFormat = "yyyy-MM-dd"
          Me.DTPthrq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
          Me.DTPthrq.Location = New System.Drawing.Point(313, 120)
          Me.DTPthrq.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
          Me.DTPthrq.Name = "DTPthrq"
          Me.DTPthrq.Size = New System.Drawing.Size(18, 21)
          Me.DTPthrq.TabIndex = 40
          '
          'txtthrq
          '
          Me.txtthrq.Location = New System.Drawing.Point(115, 120)
          Me.txtthrq.Margin = New System.Windows.Forms.Padding(2)
          Me.txtthrq.Name = "txtthrq"
          Me.txtthrq.Size = New System.Drawing.Size(193, 21)
          Me.txtthrq.TabIndex = 39
          '
          'btnchgthrq
          '
          Me.btnchgthrq.Location = New System.Drawing.Point(358, 115)
          Me.btnchgthrq.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgthrq.Name = "btnchgthrq"
          Me.btnchgthrq.Size = New System.Drawing.Size(70, 26)
          Me.btnchgthrq.TabIndex = 37
          Me.btnchgthrq.Text = "更改"
          Me.btnchgthrq.UseVisualStyleBackColor = True
          '
          'Label37
          '
          Me.Label37.AutoSize = True
          Me.Label37.Location = New System.Drawing.Point(44, 129)
          Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label37.Name = "Label37"
          Me.Label37.Size = New System.Drawing.Size(59, 12)
          Me.Label37.TabIndex = 38
          Me.Label37.Text = "退货日期:"
          '
          'Btnqtsx_GEt
          '
          Me.Btnqtsx_GEt.Image = My.Resources.Resources.放大镜
          Me.Btnqtsx_GEt.Location = New System.Drawing.Point(311, 51)
          Me.Btnqtsx_GEt.Name = "Btnqtsx_GEt"
          Me.Btnqtsx_GEt.Size = New System.Drawing.Size(30, 21)
          Me.Btnqtsx_GEt.TabIndex = 36
          Me.Btnqtsx_GEt.UseVisualStyleBackColor = True
          '
          'txtkcxx
          '
          Me.txtkcxx.Location = New System.Drawing.Point(115, 317)
          Me.txtkcxx.Margin = New System.Windows.Forms.Padding(2)
          Me.txtkcxx.Name = "txtkcxx"
          Me.txtkcxx.Size = New System.Drawing.Size(76, 21)
          Me.txtkcxx.TabIndex = 35
          '
          'btnchg_kcxx
          '
          Me.btnchg_kcxx.Location = New System.Drawing.Point(212, 313)
          Me.btnchg_kcxx.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_kcxx.Name = "btnchg_kcxx"
          Me.btnchg_kcxx.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_kcxx.TabIndex = 33
          Me.btnchg_kcxx.Text = "更改"
          Me.btnchg_kcxx.UseVisualStyleBackColor = True
          '
          'Label33
          '
          Me.Label33.AutoSize = True
          Me.Label33.Location = New System.Drawing.Point(38, 326)
          Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label33.Name = "Label33"
          Me.Label33.Size = New System.Drawing.Size(65, 12)
          Me.Label33.TabIndex = 34
          Me.Label33.Text = "库存下限 ="
          '
          'txtkcsx
          '
          Me.txtkcsx.Location = New System.Drawing.Point(115, 281)
          Me.txtkcsx.Margin = New System.Windows.Forms.Padding(2)
          Me.txtkcsx.Name = "txtkcsx"
          Me.txtkcsx.Size = New System.Drawing.Size(76, 21)
          Me.txtkcsx.TabIndex = 32
          '
          'btnchg_kcsx
          '
          Me.btnchg_kcsx.Location = New System.Drawing.Point(212, 277)
          Me.btnchg_kcsx.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_kcsx.Name = "btnchg_kcsx"
          Me.btnchg_kcsx.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_kcsx.TabIndex = 30
          Me.btnchg_kcsx.Text = "更改"
          Me.btnchg_kcsx.UseVisualStyleBackColor = True
          '
          'Label32
          '
          Me.Label32.AutoSize = True
          Me.Label32.Location = New System.Drawing.Point(38, 290)
          Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label32.Name = "Label32"
          Me.Label32.Size = New System.Drawing.Size(65, 12)
          Me.Label32.TabIndex = 31
          Me.Label32.Text = "库存上限 ="
          '
          'cmbgys
          '
          Me.cmbgys.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
          Me.cmbgys.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
          Me.cmbgys.FormattingEnabled = True
          Me.cmbgys.Location = New System.Drawing.Point(115, 86)
          Me.cmbgys.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbgys.Name = "cmbgys"
          Me.cmbgys.Size = New System.Drawing.Size(193, 20)
          Me.cmbgys.TabIndex = 7
          '
          'btnchggys
          '
          Me.btnchggys.Location = New System.Drawing.Point(358, 81)
          Me.btnchggys.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchggys.Name = "btnchggys"
          Me.btnchggys.Size = New System.Drawing.Size(70, 26)
          Me.btnchggys.TabIndex = 8
          Me.btnchggys.Text = "更改"
          Me.btnchggys.UseVisualStyleBackColor = True
          '
          'Label23
          '
          Me.Label23.AutoSize = True
          Me.Label23.Location = New System.Drawing.Point(32, 93)
          Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label23.Name = "Label23"
          Me.Label23.Size = New System.Drawing.Size(71, 12)
          Me.Label23.TabIndex = 28
          Me.Label23.Text = "选择供应商:"
          '
          'cmbqtsx1
          '
          Me.cmbqtsx1.Allow_New_LB = False
          Me.cmbqtsx1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
          Me.cmbqtsx1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
          Me.cmbqtsx1.FormattingEnabled = True
          Me.cmbqtsx1.Location = New System.Drawing.Point(115, 52)
          Me.cmbqtsx1.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbqtsx1.Name = "cmbqtsx1"
          Me.cmbqtsx1.Size = New System.Drawing.Size(193, 20)
          Me.cmbqtsx1.TabIndex = 5
          '
          'btnchgqtsx1
          '
          Me.btnchgqtsx1.Location = New System.Drawing.Point(358, 46)
          Me.btnchgqtsx1.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgqtsx1.Name = "btnchgqtsx1"
          Me.btnchgqtsx1.Size = New System.Drawing.Size(70, 26)
          Me.btnchgqtsx1.TabIndex = 6
          Me.btnchgqtsx1.Text = "更改"
          Me.btnchgqtsx1.UseVisualStyleBackColor = True
          '
          'Label22
          '
          Me.Label22.AutoSize = True
          Me.Label22.Location = New System.Drawing.Point(8, 58)
          Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label22.Name = "Label22"
          Me.Label22.Size = New System.Drawing.Size(95, 12)
          Me.Label22.TabIndex = 25
          Me.Label22.Text = "选择微商城分类:"
          '
          'Label3
          '
          Me.Label3.AutoSize = True
          Me.Label3.Location = New System.Drawing.Point(32, 374)
          Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label3.Name = "Label3"
          Me.Label3.Size = New System.Drawing.Size(71, 12)
          Me.Label3.TabIndex = 18
          Me.Label3.Text = "选择新状态:"
          '
          'btnchg_zt_kctx
          '
          Me.btnchg_zt_kctx.Location = New System.Drawing.Point(434, 403)
          Me.btnchg_zt_kctx.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_zt_kctx.Name = "btnchg_zt_kctx"
          Me.btnchg_zt_kctx.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_zt_kctx.TabIndex = 18
          Me.btnchg_zt_kctx.Text = "更改"
          Me.btnchg_zt_kctx.UseVisualStyleBackColor = True
          '
          'btnchg_zt_stop
          '
          Me.btnchg_zt_stop.Location = New System.Drawing.Point(434, 368)
          Me.btnchg_zt_stop.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_zt_stop.Name = "btnchg_zt_stop"
          Me.btnchg_zt_stop.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_zt_stop.TabIndex = 16
          Me.btnchg_zt_stop.Text = "更改"
          Me.btnchg_zt_stop.UseVisualStyleBackColor = True
          '
          'btnchg_zt_qk
          '
          Me.btnchg_zt_qk.Location = New System.Drawing.Point(194, 438)
          Me.btnchg_zt_qk.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_zt_qk.Name = "btnchg_zt_qk"
          Me.btnchg_zt_qk.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_zt_qk.TabIndex = 14
          Me.btnchg_zt_qk.Text = "更改"
          Me.btnchg_zt_qk.UseVisualStyleBackColor = True
          '
          'btnchg_zt_jf
          '
          Me.btnchg_zt_jf.Location = New System.Drawing.Point(194, 403)
          Me.btnchg_zt_jf.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_zt_jf.Name = "btnchg_zt_jf"
          Me.btnchg_zt_jf.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_zt_jf.TabIndex = 12
          Me.btnchg_zt_jf.Text = "更改"
          Me.btnchg_zt_jf.UseVisualStyleBackColor = True
          '
          'btnchg_zt_tzs
          '
          Me.btnchg_zt_tzs.Location = New System.Drawing.Point(194, 368)
          Me.btnchg_zt_tzs.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_zt_tzs.Name = "btnchg_zt_tzs"
          Me.btnchg_zt_tzs.Size = New System.Drawing.Size(70, 26)
          Me.btnchg_zt_tzs.TabIndex = 10
          Me.btnchg_zt_tzs.Text = "更改"
          Me.btnchg_zt_tzs.UseVisualStyleBackColor = True
          '
          'Chkkctx_flag
          '
          Me.Chkkctx_flag.AutoSize = True
          Me.Chkkctx_flag.Location = New System.Drawing.Point(356, 410)
          Me.Chkkctx_flag.Name = "Chkkctx_flag"
          Me.Chkkctx_flag.Size = New System.Drawing.Size(72, 16)
          Me.Chkkctx_flag.TabIndex = 17
          Me.Chkkctx_flag.Text = "库存提醒"
          Me.Chkkctx_flag.UseVisualStyleBackColor = True
          '
          'Chkstop_flag
          '
          Me.Chkstop_flag.AutoSize = True
          Me.Chkstop_flag.Location = New System.Drawing.Point(356, 374)
          Me.Chkstop_flag.Name = "Chkstop_flag"
          Me.Chkstop_flag.Size = New System.Drawing.Size(72, 16)
          Me.Chkstop_flag.TabIndex = 15
          Me.Chkstop_flag.Text = "停用商品"
          Me.Chkstop_flag.UseVisualStyleBackColor = True
          '
          'Chkqkflag
          '
          Me.Chkqkflag.AutoSize = True
          Me.Chkqkflag.Location = New System.Drawing.Point(116, 445)
          Me.Chkqkflag.Name = "Chkqkflag"
          Me.Chkqkflag.Size = New System.Drawing.Size(48, 16)
          Me.Chkqkflag.TabIndex = 13
          Me.Chkqkflag.Text = "期刊"
          Me.Chkqkflag.UseVisualStyleBackColor = True
          '
          'Chkjfsp_flag
          '
          Me.Chkjfsp_flag.AutoSize = True
          Me.Chkjfsp_flag.Location = New System.Drawing.Point(116, 410)
          Me.Chkjfsp_flag.Name = "Chkjfsp_flag"
          Me.Chkjfsp_flag.Size = New System.Drawing.Size(72, 16)
          Me.Chkjfsp_flag.TabIndex = 11
          Me.Chkjfsp_flag.Text = "积分商品"
          Me.Chkjfsp_flag.UseVisualStyleBackColor = True
          '
          'Chktzs_flag
          '
          Me.Chktzs_flag.AutoSize = True
          Me.Chktzs_flag.Location = New System.Drawing.Point(116, 374)
          Me.Chktzs_flag.Name = "Chktzs_flag"
          Me.Chktzs_flag.Size = New System.Drawing.Size(60, 16)
          Me.Chktzs_flag.TabIndex = 9
          Me.Chktzs_flag.Text = "套装书"
          Me.Chktzs_flag.UseVisualStyleBackColor = True
          '
          'BtnLb_GEt
          '
          Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
          Me.BtnLb_GEt.Location = New System.Drawing.Point(311, 17)
          Me.BtnLb_GEt.Name = "BtnLb_GEt"
          Me.BtnLb_GEt.Size = New System.Drawing.Size(30, 21)
          Me.BtnLb_GEt.TabIndex = 1
          Me.BtnLb_GEt.UseVisualStyleBackColor = True
          '
          'btnchglb
          '
          Me.btnchglb.Location = New System.Drawing.Point(358, 13)
          Me.btnchglb.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchglb.Name = "btnchglb"
          Me.btnchglb.Size = New System.Drawing.Size(70, 26)
          Me.btnchglb.TabIndex = 2
          Me.btnchglb.Text = "更改"
          Me.btnchglb.UseVisualStyleBackColor = True
          '
          'Label2
          '
          Me.Label2.AutoSize = True
          Me.Label2.Location = New System.Drawing.Point(32, 25)
          Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label2.Name = "Label2"
          Me.Label2.Size = New System.Drawing.Size(71, 12)
          Me.Label2.TabIndex = 5
          Me.Label2.Text = "选择新类别:"
          '
          'cmblb
          '
          Me.cmblb.Allow_New_LB = False
          Me.cmblb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
          Me.cmblb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
          Me.cmblb.FormattingEnabled = True
          Me.cmblb.Location = New System.Drawing.Point(115, 18)
          Me.cmblb.Margin = New System.Windows.Forms.Padding(2)
          Me.cmblb.Name = "cmblb"
          Me.cmblb.Size = New System.Drawing.Size(193, 20)
          Me.cmblb.TabIndex = 0
          '
          'TabPage2
          '
          Me.TabPage2.Controls.Add(Me.Label29)
          Me.TabPage2.Controls.Add(Me.optcyzk)
          Me.TabPage2.Controls.Add(Me.optaddzk)
          Me.TabPage2.Controls.Add(Me.txtcyzk)
          Me.TabPage2.Controls.Add(Me.txtaddzk)
          Me.TabPage2.Controls.Add(Me.cmbsouzk)
          Me.TabPage2.Controls.Add(Me.btnchgzk2)
          Me.TabPage2.Controls.Add(Me.Label24)
          Me.TabPage2.Controls.Add(Me.cmbnewzk)
          Me.TabPage2.Controls.Add(Me.btnchgzk)
          Me.TabPage2.Controls.Add(Me.Label6)
          Me.TabPage2.Controls.Add(Me.txtchgzk_zk)
          Me.TabPage2.Controls.Add(Me.Label5)
          Me.TabPage2.Controls.Add(Me.Label4)
          Me.TabPage2.Controls.Add(Me.cmbzk)
          Me.TabPage2.Location = New System.Drawing.Point(4, 34)
          Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
          Me.TabPage2.Name = "TabPage2"
          Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
          Me.TabPage2.Size = New System.Drawing.Size(674, 551)
          Me.TabPage2.TabIndex = 1
          Me.TabPage2.Text = "更改折扣"
          Me.TabPage2.UseVisualStyleBackColor = True
          '
          'Label29
          '
          Me.Label29.AutoSize = True
          Me.Label29.ForeColor = System.Drawing.Color.Blue
          Me.Label29.Location = New System.Drawing.Point(12, 280)
          Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label29.Name = "Label29"
          Me.Label29.Size = New System.Drawing.Size(335, 12)
          Me.Label29.TabIndex = 47
          Me.Label29.Text = "乘以的说明: 如: 零售折扣 0.77 = 进货折扣 0.7 乘以 1.1  "
          '
          'optcyzk
          '
          Me.optcyzk.AutoSize = True
          Me.optcyzk.ForeColor = System.Drawing.Color.Blue
          Me.optcyzk.Location = New System.Drawing.Point(253, 179)
          Me.optcyzk.Margin = New System.Windows.Forms.Padding(2)
          Me.optcyzk.Name = "optcyzk"
          Me.optcyzk.Size = New System.Drawing.Size(47, 16)
          Me.optcyzk.TabIndex = 46
          Me.optcyzk.Text = "乘以"
          Me.optcyzk.UseVisualStyleBackColor = True
          '
          'optaddzk
          '
          Me.optaddzk.AutoSize = True
          Me.optaddzk.Checked = True
          Me.optaddzk.ForeColor = System.Drawing.Color.Blue
          Me.optaddzk.Location = New System.Drawing.Point(253, 139)
          Me.optaddzk.Margin = New System.Windows.Forms.Padding(2)
          Me.optaddzk.Name = "optaddzk"
          Me.optaddzk.Size = New System.Drawing.Size(47, 16)
          Me.optaddzk.TabIndex = 45
          Me.optaddzk.TabStop = True
          Me.optaddzk.Text = "加上"
          Me.optaddzk.UseVisualStyleBackColor = True
          '
          'txtcyzk
          '
          Me.txtcyzk.Location = New System.Drawing.Point(309, 178)
          Me.txtcyzk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtcyzk.Name = "txtcyzk"
          Me.txtcyzk.Size = New System.Drawing.Size(72, 21)
          Me.txtcyzk.TabIndex = 43
          '
          'txtaddzk
          '
          Me.txtaddzk.Location = New System.Drawing.Point(309, 138)
          Me.txtaddzk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtaddzk.Name = "txtaddzk"
          Me.txtaddzk.Size = New System.Drawing.Size(72, 21)
          Me.txtaddzk.TabIndex = 5
          '
          'cmbsouzk
          '
          Me.cmbsouzk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbsouzk.FormattingEnabled = True
          Me.cmbsouzk.Location = New System.Drawing.Point(143, 138)
          Me.cmbsouzk.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbsouzk.Name = "cmbsouzk"
          Me.cmbsouzk.Size = New System.Drawing.Size(95, 20)
          Me.cmbsouzk.TabIndex = 4
          '
          'btnchgzk2
          '
          Me.btnchgzk2.Location = New System.Drawing.Point(405, 138)
          Me.btnchgzk2.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgzk2.Name = "btnchgzk2"
          Me.btnchgzk2.Size = New System.Drawing.Size(70, 61)
          Me.btnchgzk2.TabIndex = 6
          Me.btnchgzk2.Text = "更 改"
          Me.btnchgzk2.UseVisualStyleBackColor = True
          '
          'Label24
          '
          Me.Label24.AutoSize = True
          Me.Label24.Location = New System.Drawing.Point(122, 141)
          Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label24.Name = "Label24"
          Me.Label24.Size = New System.Drawing.Size(11, 12)
          Me.Label24.TabIndex = 13
          Me.Label24.Text = "="
          '
          'cmbnewzk
          '
          Me.cmbnewzk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbnewzk.FormattingEnabled = True
          Me.cmbnewzk.Location = New System.Drawing.Point(14, 138)
          Me.cmbnewzk.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbnewzk.Name = "cmbnewzk"
          Me.cmbnewzk.Size = New System.Drawing.Size(95, 20)
          Me.cmbnewzk.TabIndex = 3
          '
          'btnchgzk
          '
          Me.btnchgzk.Location = New System.Drawing.Point(250, 49)
          Me.btnchgzk.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgzk.Name = "btnchgzk"
          Me.btnchgzk.Size = New System.Drawing.Size(70, 26)
          Me.btnchgzk.TabIndex = 2
          Me.btnchgzk.Text = "更 改"
          Me.btnchgzk.UseVisualStyleBackColor = True
          '
          'Label6
          '
          Me.Label6.AutoSize = True
          Me.Label6.ForeColor = System.Drawing.Color.Blue
          Me.Label6.Location = New System.Drawing.Point(11, 226)
          Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label6.Name = "Label6"
          Me.Label6.Size = New System.Drawing.Size(197, 12)
          Me.Label6.TabIndex = 10
          Me.Label6.Text = "折扣范围: 0 - 1  例:0.5＝50%折扣"
          '
          'txtchgzk_zk
          '
          Me.txtchgzk_zk.Location = New System.Drawing.Point(143, 55)
          Me.txtchgzk_zk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtchgzk_zk.Name = "txtchgzk_zk"
          Me.txtchgzk_zk.Size = New System.Drawing.Size(58, 21)
          Me.txtchgzk_zk.TabIndex = 1
          '
          'Label5
          '
          Me.Label5.AutoSize = True
          Me.Label5.Location = New System.Drawing.Point(123, 60)
          Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label5.Name = "Label5"
          Me.Label5.Size = New System.Drawing.Size(11, 12)
          Me.Label5.TabIndex = 8
          Me.Label5.Text = "="
          '
          'Label4
          '
          Me.Label4.AutoSize = True
          Me.Label4.Location = New System.Drawing.Point(14, 30)
          Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label4.Name = "Label4"
          Me.Label4.Size = New System.Drawing.Size(95, 12)
          Me.Label4.TabIndex = 7
          Me.Label4.Text = "更改的折扣项目:"
          '
          'cmbzk
          '
          Me.cmbzk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbzk.FormattingEnabled = True
          Me.cmbzk.Location = New System.Drawing.Point(14, 57)
          Me.cmbzk.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbzk.Name = "cmbzk"
          Me.cmbzk.Size = New System.Drawing.Size(95, 20)
          Me.cmbzk.TabIndex = 0
          '
          'TabPage3
          '
          Me.TabPage3.Controls.Add(Me.Panjhdj)
          Me.TabPage3.Controls.Add(Me.Label20)
          Me.TabPage3.Controls.Add(Me.Label21)
          Me.TabPage3.Controls.Add(Me.Label19)
          Me.TabPage3.Controls.Add(Me.Label1)
          Me.TabPage3.Controls.Add(Me.Label12)
          Me.TabPage3.Controls.Add(Me.cmbdjsou)
          Me.TabPage3.Controls.Add(Me.btnchgdj)
          Me.TabPage3.Controls.Add(Me.Label8)
          Me.TabPage3.Controls.Add(Me.Label9)
          Me.TabPage3.Controls.Add(Me.cmbdjnew)
          Me.TabPage3.Location = New System.Drawing.Point(4, 34)
          Me.TabPage3.Margin = New System.Windows.Forms.Padding(2)
          Me.TabPage3.Name = "TabPage3"
          Me.TabPage3.Size = New System.Drawing.Size(674, 551)
          Me.TabPage3.TabIndex = 2
          Me.TabPage3.Text = "更改单价"
          Me.TabPage3.UseVisualStyleBackColor = True
          '
          'Panjhdj
          '
          Me.Panjhdj.Controls.Add(Me.Label11)
          Me.Panjhdj.Controls.Add(Me.txtchgdj_je)
          Me.Panjhdj.Controls.Add(Me.optje)
          Me.Panjhdj.Controls.Add(Me.Label10)
          Me.Panjhdj.Controls.Add(Me.txtchgdj_zk)
          Me.Panjhdj.Controls.Add(Me.optzk)
          Me.Panjhdj.Controls.Add(Me.Label7)
          Me.Panjhdj.Location = New System.Drawing.Point(249, 14)
          Me.Panjhdj.Name = "Panjhdj"
          Me.Panjhdj.Size = New System.Drawing.Size(214, 86)
          Me.Panjhdj.TabIndex = 44
          '
          'Label11
          '
          Me.Label11.AutoSize = True
          Me.Label11.ForeColor = System.Drawing.Color.Blue
          Me.Label11.Location = New System.Drawing.Point(174, 56)
          Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label11.Name = "Label11"
          Me.Label11.Size = New System.Drawing.Size(17, 12)
          Me.Label11.TabIndex = 38
          Me.Label11.Text = "元"
          '
          'txtchgdj_je
          '
          Me.txtchgdj_je.Location = New System.Drawing.Point(98, 52)
          Me.txtchgdj_je.Margin = New System.Windows.Forms.Padding(2)
          Me.txtchgdj_je.Name = "txtchgdj_je"
          Me.txtchgdj_je.Size = New System.Drawing.Size(72, 21)
          Me.txtchgdj_je.TabIndex = 5
          '
          'optje
          '
          Me.optje.AutoSize = True
          Me.optje.Location = New System.Drawing.Point(15, 56)
          Me.optje.Margin = New System.Windows.Forms.Padding(2)
          Me.optje.Name = "optje"
          Me.optje.Size = New System.Drawing.Size(47, 16)
          Me.optje.TabIndex = 4
          Me.optje.Text = "金额"
          Me.optje.UseVisualStyleBackColor = True
          '
          'Label10
          '
          Me.Label10.AutoSize = True
          Me.Label10.ForeColor = System.Drawing.Color.Blue
          Me.Label10.Location = New System.Drawing.Point(63, 56)
          Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label10.Name = "Label10"
          Me.Label10.Size = New System.Drawing.Size(29, 12)
          Me.Label10.TabIndex = 36
          Me.Label10.Text = "加上"
          '
          'txtchgdj_zk
          '
          Me.txtchgdj_zk.Location = New System.Drawing.Point(98, 10)
          Me.txtchgdj_zk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtchgdj_zk.Name = "txtchgdj_zk"
          Me.txtchgdj_zk.Size = New System.Drawing.Size(44, 21)
          Me.txtchgdj_zk.TabIndex = 3
          '
          'optzk
          '
          Me.optzk.AutoSize = True
          Me.optzk.Checked = True
          Me.optzk.Location = New System.Drawing.Point(15, 15)
          Me.optzk.Margin = New System.Windows.Forms.Padding(2)
          Me.optzk.Name = "optzk"
          Me.optzk.Size = New System.Drawing.Size(47, 16)
          Me.optzk.TabIndex = 2
          Me.optzk.TabStop = True
          Me.optzk.Text = "折扣"
          Me.optzk.UseVisualStyleBackColor = True
          '
          'Label7
          '
          Me.Label7.AutoSize = True
          Me.Label7.ForeColor = System.Drawing.Color.Blue
          Me.Label7.Location = New System.Drawing.Point(63, 15)
          Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label7.Name = "Label7"
          Me.Label7.Size = New System.Drawing.Size(35, 12)
          Me.Label7.TabIndex = 31
          Me.Label7.Text = "乘以 "
          '
          'Label20
          '
          Me.Label20.AutoSize = True
          Me.Label20.ForeColor = System.Drawing.Color.Blue
          Me.Label20.Location = New System.Drawing.Point(43, 280)
          Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label20.Name = "Label20"
          Me.Label20.Size = New System.Drawing.Size(389, 12)
          Me.Label20.TabIndex = 43
          Me.Label20.Text = "假设【最后进货价】=8.00元  ， 更改后 【成本单价】= 8 + 0 =8.00元"
          '
          'Label21
          '
          Me.Label21.AutoSize = True
          Me.Label21.ForeColor = System.Drawing.Color.Blue
          Me.Label21.Location = New System.Drawing.Point(21, 262)
          Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label21.Name = "Label21"
          Me.Label21.Size = New System.Drawing.Size(305, 12)
          Me.Label21.TabIndex = 42
          Me.Label21.Text = "例:【成本单价】 = 【最后进货价】 【金额加上（0）】"
          '
          'Label19
          '
          Me.Label19.AutoSize = True
          Me.Label19.ForeColor = System.Drawing.Color.Blue
          Me.Label19.Location = New System.Drawing.Point(43, 234)
          Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label19.Name = "Label19"
          Me.Label19.Size = New System.Drawing.Size(395, 12)
          Me.Label19.TabIndex = 41
          Me.Label19.Text = "假设【成本单价】=5.00元  ， 更改后 【成本单价】= 5 x 1.2 = 6.00元"
          '
          'Label1
          '
          Me.Label1.AutoSize = True
          Me.Label1.ForeColor = System.Drawing.Color.Blue
          Me.Label1.Location = New System.Drawing.Point(21, 216)
          Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label1.Name = "Label1"
          Me.Label1.Size = New System.Drawing.Size(293, 12)
          Me.Label1.TabIndex = 40
          Me.Label1.Text = "例:【成本单价】 =【 成本单价】 选择【 折扣=1.2】"
          '
          'Label12
          '
          Me.Label12.AutoSize = True
          Me.Label12.ForeColor = System.Drawing.Color.Blue
          Me.Label12.Location = New System.Drawing.Point(21, 190)
          Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label12.Name = "Label12"
          Me.Label12.Size = New System.Drawing.Size(197, 12)
          Me.Label12.TabIndex = 39
          Me.Label12.Text = "折扣范围: >=0   例:0.85＝85%折扣"
          '
          'cmbdjsou
          '
          Me.cmbdjsou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbdjsou.FormattingEnabled = True
          Me.cmbdjsou.Location = New System.Drawing.Point(143, 46)
          Me.cmbdjsou.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbdjsou.Name = "cmbdjsou"
          Me.cmbdjsou.Size = New System.Drawing.Size(95, 20)
          Me.cmbdjsou.TabIndex = 1
          '
          'btnchgdj
          '
          Me.btnchgdj.Location = New System.Drawing.Point(340, 122)
          Me.btnchgdj.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgdj.Name = "btnchgdj"
          Me.btnchgdj.Size = New System.Drawing.Size(78, 33)
          Me.btnchgdj.TabIndex = 6
          Me.btnchgdj.Text = "更 改"
          Me.btnchgdj.UseVisualStyleBackColor = True
          '
          'Label8
          '
          Me.Label8.AutoSize = True
          Me.Label8.Location = New System.Drawing.Point(120, 51)
          Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label8.Name = "Label8"
          Me.Label8.Size = New System.Drawing.Size(11, 12)
          Me.Label8.TabIndex = 29
          Me.Label8.Text = "="
          '
          'Label9
          '
          Me.Label9.AutoSize = True
          Me.Label9.Location = New System.Drawing.Point(11, 23)
          Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label9.Name = "Label9"
          Me.Label9.Size = New System.Drawing.Size(95, 12)
          Me.Label9.TabIndex = 28
          Me.Label9.Text = "更改的单价项目:"
          '
          'cmbdjnew
          '
          Me.cmbdjnew.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbdjnew.FormattingEnabled = True
          Me.cmbdjnew.Location = New System.Drawing.Point(14, 46)
          Me.cmbdjnew.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbdjnew.Name = "cmbdjnew"
          Me.cmbdjnew.Size = New System.Drawing.Size(95, 20)
          Me.cmbdjnew.TabIndex = 0
          '
          'TabPage4
          '
          Me.TabPage4.Controls.Add(Me.Label31)
          Me.TabPage4.Controls.Add(Me.cmbsouhylb)
          Me.TabPage4.Controls.Add(Me.btnchghylbzk_add)
          Me.TabPage4.Controls.Add(Me.txtchghylb_addzk)
          Me.TabPage4.Controls.Add(Me.Label30)
          Me.TabPage4.Controls.Add(Me.cmbnewhylb)
          Me.TabPage4.Controls.Add(Me.btnchghylbzk)
          Me.TabPage4.Controls.Add(Me.Label13)
          Me.TabPage4.Controls.Add(Me.txtchghylb_zk)
          Me.TabPage4.Controls.Add(Me.Label14)
          Me.TabPage4.Controls.Add(Me.Label15)
          Me.TabPage4.Controls.Add(Me.cmbhylb)
          Me.TabPage4.Location = New System.Drawing.Point(4, 34)
          Me.TabPage4.Margin = New System.Windows.Forms.Padding(2)
          Me.TabPage4.Name = "TabPage4"
          Me.TabPage4.Size = New System.Drawing.Size(674, 551)
          Me.TabPage4.TabIndex = 3
          Me.TabPage4.Text = "更改:商品对应会员类别折扣"
          Me.TabPage4.UseVisualStyleBackColor = True
          '
          'Label31
          '
          Me.Label31.AutoSize = True
          Me.Label31.ForeColor = System.Drawing.Color.Blue
          Me.Label31.Location = New System.Drawing.Point(249, 128)
          Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label31.Name = "Label31"
          Me.Label31.Size = New System.Drawing.Size(29, 12)
          Me.Label31.TabIndex = 39
          Me.Label31.Text = "加上"
          '
          'cmbsouhylb
          '
          Me.cmbsouhylb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbsouhylb.FormattingEnabled = True
          Me.cmbsouhylb.Location = New System.Drawing.Point(145, 123)
          Me.cmbsouhylb.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbsouhylb.Name = "cmbsouhylb"
          Me.cmbsouhylb.Size = New System.Drawing.Size(95, 20)
          Me.cmbsouhylb.TabIndex = 24
          '
          'btnchghylbzk_add
          '
          Me.btnchghylbzk_add.Location = New System.Drawing.Point(389, 115)
          Me.btnchghylbzk_add.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchghylbzk_add.Name = "btnchghylbzk_add"
          Me.btnchghylbzk_add.Size = New System.Drawing.Size(70, 26)
          Me.btnchghylbzk_add.TabIndex = 22
          Me.btnchghylbzk_add.Text = "更 改"
          Me.btnchghylbzk_add.UseVisualStyleBackColor = True
          '
          'txtchghylb_addzk
          '
          Me.txtchghylb_addzk.Location = New System.Drawing.Point(284, 122)
          Me.txtchghylb_addzk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtchghylb_addzk.Name = "txtchghylb_addzk"
          Me.txtchghylb_addzk.Size = New System.Drawing.Size(58, 21)
          Me.txtchghylb_addzk.TabIndex = 21
          '
          'Label30
          '
          Me.Label30.AutoSize = True
          Me.Label30.Location = New System.Drawing.Point(124, 132)
          Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label30.Name = "Label30"
          Me.Label30.Size = New System.Drawing.Size(11, 12)
          Me.Label30.TabIndex = 23
          Me.Label30.Text = "="
          '
          'cmbnewhylb
          '
          Me.cmbnewhylb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbnewhylb.FormattingEnabled = True
          Me.cmbnewhylb.Location = New System.Drawing.Point(15, 123)
          Me.cmbnewhylb.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbnewhylb.Name = "cmbnewhylb"
          Me.cmbnewhylb.Size = New System.Drawing.Size(95, 20)
          Me.cmbnewhylb.TabIndex = 20
          '
          'btnchghylbzk
          '
          Me.btnchghylbzk.Location = New System.Drawing.Point(251, 37)
          Me.btnchghylbzk.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchghylbzk.Name = "btnchghylbzk"
          Me.btnchghylbzk.Size = New System.Drawing.Size(70, 26)
          Me.btnchghylbzk.TabIndex = 2
          Me.btnchghylbzk.Text = "更 改"
          Me.btnchghylbzk.UseVisualStyleBackColor = True
          '
          'Label13
          '
          Me.Label13.AutoSize = True
          Me.Label13.ForeColor = System.Drawing.Color.Blue
          Me.Label13.Location = New System.Drawing.Point(13, 214)
          Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label13.Name = "Label13"
          Me.Label13.Size = New System.Drawing.Size(197, 12)
          Me.Label13.TabIndex = 19
          Me.Label13.Text = "折扣范围: 0 - 1  例:0.5＝50%折扣"
          '
          'txtchghylb_zk
          '
          Me.txtchghylb_zk.Location = New System.Drawing.Point(145, 43)
          Me.txtchghylb_zk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtchghylb_zk.Name = "txtchghylb_zk"
          Me.txtchghylb_zk.Size = New System.Drawing.Size(58, 21)
          Me.txtchghylb_zk.TabIndex = 1
          '
          'Label14
          '
          Me.Label14.AutoSize = True
          Me.Label14.Location = New System.Drawing.Point(124, 54)
          Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label14.Name = "Label14"
          Me.Label14.Size = New System.Drawing.Size(11, 12)
          Me.Label14.TabIndex = 17
          Me.Label14.Text = "="
          '
          'Label15
          '
          Me.Label15.AutoSize = True
          Me.Label15.Location = New System.Drawing.Point(13, 22)
          Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label15.Name = "Label15"
          Me.Label15.Size = New System.Drawing.Size(119, 12)
          Me.Label15.TabIndex = 16
          Me.Label15.Text = "商品对应的会员类别:"
          '
          'cmbhylb
          '
          Me.cmbhylb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbhylb.FormattingEnabled = True
          Me.cmbhylb.Location = New System.Drawing.Point(15, 45)
          Me.cmbhylb.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbhylb.Name = "cmbhylb"
          Me.cmbhylb.Size = New System.Drawing.Size(95, 20)
          Me.cmbhylb.TabIndex = 0
          '
          'TabPage5
          '
          Me.TabPage5.Controls.Add(Me.Panel4)
          Me.TabPage5.Controls.Add(Me.Panel3)
          Me.TabPage5.Controls.Add(Me.Panel7)
          Me.TabPage5.Controls.Add(Me.Panel6)
          Me.TabPage5.Controls.Add(Me.Label16)
          Me.TabPage5.Controls.Add(Me.cmbfdjg_sou)
          Me.TabPage5.Location = New System.Drawing.Point(4, 34)
          Me.TabPage5.Margin = New System.Windows.Forms.Padding(2)
          Me.TabPage5.Name = "TabPage5"
          Me.TabPage5.Size = New System.Drawing.Size(674, 551)
          Me.TabPage5.TabIndex = 4
          Me.TabPage5.Text = "分店价格"
          Me.TabPage5.UseVisualStyleBackColor = True
          '
          'Panel4
          '
          Me.Panel4.BackColor = System.Drawing.Color.Transparent
          Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
          Me.Panel4.Controls.Add(Me.txtfdjg_hyzk)
          Me.Panel4.Controls.Add(Me.Label28)
          Me.Panel4.Controls.Add(Me.btnfdjg_hyzk)
          Me.Panel4.Location = New System.Drawing.Point(15, 194)
          Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
          Me.Panel4.Name = "Panel4"
          Me.Panel4.Size = New System.Drawing.Size(433, 47)
          Me.Panel4.TabIndex = 4
          '
          'txtfdjg_hyzk
          '
          Me.txtfdjg_hyzk.Location = New System.Drawing.Point(313, 12)
          Me.txtfdjg_hyzk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtfdjg_hyzk.Name = "txtfdjg_hyzk"
          Me.txtfdjg_hyzk.Size = New System.Drawing.Size(61, 21)
          Me.txtfdjg_hyzk.TabIndex = 1
          '
          'Label28
          '
          Me.Label28.AutoSize = True
          Me.Label28.Location = New System.Drawing.Point(118, 20)
          Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label28.Name = "Label28"
          Me.Label28.Size = New System.Drawing.Size(191, 12)
          Me.Label28.TabIndex = 0
          Me.Label28.Text = "设为这个分店的【会员折扣】等于:"
          '
          'btnfdjg_hyzk
          '
          Me.btnfdjg_hyzk.AutoSize = True
          Me.btnfdjg_hyzk.Location = New System.Drawing.Point(18, 9)
          Me.btnfdjg_hyzk.Margin = New System.Windows.Forms.Padding(2)
          Me.btnfdjg_hyzk.Name = "btnfdjg_hyzk"
          Me.btnfdjg_hyzk.Size = New System.Drawing.Size(87, 26)
          Me.btnfdjg_hyzk.TabIndex = 0
          Me.btnfdjg_hyzk.Text = "更改会员折扣"
          Me.btnfdjg_hyzk.UseVisualStyleBackColor = True
          '
          'Panel3
          '
          Me.Panel3.BackColor = System.Drawing.Color.Transparent
          Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
          Me.Panel3.Controls.Add(Me.txtfdjg_lszk)
          Me.Panel3.Controls.Add(Me.Label25)
          Me.Panel3.Controls.Add(Me.btnfdjg_lszk)
          Me.Panel3.Location = New System.Drawing.Point(15, 143)
          Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
          Me.Panel3.Name = "Panel3"
          Me.Panel3.Size = New System.Drawing.Size(433, 47)
          Me.Panel3.TabIndex = 3
          '
          'txtfdjg_lszk
          '
          Me.txtfdjg_lszk.Location = New System.Drawing.Point(313, 12)
          Me.txtfdjg_lszk.Margin = New System.Windows.Forms.Padding(2)
          Me.txtfdjg_lszk.Name = "txtfdjg_lszk"
          Me.txtfdjg_lszk.Size = New System.Drawing.Size(61, 21)
          Me.txtfdjg_lszk.TabIndex = 1
          '
          'Label25
          '
          Me.Label25.AutoSize = True
          Me.Label25.Location = New System.Drawing.Point(118, 20)
          Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label25.Name = "Label25"
          Me.Label25.Size = New System.Drawing.Size(191, 12)
          Me.Label25.TabIndex = 0
          Me.Label25.Text = "设为这个分店的【零售折扣】等于:"
          '
          'btnfdjg_lszk
          '
          Me.btnfdjg_lszk.AutoSize = True
          Me.btnfdjg_lszk.Location = New System.Drawing.Point(18, 9)
          Me.btnfdjg_lszk.Margin = New System.Windows.Forms.Padding(2)
          Me.btnfdjg_lszk.Name = "btnfdjg_lszk"
          Me.btnfdjg_lszk.Size = New System.Drawing.Size(87, 26)
          Me.btnfdjg_lszk.TabIndex = 0
          Me.btnfdjg_lszk.Text = "更改零售折扣"
          Me.btnfdjg_lszk.UseVisualStyleBackColor = True
          '
          'Panel7
          '
          Me.Panel7.BackColor = System.Drawing.Color.Transparent
          Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
          Me.Panel7.Controls.Add(Me.cmbfdjg_dsg)
          Me.Panel7.Controls.Add(Me.Label17)
          Me.Panel7.Controls.Add(Me.btnchgfdjg_jgAndZk)
          Me.Panel7.Location = New System.Drawing.Point(15, 92)
          Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
          Me.Panel7.Name = "Panel7"
          Me.Panel7.Size = New System.Drawing.Size(433, 47)
          Me.Panel7.TabIndex = 2
          '
          'cmbfdjg_dsg
          '
          Me.cmbfdjg_dsg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbfdjg_dsg.FormattingEnabled = True
          Me.cmbfdjg_dsg.Location = New System.Drawing.Point(244, 14)
          Me.cmbfdjg_dsg.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbfdjg_dsg.Name = "cmbfdjg_dsg"
          Me.cmbfdjg_dsg.Size = New System.Drawing.Size(149, 20)
          Me.cmbfdjg_dsg.TabIndex = 1
          '
          'Label17
          '
          Me.Label17.AutoSize = True
          Me.Label17.Location = New System.Drawing.Point(99, 20)
          Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label17.Name = "Label17"
          Me.Label17.Size = New System.Drawing.Size(143, 12)
          Me.Label17.TabIndex = 0
          Me.Label17.Text = "设为与这个分店折扣相同:"
          '
          'btnchgfdjg_jgAndZk
          '
          Me.btnchgfdjg_jgAndZk.Location = New System.Drawing.Point(18, 9)
          Me.btnchgfdjg_jgAndZk.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgfdjg_jgAndZk.Name = "btnchgfdjg_jgAndZk"
          Me.btnchgfdjg_jgAndZk.Size = New System.Drawing.Size(70, 26)
          Me.btnchgfdjg_jgAndZk.TabIndex = 0
          Me.btnchgfdjg_jgAndZk.Text = "更改折扣"
          Me.btnchgfdjg_jgAndZk.UseVisualStyleBackColor = True
          '
          'Panel6
          '
          Me.Panel6.BackColor = System.Drawing.Color.Transparent
          Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
          Me.Panel6.Controls.Add(Me.btnchgfdjg_flag)
          Me.Panel6.Controls.Add(Me.chkfdjg_flag)
          Me.Panel6.Location = New System.Drawing.Point(15, 49)
          Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
          Me.Panel6.Name = "Panel6"
          Me.Panel6.Size = New System.Drawing.Size(433, 39)
          Me.Panel6.TabIndex = 1
          '
          'btnchgfdjg_flag
          '
          Me.btnchgfdjg_flag.Location = New System.Drawing.Point(18, 6)
          Me.btnchgfdjg_flag.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgfdjg_flag.Name = "btnchgfdjg_flag"
          Me.btnchgfdjg_flag.Size = New System.Drawing.Size(70, 26)
          Me.btnchgfdjg_flag.TabIndex = 2
          Me.btnchgfdjg_flag.Text = "更改状态"
          Me.btnchgfdjg_flag.UseVisualStyleBackColor = True
          '
          'chkfdjg_flag
          '
          Me.chkfdjg_flag.AutoSize = True
          Me.chkfdjg_flag.Location = New System.Drawing.Point(102, 17)
          Me.chkfdjg_flag.Name = "chkfdjg_flag"
          Me.chkfdjg_flag.Size = New System.Drawing.Size(48, 16)
          Me.chkfdjg_flag.TabIndex = 1
          Me.chkfdjg_flag.Text = "有效"
          Me.chkfdjg_flag.UseVisualStyleBackColor = True
          '
          'Label16
          '
          Me.Label16.AutoSize = True
          Me.Label16.Location = New System.Drawing.Point(12, 25)
          Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label16.Name = "Label16"
          Me.Label16.Size = New System.Drawing.Size(95, 12)
          Me.Label16.TabIndex = 10
          Me.Label16.Text = "更改的分店名称:"
          '
          'cmbfdjg_sou
          '
          Me.cmbfdjg_sou.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
          Me.cmbfdjg_sou.FormattingEnabled = True
          Me.cmbfdjg_sou.Location = New System.Drawing.Point(117, 18)
          Me.cmbfdjg_sou.Margin = New System.Windows.Forms.Padding(2)
          Me.cmbfdjg_sou.Name = "cmbfdjg_sou"
          Me.cmbfdjg_sou.Size = New System.Drawing.Size(149, 20)
          Me.cmbfdjg_sou.TabIndex = 0
          '
          'TabPage7
          '
          Me.TabPage7.Controls.Add(Me.btnchg_re_cmp_lszk_qz)
          Me.TabPage7.Controls.Add(Me.Label26)
          Me.TabPage7.Location = New System.Drawing.Point(4, 34)
          Me.TabPage7.Name = "TabPage7"
          Me.TabPage7.Size = New System.Drawing.Size(674, 551)
          Me.TabPage7.TabIndex = 6
          Me.TabPage7.Text = "更改其它"
          Me.TabPage7.UseVisualStyleBackColor = True
          '
          'btnchg_re_cmp_lszk_qz
          '
          Me.btnchg_re_cmp_lszk_qz.AutoSize = True
          Me.btnchg_re_cmp_lszk_qz.Location = New System.Drawing.Point(538, 19)
          Me.btnchg_re_cmp_lszk_qz.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchg_re_cmp_lszk_qz.Name = "btnchg_re_cmp_lszk_qz"
          Me.btnchg_re_cmp_lszk_qz.Size = New System.Drawing.Size(95, 33)
          Me.btnchg_re_cmp_lszk_qz.TabIndex = 23
          Me.btnchg_re_cmp_lszk_qz.Text = "开始更改"
          Me.btnchg_re_cmp_lszk_qz.UseVisualStyleBackColor = True
          '
          'Label26
          '
          Me.Label26.AutoSize = True
          Me.Label26.Location = New System.Drawing.Point(12, 38)
          Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label26.Name = "Label26"
          Me.Label26.Size = New System.Drawing.Size(515, 12)
          Me.Label26.TabIndex = 22
          Me.Label26.Text = "将商品的  单价*零售折扣 = 零售价,将零售价舍弃小数点后,按整数重新核算出零售折扣,并更新"
          '
          'TabPage6
          '
          Me.TabPage6.Controls.Add(Me.btnchgcpbh_ok)
          Me.TabPage6.Controls.Add(Me.txtnewbh)
          Me.TabPage6.Controls.Add(Me.Label46)
          Me.TabPage6.Controls.Add(Me.btnchgcpbh_cpqd)
          Me.TabPage6.Controls.Add(Me.txtsoubh)
          Me.TabPage6.Controls.Add(Me.Label45)
          Me.TabPage6.Controls.Add(Me.Label44)
          Me.TabPage6.Controls.Add(Me.Label43)
          Me.TabPage6.Controls.Add(Me.Label42)
          Me.TabPage6.Controls.Add(Me.Label41)
          Me.TabPage6.Controls.Add(Me.Label40)
          Me.TabPage6.Controls.Add(Me.Label39)
          Me.TabPage6.Location = New System.Drawing.Point(4, 34)
          Me.TabPage6.Name = "TabPage6"
          Me.TabPage6.Size = New System.Drawing.Size(674, 551)
          Me.TabPage6.TabIndex = 7
          Me.TabPage6.Text = "更改商品名称"
          Me.TabPage6.UseVisualStyleBackColor = True
          '
          'btnchgcpbh_ok
          '
          Me.btnchgcpbh_ok.AutoSize = True
          Me.btnchgcpbh_ok.Location = New System.Drawing.Point(163, 122)
          Me.btnchgcpbh_ok.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgcpbh_ok.Name = "btnchgcpbh_ok"
          Me.btnchgcpbh_ok.Size = New System.Drawing.Size(207, 42)
          Me.btnchgcpbh_ok.TabIndex = 17
          Me.btnchgcpbh_ok.Text = "开始更改(只更改表格中选中的商品)"
          Me.btnchgcpbh_ok.UseVisualStyleBackColor = True
          '
          'txtnewbh
          '
          Me.txtnewbh.Location = New System.Drawing.Point(163, 82)
          Me.txtnewbh.Margin = New System.Windows.Forms.Padding(2)
          Me.txtnewbh.Name = "txtnewbh"
          Me.txtnewbh.Size = New System.Drawing.Size(196, 21)
          Me.txtnewbh.TabIndex = 16
          '
          'Label46
          '
          Me.Label46.AutoSize = True
          Me.Label46.Location = New System.Drawing.Point(197, 262)
          Me.Label46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label46.Name = "Label46"
          Me.Label46.Size = New System.Drawing.Size(269, 12)
          Me.Label46.TabIndex = 63
          Me.Label46.Text = "更改后新的名称就是：小学一年级古诗接龙（上）"
          '
          'btnchgcpbh_cpqd
          '
          Me.btnchgcpbh_cpqd.AutoSize = True
          Me.btnchgcpbh_cpqd.Location = New System.Drawing.Point(363, 46)
          Me.btnchgcpbh_cpqd.Margin = New System.Windows.Forms.Padding(2)
          Me.btnchgcpbh_cpqd.Name = "btnchgcpbh_cpqd"
          Me.btnchgcpbh_cpqd.Size = New System.Drawing.Size(285, 26)
          Me.btnchgcpbh_cpqd.TabIndex = 15
          Me.btnchgcpbh_cpqd.Text = "查看附合条件的商品(所有商品,不限于选中的商品)"
          Me.btnchgcpbh_cpqd.UseVisualStyleBackColor = True
          '
          'txtsoubh
          '
          Me.txtsoubh.Location = New System.Drawing.Point(163, 49)
          Me.txtsoubh.Margin = New System.Windows.Forms.Padding(2)
          Me.txtsoubh.Name = "txtsoubh"
          Me.txtsoubh.Size = New System.Drawing.Size(196, 21)
          Me.txtsoubh.TabIndex = 14
          '
          'Label45
          '
          Me.Label45.AutoSize = True
          Me.Label45.Location = New System.Drawing.Point(197, 239)
          Me.Label45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label45.Name = "Label45"
          Me.Label45.Size = New System.Drawing.Size(149, 12)
          Me.Label45.TabIndex = 62
          Me.Label45.Text = "替换为新的文字：  （上）"
          '
          'Label44
          '
          Me.Label44.AutoSize = True
          Me.Label44.Location = New System.Drawing.Point(197, 216)
          Me.Label44.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label44.Name = "Label44"
          Me.Label44.Size = New System.Drawing.Size(137, 12)
          Me.Label44.TabIndex = 61
          Me.Label44.Text = "原品名中包含的文字：上"
          '
          'Label43
          '
          Me.Label43.AutoSize = True
          Me.Label43.Location = New System.Drawing.Point(197, 193)
          Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label43.Name = "Label43"
          Me.Label43.Size = New System.Drawing.Size(221, 12)
          Me.Label43.TabIndex = 60
          Me.Label43.Text = "商品当前品名是：小学一年级古诗接龙上"
          '
          'Label42
          '
          Me.Label42.AutoSize = True
          Me.Label42.Location = New System.Drawing.Point(170, 193)
          Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label42.Name = "Label42"
          Me.Label42.Size = New System.Drawing.Size(23, 12)
          Me.Label42.TabIndex = 59
          Me.Label42.Text = "例:"
          '
          'Label41
          '
          Me.Label41.AutoSize = True
          Me.Label41.Location = New System.Drawing.Point(34, 91)
          Me.Label41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label41.Name = "Label41"
          Me.Label41.Size = New System.Drawing.Size(101, 12)
          Me.Label41.TabIndex = 58
          Me.Label41.Text = "替换为新的文字："
          '
          'Label40
          '
          Me.Label40.AutoSize = True
          Me.Label40.Location = New System.Drawing.Point(34, 57)
          Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label40.Name = "Label40"
          Me.Label40.Size = New System.Drawing.Size(125, 12)
          Me.Label40.TabIndex = 56
          Me.Label40.Text = "原品名中包含的文字："
          '
          'Label39
          '
          Me.Label39.AutoSize = True
          Me.Label39.Location = New System.Drawing.Point(17, 23)
          Me.Label39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
          Me.Label39.Name = "Label39"
          Me.Label39.Size = New System.Drawing.Size(113, 12)
          Me.Label39.TabIndex = 54
          Me.Label39.Text = "批量更改商品名称："
          '
          'Panel2
          '
          Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
          Me.Panel2.Location = New System.Drawing.Point(0, 35)
          Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
          Me.Panel2.Name = "Panel2"
          Me.Panel2.Size = New System.Drawing.Size(682, 13)
          Me.Panel2.TabIndex = 8
          '
          'Panel1
          '
          Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
          Me.Panel1.Controls.Add(Me.btnclose)
          Me.Panel1.Controls.Add(Me.LBmain)
          Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
          Me.Panel1.Location = New System.Drawing.Point(0, 0)
          Me.Panel1.Name = "Panel1"
          Me.Panel1.Size = New System.Drawing.Size(682, 35)
          Me.Panel1.TabIndex = 7
          '
          'btnclose
          '
          Me.btnclose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
          Me.btnclose.AutoSize = True
          Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
          Me.btnclose.Location = New System.Drawing.Point(609, 9)
          Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
          Me.btnclose.Name = "btnclose"
          Me.btnclose.Size = New System.Drawing.Size(70, 26)
          Me.btnclose.TabIndex = 5
          Me.btnclose.Text = "&X 关闭"
          Me.btnclose.UseVisualStyleBackColor = True
          '
          'LBmain
          '
          Me.LBmain.AutoSize = True
          Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
          Me.LBmain.Location = New System.Drawing.Point(10, 7)
          Me.LBmain.Name = "LBmain"
          Me.LBmain.Size = New System.Drawing.Size(135, 20)
          Me.LBmain.TabIndex = 0
          Me.LBmain.Text = "批量更改商品"
          '
          'FrmDoc_Tool_Chg
          '
          Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
          Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
          Me.CancelButton = Me.btnclose
          Me.ClientSize = New System.Drawing.Size(682, 637)
          Me.Controls.Add(Me.Panel5)
          Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
          Me.Margin = New System.Windows.Forms.Padding(2)
          Me.MaximizeBox = False
          Me.MinimizeBox = False
          Me.Name = "FrmDoc_Tool_Chg"
          Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
          Me.Text = "批量更改商品"
          Me.Panel5.ResumeLayout(False)
          Me.TabChgTool.ResumeLayout(False)
          Me.TabPage1.ResumeLayout(False)
          Me.TabPage1.PerformLayout()
          Me.TabPage2.ResumeLayout(False)
          Me.TabPage2.PerformLayout()
          Me.TabPage3.ResumeLayout(False)
          Me.TabPage3.PerformLayout()
          Me.Panjhdj.ResumeLayout(False)
          Me.Panjhdj.PerformLayout()
          Me.TabPage4.ResumeLayout(False)
          Me.TabPage4.PerformLayout()
          Me.TabPage5.ResumeLayout(False)
          Me.TabPage5.PerformLayout()
          Me.Panel4.ResumeLayout(False)
          Me.Panel4.PerformLayout()
          Me.Panel3.ResumeLayout(False)
          Me.Panel3.PerformLayout()
          Me.Panel7.ResumeLayout(False)
          Me.Panel7.PerformLayout()
          Me.Panel6.ResumeLayout(False)
          Me.Panel6.PerformLayout()
          Me.TabPage7.ResumeLayout(False)
          Me.TabPage7.PerformLayout()
          Me.TabPage6.ResumeLayout(False)
          Me.TabPage6.PerformLayout()
          Me.Panel1.ResumeLayout(False)
          Me.Panel1.PerformLayout()
          Me.ResumeLayout(False)

     End Sub
End Class
