<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_wjsb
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
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Btnok = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.chkprn = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.NUDprn_Copies = New System.Windows.Forms.NumericUpDown
        Me.btnprn_page_free_prnset = New System.Windows.Forms.Button
        Me.panqx = New System.Windows.Forms.Panel
        Me.btntest_Open_Cash = New System.Windows.Forms.Button
        Me.cmbqx_open_command = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbqx_port = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkqx = New System.Windows.Forms.CheckBox
        Me.pankx = New System.Windows.Forms.Panel
        Me.btntest_disp_kx = New System.Windows.Forms.Button
        Me.cmbkx_disp_mode = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbkx_type = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbkx_port = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkkx = New System.Windows.Forms.CheckBox
        Me.panprn = New System.Windows.Forms.Panel
        Me.btnls_prn_set = New System.Windows.Forms.Button
        Me.pan2ls = New System.Windows.Forms.Panel
        Me.btn2ls_prn_set = New System.Windows.Forms.Button
        Me.Optsplb = New System.Windows.Forms.RadioButton
        Me.OptAll = New System.Windows.Forms.RadioButton
        Me.btnsale_selectsplb = New System.Windows.Forms.Button
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.Label12 = New System.Windows.Forms.Label
        Me.btntest_Prn_2Ls = New System.Windows.Forms.Button
        Me.Cmb2Printer = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnprn_page_free_2prnset = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.NUDprn_2Copies = New System.Windows.Forms.NumericUpDown
        Me.chk2prn = New System.Windows.Forms.CheckBox
        Me.btntest_Prn_Ls = New System.Windows.Forms.Button
        Me.CmbPrinter = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.NUDprn_Copies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panqx.SuspendLayout()
        Me.pankx.SuspendLayout()
        Me.panprn.SuspendLayout()
        Me.pan2ls.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDprn_2Copies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 50)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(674, 44)
        Me.Panel3.TabIndex = 124
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(598, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnok
        '
        Me.Btnok.AutoSize = True
        Me.Btnok.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnok.Location = New System.Drawing.Point(4, 5)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(75, 30)
        Me.Btnok.TabIndex = 3
        Me.Btnok.Text = "&S 保存"
        Me.Btnok.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(674, 50)
        Me.Panel5.TabIndex = 125
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LBmain.Location = New System.Drawing.Point(10, 17)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "零售外接设备"
        '
        'chkprn
        '
        Me.chkprn.AutoSize = True
        Me.chkprn.Location = New System.Drawing.Point(20, 112)
        Me.chkprn.Margin = New System.Windows.Forms.Padding(2)
        Me.chkprn.Name = "chkprn"
        Me.chkprn.Size = New System.Drawing.Size(96, 16)
        Me.chkprn.TabIndex = 0
        Me.chkprn.Text = "打印零售小票"
        Me.chkprn.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 133
        Me.Label8.Text = "打印份数:"
        '
        'NUDprn_Copies
        '
        Me.NUDprn_Copies.Location = New System.Drawing.Point(94, 11)
        Me.NUDprn_Copies.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDprn_Copies.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDprn_Copies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDprn_Copies.Name = "NUDprn_Copies"
        Me.NUDprn_Copies.Size = New System.Drawing.Size(62, 21)
        Me.NUDprn_Copies.TabIndex = 0
        Me.NUDprn_Copies.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDprn_Copies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnprn_page_free_prnset
        '
        Me.btnprn_page_free_prnset.Location = New System.Drawing.Point(286, 7)
        Me.btnprn_page_free_prnset.Name = "btnprn_page_free_prnset"
        Me.btnprn_page_free_prnset.Size = New System.Drawing.Size(81, 28)
        Me.btnprn_page_free_prnset.TabIndex = 2
        Me.btnprn_page_free_prnset.Text = "修改格式"
        Me.btnprn_page_free_prnset.UseVisualStyleBackColor = True
        '
        'panqx
        '
        Me.panqx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panqx.Controls.Add(Me.btntest_Open_Cash)
        Me.panqx.Controls.Add(Me.cmbqx_open_command)
        Me.panqx.Controls.Add(Me.Label3)
        Me.panqx.Controls.Add(Me.cmbqx_port)
        Me.panqx.Controls.Add(Me.Label4)
        Me.panqx.Location = New System.Drawing.Point(20, 492)
        Me.panqx.Margin = New System.Windows.Forms.Padding(2)
        Me.panqx.Name = "panqx"
        Me.panqx.Size = New System.Drawing.Size(564, 76)
        Me.panqx.TabIndex = 3
        '
        'btntest_Open_Cash
        '
        Me.btntest_Open_Cash.Location = New System.Drawing.Point(352, 10)
        Me.btntest_Open_Cash.Name = "btntest_Open_Cash"
        Me.btntest_Open_Cash.Size = New System.Drawing.Size(81, 28)
        Me.btntest_Open_Cash.TabIndex = 2
        Me.btntest_Open_Cash.Text = "测试开钱箱"
        Me.btntest_Open_Cash.UseVisualStyleBackColor = True
        '
        'cmbqx_open_command
        '
        Me.cmbqx_open_command.FormattingEnabled = True
        Me.cmbqx_open_command.Location = New System.Drawing.Point(82, 42)
        Me.cmbqx_open_command.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbqx_open_command.Name = "cmbqx_open_command"
        Me.cmbqx_open_command.Size = New System.Drawing.Size(260, 20)
        Me.cmbqx_open_command.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "开箱指令:"
        '
        'cmbqx_port
        '
        Me.cmbqx_port.FormattingEnabled = True
        Me.cmbqx_port.Location = New System.Drawing.Point(82, 11)
        Me.cmbqx_port.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbqx_port.Name = "cmbqx_port"
        Me.cmbqx_port.Size = New System.Drawing.Size(260, 20)
        Me.cmbqx_port.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "钱箱端口:"
        '
        'chkqx
        '
        Me.chkqx.AutoSize = True
        Me.chkqx.Location = New System.Drawing.Point(20, 475)
        Me.chkqx.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqx.Name = "chkqx"
        Me.chkqx.Size = New System.Drawing.Size(72, 16)
        Me.chkqx.TabIndex = 2
        Me.chkqx.Text = "使用钱箱"
        Me.chkqx.UseVisualStyleBackColor = True
        '
        'pankx
        '
        Me.pankx.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pankx.Controls.Add(Me.btntest_disp_kx)
        Me.pankx.Controls.Add(Me.cmbkx_disp_mode)
        Me.pankx.Controls.Add(Me.Label7)
        Me.pankx.Controls.Add(Me.cmbkx_type)
        Me.pankx.Controls.Add(Me.Label5)
        Me.pankx.Controls.Add(Me.cmbkx_port)
        Me.pankx.Controls.Add(Me.Label6)
        Me.pankx.Location = New System.Drawing.Point(20, 604)
        Me.pankx.Margin = New System.Windows.Forms.Padding(2)
        Me.pankx.Name = "pankx"
        Me.pankx.Size = New System.Drawing.Size(564, 108)
        Me.pankx.TabIndex = 5
        '
        'btntest_disp_kx
        '
        Me.btntest_disp_kx.Location = New System.Drawing.Point(352, 11)
        Me.btntest_disp_kx.Name = "btntest_disp_kx"
        Me.btntest_disp_kx.Size = New System.Drawing.Size(81, 28)
        Me.btntest_disp_kx.TabIndex = 128
        Me.btntest_disp_kx.Text = "测试显示"
        Me.btntest_disp_kx.UseVisualStyleBackColor = True
        '
        'cmbkx_disp_mode
        '
        Me.cmbkx_disp_mode.FormattingEnabled = True
        Me.cmbkx_disp_mode.Location = New System.Drawing.Point(82, 72)
        Me.cmbkx_disp_mode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbkx_disp_mode.Name = "cmbkx_disp_mode"
        Me.cmbkx_disp_mode.Size = New System.Drawing.Size(287, 20)
        Me.cmbkx_disp_mode.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 129
        Me.Label7.Text = "显示方式:"
        '
        'cmbkx_type
        '
        Me.cmbkx_type.FormattingEnabled = True
        Me.cmbkx_type.Location = New System.Drawing.Point(82, 42)
        Me.cmbkx_type.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbkx_type.Name = "cmbkx_type"
        Me.cmbkx_type.Size = New System.Drawing.Size(140, 20)
        Me.cmbkx_type.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "客显类型:"
        '
        'cmbkx_port
        '
        Me.cmbkx_port.FormattingEnabled = True
        Me.cmbkx_port.Location = New System.Drawing.Point(82, 11)
        Me.cmbkx_port.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbkx_port.Name = "cmbkx_port"
        Me.cmbkx_port.Size = New System.Drawing.Size(140, 20)
        Me.cmbkx_port.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "客显端口:"
        '
        'chkkx
        '
        Me.chkkx.AutoSize = True
        Me.chkkx.Location = New System.Drawing.Point(20, 587)
        Me.chkkx.Margin = New System.Windows.Forms.Padding(2)
        Me.chkkx.Name = "chkkx"
        Me.chkkx.Size = New System.Drawing.Size(72, 16)
        Me.chkkx.TabIndex = 4
        Me.chkkx.Text = "使用客显"
        Me.chkkx.UseVisualStyleBackColor = True
        '
        'panprn
        '
        Me.panprn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panprn.Controls.Add(Me.Label37)
        Me.panprn.Controls.Add(Me.Label38)
        Me.panprn.Controls.Add(Me.btnls_prn_set)
        Me.panprn.Controls.Add(Me.pan2ls)
        Me.panprn.Controls.Add(Me.chk2prn)
        Me.panprn.Controls.Add(Me.btntest_Prn_Ls)
        Me.panprn.Controls.Add(Me.CmbPrinter)
        Me.panprn.Controls.Add(Me.Label1)
        Me.panprn.Controls.Add(Me.btnprn_page_free_prnset)
        Me.panprn.Controls.Add(Me.Label8)
        Me.panprn.Controls.Add(Me.NUDprn_Copies)
        Me.panprn.Location = New System.Drawing.Point(20, 132)
        Me.panprn.Margin = New System.Windows.Forms.Padding(2)
        Me.panprn.Name = "panprn"
        Me.panprn.Size = New System.Drawing.Size(562, 325)
        Me.panprn.TabIndex = 1
        '
        'btnls_prn_set
        '
        Me.btnls_prn_set.Location = New System.Drawing.Point(199, 7)
        Me.btnls_prn_set.Name = "btnls_prn_set"
        Me.btnls_prn_set.Size = New System.Drawing.Size(81, 28)
        Me.btnls_prn_set.TabIndex = 789
        Me.btnls_prn_set.Text = "打印设置"
        Me.btnls_prn_set.UseVisualStyleBackColor = True
        '
        'pan2ls
        '
        Me.pan2ls.Controls.Add(Me.btn2ls_prn_set)
        Me.pan2ls.Controls.Add(Me.Optsplb)
        Me.pan2ls.Controls.Add(Me.OptAll)
        Me.pan2ls.Controls.Add(Me.btnsale_selectsplb)
        Me.pan2ls.Controls.Add(Me.dgv)
        Me.pan2ls.Controls.Add(Me.Label12)
        Me.pan2ls.Controls.Add(Me.btntest_Prn_2Ls)
        Me.pan2ls.Controls.Add(Me.Cmb2Printer)
        Me.pan2ls.Controls.Add(Me.Label2)
        Me.pan2ls.Controls.Add(Me.btnprn_page_free_2prnset)
        Me.pan2ls.Controls.Add(Me.Label9)
        Me.pan2ls.Controls.Add(Me.NUDprn_2Copies)
        Me.pan2ls.Location = New System.Drawing.Point(13, 131)
        Me.pan2ls.Name = "pan2ls"
        Me.pan2ls.Size = New System.Drawing.Size(545, 186)
        Me.pan2ls.TabIndex = 788
        Me.pan2ls.Visible = False
        '
        'btn2ls_prn_set
        '
        Me.btn2ls_prn_set.Location = New System.Drawing.Point(186, 3)
        Me.btn2ls_prn_set.Name = "btn2ls_prn_set"
        Me.btn2ls_prn_set.Size = New System.Drawing.Size(81, 28)
        Me.btn2ls_prn_set.TabIndex = 788
        Me.btn2ls_prn_set.Text = "打印设置"
        Me.btn2ls_prn_set.UseVisualStyleBackColor = True
        '
        'Optsplb
        '
        Me.Optsplb.AutoSize = True
        Me.Optsplb.Location = New System.Drawing.Point(268, 68)
        Me.Optsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optsplb.Name = "Optsplb"
        Me.Optsplb.Size = New System.Drawing.Size(155, 16)
        Me.Optsplb.TabIndex = 787
        Me.Optsplb.Text = "指定部分【商品的分类】"
        Me.Optsplb.UseVisualStyleBackColor = True
        '
        'OptAll
        '
        Me.OptAll.AutoSize = True
        Me.OptAll.Checked = True
        Me.OptAll.Location = New System.Drawing.Point(193, 68)
        Me.OptAll.Margin = New System.Windows.Forms.Padding(2)
        Me.OptAll.Name = "OptAll"
        Me.OptAll.Size = New System.Drawing.Size(71, 16)
        Me.OptAll.TabIndex = 786
        Me.OptAll.TabStop = True
        Me.OptAll.Text = "所有商品"
        Me.OptAll.UseVisualStyleBackColor = True
        '
        'btnsale_selectsplb
        '
        Me.btnsale_selectsplb.AutoSize = True
        Me.btnsale_selectsplb.Location = New System.Drawing.Point(427, 64)
        Me.btnsale_selectsplb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsale_selectsplb.Name = "btnsale_selectsplb"
        Me.btnsale_selectsplb.Size = New System.Drawing.Size(63, 23)
        Me.btnsale_selectsplb.TabIndex = 785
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
        Me.dgv.Location = New System.Drawing.Point(268, 93)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowTemplate.Height = 23
        Me.dgv.Size = New System.Drawing.Size(266, 88)
        Me.dgv.TabIndex = 784
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(79, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 12)
        Me.Label12.TabIndex = 783
        Me.Label12.Text = "需二次打印的商品:"
        '
        'btntest_Prn_2Ls
        '
        Me.btntest_Prn_2Ls.Location = New System.Drawing.Point(359, 3)
        Me.btntest_Prn_2Ls.Name = "btntest_Prn_2Ls"
        Me.btntest_Prn_2Ls.Size = New System.Drawing.Size(81, 28)
        Me.btntest_Prn_2Ls.TabIndex = 139
        Me.btntest_Prn_2Ls.Text = "测试打印"
        Me.btntest_Prn_2Ls.UseVisualStyleBackColor = True
        '
        'Cmb2Printer
        '
        Me.Cmb2Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb2Printer.FormattingEnabled = True
        Me.Cmb2Printer.Location = New System.Drawing.Point(81, 41)
        Me.Cmb2Printer.Name = "Cmb2Printer"
        Me.Cmb2Printer.Size = New System.Drawing.Size(456, 20)
        Me.Cmb2Printer.TabIndex = 137
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 141
        Me.Label2.Text = "打印机名称:"
        '
        'btnprn_page_free_2prnset
        '
        Me.btnprn_page_free_2prnset.Location = New System.Drawing.Point(273, 3)
        Me.btnprn_page_free_2prnset.Name = "btnprn_page_free_2prnset"
        Me.btnprn_page_free_2prnset.Size = New System.Drawing.Size(81, 28)
        Me.btnprn_page_free_2prnset.TabIndex = 138
        Me.btnprn_page_free_2prnset.Text = "修改格式"
        Me.btnprn_page_free_2prnset.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "打印份数:"
        '
        'NUDprn_2Copies
        '
        Me.NUDprn_2Copies.Location = New System.Drawing.Point(81, 7)
        Me.NUDprn_2Copies.Margin = New System.Windows.Forms.Padding(2)
        Me.NUDprn_2Copies.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDprn_2Copies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDprn_2Copies.Name = "NUDprn_2Copies"
        Me.NUDprn_2Copies.Size = New System.Drawing.Size(62, 21)
        Me.NUDprn_2Copies.TabIndex = 136
        Me.NUDprn_2Copies.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDprn_2Copies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chk2prn
        '
        Me.chk2prn.AutoSize = True
        Me.chk2prn.Location = New System.Drawing.Point(17, 95)
        Me.chk2prn.Margin = New System.Windows.Forms.Padding(2)
        Me.chk2prn.Name = "chk2prn"
        Me.chk2prn.Size = New System.Drawing.Size(132, 16)
        Me.chk2prn.TabIndex = 135
        Me.chk2prn.Text = "打印第二份零售小票"
        Me.chk2prn.UseVisualStyleBackColor = True
        '
        'btntest_Prn_Ls
        '
        Me.btntest_Prn_Ls.Location = New System.Drawing.Point(372, 7)
        Me.btntest_Prn_Ls.Name = "btntest_Prn_Ls"
        Me.btntest_Prn_Ls.Size = New System.Drawing.Size(81, 28)
        Me.btntest_Prn_Ls.TabIndex = 3
        Me.btntest_Prn_Ls.Text = "测试打印"
        Me.btntest_Prn_Ls.UseVisualStyleBackColor = True
        '
        'CmbPrinter
        '
        Me.CmbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrinter.FormattingEnabled = True
        Me.CmbPrinter.Location = New System.Drawing.Point(94, 45)
        Me.CmbPrinter.Name = "CmbPrinter"
        Me.CmbPrinter.Size = New System.Drawing.Size(456, 20)
        Me.CmbPrinter.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "打印机名称:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(155, 95)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(281, 12)
        Me.Label38.TabIndex = 790
        Me.Label38.Text = "应用在 : 零售交易完成后,需要两份不同格式的票据"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(154, 114)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(317, 12)
        Me.Label37.TabIndex = 789
        Me.Label37.Text = "比如应用在:第二份票据打印到标签打印机,用来贴在商品上"
        '
        'frmset_wjsb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(674, 750)
        Me.Controls.Add(Me.panprn)
        Me.Controls.Add(Me.pankx)
        Me.Controls.Add(Me.chkkx)
        Me.Controls.Add(Me.panqx)
        Me.Controls.Add(Me.chkqx)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.chkprn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmset_wjsb"
        Me.Text = "Form3"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.NUDprn_Copies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panqx.ResumeLayout(False)
        Me.panqx.PerformLayout()
        Me.pankx.ResumeLayout(False)
        Me.pankx.PerformLayout()
        Me.panprn.ResumeLayout(False)
        Me.panprn.PerformLayout()
        Me.pan2ls.ResumeLayout(False)
        Me.pan2ls.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDprn_2Copies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnok As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents chkprn As System.Windows.Forms.CheckBox
    Friend WithEvents btnprn_page_free_prnset As System.Windows.Forms.Button
    Friend WithEvents panqx As System.Windows.Forms.Panel
    Friend WithEvents cmbqx_port As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkqx As System.Windows.Forms.CheckBox
    Friend WithEvents cmbqx_open_command As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pankx As System.Windows.Forms.Panel
    Friend WithEvents cmbkx_disp_mode As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbkx_type As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbkx_port As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkkx As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUDprn_Copies As System.Windows.Forms.NumericUpDown
    Friend WithEvents panprn As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents btntest_Open_Cash As System.Windows.Forms.Button
    Friend WithEvents btntest_Prn_Ls As System.Windows.Forms.Button
    Friend WithEvents btntest_disp_kx As System.Windows.Forms.Button
    Friend WithEvents btntest_Prn_2Ls As System.Windows.Forms.Button
    Friend WithEvents Cmb2Printer As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnprn_page_free_2prnset As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUDprn_2Copies As System.Windows.Forms.NumericUpDown
    Friend WithEvents chk2prn As System.Windows.Forms.CheckBox
    Friend WithEvents Optsplb As System.Windows.Forms.RadioButton
    Friend WithEvents OptAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnsale_selectsplb As System.Windows.Forms.Button
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pan2ls As System.Windows.Forms.Panel
    Friend WithEvents btnls_prn_set As System.Windows.Forms.Button
    Friend WithEvents btn2ls_prn_set As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
End Class
