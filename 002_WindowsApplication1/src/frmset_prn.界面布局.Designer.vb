Partial Class frmset_prn
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.Btnok = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LBmain = New System.Windows.Forms.Label
        Me.btnselectlsth = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtlsth = New System.Windows.Forms.TextBox
        Me.btnselectjhth = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtjhth = New System.Windows.Forms.TextBox
        Me.btnselectpd = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtpd = New System.Windows.Forms.TextBox
        Me.btnselectzc = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtzc = New System.Windows.Forms.TextBox
        Me.btnselectjh = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtjh = New System.Windows.Forms.TextBox
        Me.btnselectls = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtls = New System.Windows.Forms.TextBox
        Me.btnselectpf = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtpf = New System.Windows.Forms.TextBox
        Me.btnselectcj = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtcj = New System.Windows.Forms.TextBox
        Me.btnselectbs = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtbs = New System.Windows.Forms.TextBox
        Me.btnselectpfth = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtpfth = New System.Windows.Forms.TextBox
        Me.btnselectby = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtby = New System.Windows.Forms.TextBox
        Me.btnselectrj = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtrj = New System.Windows.Forms.TextBox
        Me.btnselecthycz = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.txthycz = New System.Windows.Forms.TextBox
        Me.btnsetjh = New System.Windows.Forms.Button
        Me.btnsetjhth = New System.Windows.Forms.Button
        Me.btnselectspbq = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtspbq = New System.Windows.Forms.TextBox
        Me.BTNSETPFTH = New System.Windows.Forms.Button
        Me.BTNSETPF = New System.Windows.Forms.Button
        Me.btnsetpd = New System.Windows.Forms.Button
        Me.btnsetzc = New System.Windows.Forms.Button
        Me.btnsetbs = New System.Windows.Forms.Button
        Me.btnsetby = New System.Windows.Forms.Button
        Me.btnsetcj = New System.Windows.Forms.Button
        Me.btnsetrj = New System.Windows.Forms.Button
        Me.btnsetls = New System.Windows.Forms.Button
        Me.btnsetlsth = New System.Windows.Forms.Button
        Me.btnsethycz = New System.Windows.Forms.Button
        Me.btnsetdb = New System.Windows.Forms.Button
        Me.btnselectdb = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtdb = New System.Windows.Forms.TextBox
        Me.btnsetreport = New System.Windows.Forms.Button
        Me.btnselectreport = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtreport = New System.Windows.Forms.TextBox
        Me.btnsetspbq = New System.Windows.Forms.Button
        Me.DGVtest = New System.Windows.Forms.DataGridView
        Me.btnsetfyzc = New System.Windows.Forms.Button
        Me.btnsetqtsr = New System.Windows.Forms.Button
        Me.btnselectfyzc = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtfyzc = New System.Windows.Forms.TextBox
        Me.btnselectqtsr = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtqtsr = New System.Windows.Forms.TextBox
        Me.btnsetjhtk = New System.Windows.Forms.Button
        Me.btnselectjhtk = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtjhtk = New System.Windows.Forms.TextBox
        Me.btnsetpftk = New System.Windows.Forms.Button
        Me.btnselectpftk = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtpftk = New System.Windows.Forms.TextBox
        Me.btnsetJFUse = New System.Windows.Forms.Button
        Me.btnselectJFUse = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtJFUse = New System.Windows.Forms.TextBox
        Me.btnsetjbbb = New System.Windows.Forms.Button
        Me.btnselectjbbb = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtjbbb = New System.Windows.Forms.TextBox
        Me.btnsetkhbq = New System.Windows.Forms.Button
        Me.btnselectkhbq = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtkhbq = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnsetsjyd = New System.Windows.Forms.Button
        Me.btnselectsjyd = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtsjyd = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbprn_zk_xsd = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.btnsetickcz = New System.Windows.Forms.Button
        Me.btnselectickcz = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtickcz = New System.Windows.Forms.TextBox
        Me.btnsetkwbq = New System.Windows.Forms.Button
        Me.btnselectkwbq = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtkwbq = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.btnsetyfkd = New System.Windows.Forms.Button
        Me.btnsetyskd = New System.Windows.Forms.Button
        Me.btnselectyfkd = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtyfkd = New System.Windows.Forms.TextBox
        Me.btnselectyskd = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtyskd = New System.Windows.Forms.TextBox
        Me.btnset2ls = New System.Windows.Forms.Button
        Me.btnselect2ls = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.txt2ls = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.btnsetdgvprn = New System.Windows.Forms.Button
        Me.btnselectdgvprn = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtdgvprn = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.btnsetwscorder = New System.Windows.Forms.Button
        Me.btnselectwscorder = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtwscorder = New System.Windows.Forms.TextBox
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.DGVtest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        Me.Panel3.Size = New System.Drawing.Size(875, 44)
        Me.Panel3.TabIndex = 44
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.Btnok)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(871, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(79, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 1
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(767, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(100, 30)
        Me.BtnHelp.TabIndex = 2
        Me.BtnHelp.Text = "&H 帮助视频"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'Btnok
        '
        Me.Btnok.AutoSize = True
        Me.Btnok.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnok.Location = New System.Drawing.Point(4, 5)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(75, 30)
        Me.Btnok.TabIndex = 0
        Me.Btnok.Text = "&S 保存"
        Me.Btnok.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(875, 50)
        Me.Panel5.TabIndex = 134
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(415, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(455, 12)
        Me.Label27.TabIndex = 244
        Me.Label27.Text = "注:自定义修改后的格式，建议保存为新的名称，然后选择使用新名称的打印格式文件"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(607, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(251, 12)
        Me.Label6.TabIndex = 198
        Me.Label6.Text = "注:打印格式文件只可以存放在软件安装路径下"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBmain.Location = New System.Drawing.Point(10, 18)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "单据打印格式"
        '
        'btnselectlsth
        '
        Me.btnselectlsth.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectlsth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectlsth.Location = New System.Drawing.Point(490, 238)
        Me.btnselectlsth.Name = "btnselectlsth"
        Me.btnselectlsth.Size = New System.Drawing.Size(57, 22)
        Me.btnselectlsth.TabIndex = 4
        Me.btnselectlsth.Text = "   选择"
        Me.btnselectlsth.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 246)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 12)
        Me.Label5.TabIndex = 196
        Me.Label5.Text = "零售退货单打印格式文件:"
        '
        'txtlsth
        '
        Me.txtlsth.Location = New System.Drawing.Point(172, 240)
        Me.txtlsth.Name = "txtlsth"
        Me.txtlsth.Size = New System.Drawing.Size(314, 21)
        Me.txtlsth.TabIndex = 3
        Me.txtlsth.Text = "0"
        '
        'btnselectjhth
        '
        Me.btnselectjhth.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectjhth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectjhth.Location = New System.Drawing.Point(490, 350)
        Me.btnselectjhth.Name = "btnselectjhth"
        Me.btnselectjhth.Size = New System.Drawing.Size(57, 22)
        Me.btnselectjhth.TabIndex = 16
        Me.btnselectjhth.Text = "   选择"
        Me.btnselectjhth.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 358)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 12)
        Me.Label4.TabIndex = 193
        Me.Label4.Text = "采购退货打印格式文件:"
        '
        'txtjhth
        '
        Me.txtjhth.Location = New System.Drawing.Point(172, 352)
        Me.txtjhth.Name = "txtjhth"
        Me.txtjhth.Size = New System.Drawing.Size(314, 21)
        Me.txtjhth.TabIndex = 15
        Me.txtjhth.Text = "0"
        '
        'btnselectpd
        '
        Me.btnselectpd.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectpd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectpd.Location = New System.Drawing.Point(490, 294)
        Me.btnselectpd.Name = "btnselectpd"
        Me.btnselectpd.Size = New System.Drawing.Size(57, 22)
        Me.btnselectpd.TabIndex = 10
        Me.btnselectpd.Text = "   选择"
        Me.btnselectpd.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 302)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 12)
        Me.Label3.TabIndex = 190
        Me.Label3.Text = "盘点单打印格式文件:"
        '
        'txtpd
        '
        Me.txtpd.Location = New System.Drawing.Point(172, 296)
        Me.txtpd.Name = "txtpd"
        Me.txtpd.Size = New System.Drawing.Size(314, 21)
        Me.txtpd.TabIndex = 9
        Me.txtpd.Text = "0"
        '
        'btnselectzc
        '
        Me.btnselectzc.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectzc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectzc.Location = New System.Drawing.Point(490, 266)
        Me.btnselectzc.Name = "btnselectzc"
        Me.btnselectzc.Size = New System.Drawing.Size(57, 22)
        Me.btnselectzc.TabIndex = 7
        Me.btnselectzc.Text = "   选择"
        Me.btnselectzc.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 274)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 12)
        Me.Label2.TabIndex = 187
        Me.Label2.Text = "转仓单打印格式文件:"
        '
        'txtzc
        '
        Me.txtzc.Location = New System.Drawing.Point(172, 268)
        Me.txtzc.Name = "txtzc"
        Me.txtzc.Size = New System.Drawing.Size(314, 21)
        Me.txtzc.TabIndex = 6
        Me.txtzc.Text = "0"
        '
        'btnselectjh
        '
        Me.btnselectjh.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectjh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectjh.Location = New System.Drawing.Point(490, 322)
        Me.btnselectjh.Name = "btnselectjh"
        Me.btnselectjh.Size = New System.Drawing.Size(57, 22)
        Me.btnselectjh.TabIndex = 13
        Me.btnselectjh.Text = "   选择"
        Me.btnselectjh.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 330)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 12)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "采购进货打印格式文件:"
        '
        'txtjh
        '
        Me.txtjh.Location = New System.Drawing.Point(172, 324)
        Me.txtjh.Name = "txtjh"
        Me.txtjh.Size = New System.Drawing.Size(314, 21)
        Me.txtjh.TabIndex = 12
        Me.txtjh.Text = "0"
        '
        'btnselectls
        '
        Me.btnselectls.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectls.Location = New System.Drawing.Point(490, 140)
        Me.btnselectls.Name = "btnselectls"
        Me.btnselectls.Size = New System.Drawing.Size(57, 22)
        Me.btnselectls.TabIndex = 1
        Me.btnselectls.Text = "   选择"
        Me.btnselectls.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 148)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 12)
        Me.Label18.TabIndex = 181
        Me.Label18.Text = "零售单打印格式文件:"
        '
        'txtls
        '
        Me.txtls.Location = New System.Drawing.Point(172, 142)
        Me.txtls.Name = "txtls"
        Me.txtls.Size = New System.Drawing.Size(314, 21)
        Me.txtls.TabIndex = 0
        Me.txtls.Text = "0"
        '
        'btnselectpf
        '
        Me.btnselectpf.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectpf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectpf.Location = New System.Drawing.Point(490, 406)
        Me.btnselectpf.Name = "btnselectpf"
        Me.btnselectpf.Size = New System.Drawing.Size(57, 22)
        Me.btnselectpf.TabIndex = 22
        Me.btnselectpf.Text = "   选择"
        Me.btnselectpf.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 414)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 12)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "批发销售单打印格式文件:"
        '
        'txtpf
        '
        Me.txtpf.Location = New System.Drawing.Point(172, 408)
        Me.txtpf.Name = "txtpf"
        Me.txtpf.Size = New System.Drawing.Size(314, 21)
        Me.txtpf.TabIndex = 21
        Me.txtpf.Text = "0"
        '
        'btnselectcj
        '
        Me.btnselectcj.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectcj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectcj.Location = New System.Drawing.Point(490, 574)
        Me.btnselectcj.Name = "btnselectcj"
        Me.btnselectcj.Size = New System.Drawing.Size(57, 22)
        Me.btnselectcj.TabIndex = 40
        Me.btnselectcj.Text = "   选择"
        Me.btnselectcj.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 582)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 12)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "出金单打印格式文件:"
        '
        'txtcj
        '
        Me.txtcj.Location = New System.Drawing.Point(172, 576)
        Me.txtcj.Name = "txtcj"
        Me.txtcj.Size = New System.Drawing.Size(314, 21)
        Me.txtcj.TabIndex = 39
        Me.txtcj.Text = "0"
        '
        'btnselectbs
        '
        Me.btnselectbs.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectbs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectbs.Location = New System.Drawing.Point(490, 490)
        Me.btnselectbs.Name = "btnselectbs"
        Me.btnselectbs.Size = New System.Drawing.Size(57, 22)
        Me.btnselectbs.TabIndex = 31
        Me.btnselectbs.Text = "   选择"
        Me.btnselectbs.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 498)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 12)
        Me.Label9.TabIndex = 205
        Me.Label9.Text = "报损单打印格式文件:"
        '
        'txtbs
        '
        Me.txtbs.Location = New System.Drawing.Point(172, 492)
        Me.txtbs.Name = "txtbs"
        Me.txtbs.Size = New System.Drawing.Size(314, 21)
        Me.txtbs.TabIndex = 30
        Me.txtbs.Text = "0"
        '
        'btnselectpfth
        '
        Me.btnselectpfth.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectpfth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectpfth.Location = New System.Drawing.Point(490, 434)
        Me.btnselectpfth.Name = "btnselectpfth"
        Me.btnselectpfth.Size = New System.Drawing.Size(57, 22)
        Me.btnselectpfth.TabIndex = 25
        Me.btnselectpfth.Text = "   选择"
        Me.btnselectpfth.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 442)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 12)
        Me.Label10.TabIndex = 202
        Me.Label10.Text = "批发退货单打印格式文件:"
        '
        'txtpfth
        '
        Me.txtpfth.Location = New System.Drawing.Point(172, 436)
        Me.txtpfth.Name = "txtpfth"
        Me.txtpfth.Size = New System.Drawing.Size(314, 21)
        Me.txtpfth.TabIndex = 24
        Me.txtpfth.Text = "0"
        '
        'btnselectby
        '
        Me.btnselectby.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectby.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectby.Location = New System.Drawing.Point(490, 518)
        Me.btnselectby.Name = "btnselectby"
        Me.btnselectby.Size = New System.Drawing.Size(57, 22)
        Me.btnselectby.TabIndex = 34
        Me.btnselectby.Text = "   选择"
        Me.btnselectby.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 526)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 12)
        Me.Label11.TabIndex = 199
        Me.Label11.Text = "报溢单打印格式文件:"
        '
        'txtby
        '
        Me.txtby.Location = New System.Drawing.Point(172, 520)
        Me.txtby.Name = "txtby"
        Me.txtby.Size = New System.Drawing.Size(314, 21)
        Me.txtby.TabIndex = 33
        Me.txtby.Text = "0"
        '
        'btnselectrj
        '
        Me.btnselectrj.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectrj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectrj.Location = New System.Drawing.Point(490, 602)
        Me.btnselectrj.Name = "btnselectrj"
        Me.btnselectrj.Size = New System.Drawing.Size(57, 22)
        Me.btnselectrj.TabIndex = 43
        Me.btnselectrj.Text = "   选择"
        Me.btnselectrj.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 610)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 12)
        Me.Label12.TabIndex = 217
        Me.Label12.Text = "入金单打印格式文件:"
        '
        'txtrj
        '
        Me.txtrj.Location = New System.Drawing.Point(172, 604)
        Me.txtrj.Name = "txtrj"
        Me.txtrj.Size = New System.Drawing.Size(314, 21)
        Me.txtrj.TabIndex = 42
        Me.txtrj.Text = "0"
        '
        'btnselecthycz
        '
        Me.btnselecthycz.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselecthycz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselecthycz.Location = New System.Drawing.Point(490, 630)
        Me.btnselecthycz.Name = "btnselecthycz"
        Me.btnselecthycz.Size = New System.Drawing.Size(57, 22)
        Me.btnselecthycz.TabIndex = 46
        Me.btnselecthycz.Text = "   选择"
        Me.btnselecthycz.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 638)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 12)
        Me.Label13.TabIndex = 214
        Me.Label13.Text = "会员充值单打印格式文件:"
        '
        'txthycz
        '
        Me.txthycz.Location = New System.Drawing.Point(172, 632)
        Me.txthycz.Name = "txthycz"
        Me.txthycz.Size = New System.Drawing.Size(314, 21)
        Me.txthycz.TabIndex = 45
        Me.txthycz.Text = "0"
        '
        'btnsetjh
        '
        Me.btnsetjh.Location = New System.Drawing.Point(550, 322)
        Me.btnsetjh.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetjh.Name = "btnsetjh"
        Me.btnsetjh.Size = New System.Drawing.Size(64, 22)
        Me.btnsetjh.TabIndex = 14
        Me.btnsetjh.Text = "修改格式"
        Me.btnsetjh.UseVisualStyleBackColor = True
        '
        'btnsetjhth
        '
        Me.btnsetjhth.Location = New System.Drawing.Point(550, 350)
        Me.btnsetjhth.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetjhth.Name = "btnsetjhth"
        Me.btnsetjhth.Size = New System.Drawing.Size(64, 22)
        Me.btnsetjhth.TabIndex = 17
        Me.btnsetjhth.Text = "修改格式"
        Me.btnsetjhth.UseVisualStyleBackColor = True
        '
        'btnselectspbq
        '
        Me.btnselectspbq.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectspbq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectspbq.Location = New System.Drawing.Point(490, 658)
        Me.btnselectspbq.Name = "btnselectspbq"
        Me.btnselectspbq.Size = New System.Drawing.Size(57, 22)
        Me.btnselectspbq.TabIndex = 49
        Me.btnselectspbq.Text = "   选择"
        Me.btnselectspbq.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 666)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(131, 12)
        Me.Label14.TabIndex = 222
        Me.Label14.Text = "商品标签打印格式文件:"
        '
        'txtspbq
        '
        Me.txtspbq.Location = New System.Drawing.Point(172, 660)
        Me.txtspbq.Name = "txtspbq"
        Me.txtspbq.Size = New System.Drawing.Size(314, 21)
        Me.txtspbq.TabIndex = 48
        Me.txtspbq.Text = "0"
        '
        'BTNSETPFTH
        '
        Me.BTNSETPFTH.Location = New System.Drawing.Point(550, 434)
        Me.BTNSETPFTH.Margin = New System.Windows.Forms.Padding(2)
        Me.BTNSETPFTH.Name = "BTNSETPFTH"
        Me.BTNSETPFTH.Size = New System.Drawing.Size(64, 22)
        Me.BTNSETPFTH.TabIndex = 26
        Me.BTNSETPFTH.Text = "修改格式"
        Me.BTNSETPFTH.UseVisualStyleBackColor = True
        '
        'BTNSETPF
        '
        Me.BTNSETPF.Location = New System.Drawing.Point(550, 406)
        Me.BTNSETPF.Margin = New System.Windows.Forms.Padding(2)
        Me.BTNSETPF.Name = "BTNSETPF"
        Me.BTNSETPF.Size = New System.Drawing.Size(64, 22)
        Me.BTNSETPF.TabIndex = 23
        Me.BTNSETPF.Text = "修改格式"
        Me.BTNSETPF.UseVisualStyleBackColor = True
        '
        'btnsetpd
        '
        Me.btnsetpd.Location = New System.Drawing.Point(550, 294)
        Me.btnsetpd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetpd.Name = "btnsetpd"
        Me.btnsetpd.Size = New System.Drawing.Size(64, 22)
        Me.btnsetpd.TabIndex = 11
        Me.btnsetpd.Text = "修改格式"
        Me.btnsetpd.UseVisualStyleBackColor = True
        '
        'btnsetzc
        '
        Me.btnsetzc.Location = New System.Drawing.Point(550, 266)
        Me.btnsetzc.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetzc.Name = "btnsetzc"
        Me.btnsetzc.Size = New System.Drawing.Size(64, 22)
        Me.btnsetzc.TabIndex = 8
        Me.btnsetzc.Text = "修改格式"
        Me.btnsetzc.UseVisualStyleBackColor = True
        '
        'btnsetbs
        '
        Me.btnsetbs.Location = New System.Drawing.Point(550, 490)
        Me.btnsetbs.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetbs.Name = "btnsetbs"
        Me.btnsetbs.Size = New System.Drawing.Size(64, 22)
        Me.btnsetbs.TabIndex = 32
        Me.btnsetbs.Text = "修改格式"
        Me.btnsetbs.UseVisualStyleBackColor = True
        '
        'btnsetby
        '
        Me.btnsetby.Location = New System.Drawing.Point(550, 518)
        Me.btnsetby.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetby.Name = "btnsetby"
        Me.btnsetby.Size = New System.Drawing.Size(64, 22)
        Me.btnsetby.TabIndex = 35
        Me.btnsetby.Text = "修改格式"
        Me.btnsetby.UseVisualStyleBackColor = True
        '
        'btnsetcj
        '
        Me.btnsetcj.Location = New System.Drawing.Point(550, 574)
        Me.btnsetcj.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetcj.Name = "btnsetcj"
        Me.btnsetcj.Size = New System.Drawing.Size(64, 22)
        Me.btnsetcj.TabIndex = 41
        Me.btnsetcj.Text = "修改格式"
        Me.btnsetcj.UseVisualStyleBackColor = True
        '
        'btnsetrj
        '
        Me.btnsetrj.Location = New System.Drawing.Point(550, 602)
        Me.btnsetrj.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetrj.Name = "btnsetrj"
        Me.btnsetrj.Size = New System.Drawing.Size(64, 22)
        Me.btnsetrj.TabIndex = 44
        Me.btnsetrj.Text = "修改格式"
        Me.btnsetrj.UseVisualStyleBackColor = True
        '
        'btnsetls
        '
        Me.btnsetls.Location = New System.Drawing.Point(550, 140)
        Me.btnsetls.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetls.Name = "btnsetls"
        Me.btnsetls.Size = New System.Drawing.Size(64, 22)
        Me.btnsetls.TabIndex = 2
        Me.btnsetls.Text = "修改格式"
        Me.btnsetls.UseVisualStyleBackColor = True
        '
        'btnsetlsth
        '
        Me.btnsetlsth.Location = New System.Drawing.Point(550, 238)
        Me.btnsetlsth.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetlsth.Name = "btnsetlsth"
        Me.btnsetlsth.Size = New System.Drawing.Size(64, 22)
        Me.btnsetlsth.TabIndex = 5
        Me.btnsetlsth.Text = "修改格式"
        Me.btnsetlsth.UseVisualStyleBackColor = True
        '
        'btnsethycz
        '
        Me.btnsethycz.Location = New System.Drawing.Point(550, 630)
        Me.btnsethycz.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsethycz.Name = "btnsethycz"
        Me.btnsethycz.Size = New System.Drawing.Size(64, 22)
        Me.btnsethycz.TabIndex = 47
        Me.btnsethycz.Text = "修改格式"
        Me.btnsethycz.UseVisualStyleBackColor = True
        '
        'btnsetdb
        '
        Me.btnsetdb.Location = New System.Drawing.Point(550, 546)
        Me.btnsetdb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetdb.Name = "btnsetdb"
        Me.btnsetdb.Size = New System.Drawing.Size(64, 22)
        Me.btnsetdb.TabIndex = 38
        Me.btnsetdb.Text = "修改格式"
        Me.btnsetdb.UseVisualStyleBackColor = True
        '
        'btnselectdb
        '
        Me.btnselectdb.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectdb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectdb.Location = New System.Drawing.Point(490, 546)
        Me.btnselectdb.Name = "btnselectdb"
        Me.btnselectdb.Size = New System.Drawing.Size(57, 22)
        Me.btnselectdb.TabIndex = 37
        Me.btnselectdb.Text = "   选择"
        Me.btnselectdb.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 554)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(119, 12)
        Me.Label15.TabIndex = 236
        Me.Label15.Text = "调拨单打印格式文件:"
        '
        'txtdb
        '
        Me.txtdb.Location = New System.Drawing.Point(172, 548)
        Me.txtdb.Name = "txtdb"
        Me.txtdb.Size = New System.Drawing.Size(314, 21)
        Me.txtdb.TabIndex = 36
        Me.txtdb.Text = "0"
        '
        'btnsetreport
        '
        Me.btnsetreport.Location = New System.Drawing.Point(550, 686)
        Me.btnsetreport.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetreport.Name = "btnsetreport"
        Me.btnsetreport.Size = New System.Drawing.Size(64, 22)
        Me.btnsetreport.TabIndex = 53
        Me.btnsetreport.Text = "修改格式"
        Me.btnsetreport.UseVisualStyleBackColor = True
        '
        'btnselectreport
        '
        Me.btnselectreport.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectreport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectreport.Location = New System.Drawing.Point(490, 686)
        Me.btnselectreport.Name = "btnselectreport"
        Me.btnselectreport.Size = New System.Drawing.Size(57, 22)
        Me.btnselectreport.TabIndex = 52
        Me.btnselectreport.Text = "   选择"
        Me.btnselectreport.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 694)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 12)
        Me.Label16.TabIndex = 241
        Me.Label16.Text = "查询报表打印格式文件:"
        '
        'txtreport
        '
        Me.txtreport.Location = New System.Drawing.Point(172, 688)
        Me.txtreport.Name = "txtreport"
        Me.txtreport.Size = New System.Drawing.Size(314, 21)
        Me.txtreport.TabIndex = 51
        Me.txtreport.Text = "0"
        '
        'btnsetspbq
        '
        Me.btnsetspbq.Location = New System.Drawing.Point(550, 658)
        Me.btnsetspbq.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetspbq.Name = "btnsetspbq"
        Me.btnsetspbq.Size = New System.Drawing.Size(64, 22)
        Me.btnsetspbq.TabIndex = 50
        Me.btnsetspbq.Text = "修改格式"
        Me.btnsetspbq.UseVisualStyleBackColor = True
        '
        'DGVtest
        '
        Me.DGVtest.AllowUserToAddRows = False
        Me.DGVtest.AllowUserToDeleteRows = False
        Me.DGVtest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVtest.Location = New System.Drawing.Point(636, 500)
        Me.DGVtest.Margin = New System.Windows.Forms.Padding(2)
        Me.DGVtest.Name = "DGVtest"
        Me.DGVtest.RowTemplate.Height = 27
        Me.DGVtest.Size = New System.Drawing.Size(20, 23)
        Me.DGVtest.TabIndex = 242
        Me.DGVtest.Visible = False
        '
        'btnsetfyzc
        '
        Me.btnsetfyzc.Location = New System.Drawing.Point(550, 742)
        Me.btnsetfyzc.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetfyzc.Name = "btnsetfyzc"
        Me.btnsetfyzc.Size = New System.Drawing.Size(64, 22)
        Me.btnsetfyzc.TabIndex = 59
        Me.btnsetfyzc.Text = "修改格式"
        Me.btnsetfyzc.UseVisualStyleBackColor = True
        '
        'btnsetqtsr
        '
        Me.btnsetqtsr.Location = New System.Drawing.Point(550, 714)
        Me.btnsetqtsr.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetqtsr.Name = "btnsetqtsr"
        Me.btnsetqtsr.Size = New System.Drawing.Size(64, 22)
        Me.btnsetqtsr.TabIndex = 56
        Me.btnsetqtsr.Text = "修改格式"
        Me.btnsetqtsr.UseVisualStyleBackColor = True
        '
        'btnselectfyzc
        '
        Me.btnselectfyzc.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectfyzc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectfyzc.Location = New System.Drawing.Point(490, 742)
        Me.btnselectfyzc.Name = "btnselectfyzc"
        Me.btnselectfyzc.Size = New System.Drawing.Size(57, 22)
        Me.btnselectfyzc.TabIndex = 58
        Me.btnselectfyzc.Text = "   选择"
        Me.btnselectfyzc.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(20, 750)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 12)
        Me.Label17.TabIndex = 250
        Me.Label17.Text = "费用支出打印格式文件:"
        '
        'txtfyzc
        '
        Me.txtfyzc.Location = New System.Drawing.Point(172, 744)
        Me.txtfyzc.Name = "txtfyzc"
        Me.txtfyzc.Size = New System.Drawing.Size(314, 21)
        Me.txtfyzc.TabIndex = 57
        Me.txtfyzc.Text = "0"
        '
        'btnselectqtsr
        '
        Me.btnselectqtsr.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectqtsr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectqtsr.Location = New System.Drawing.Point(490, 714)
        Me.btnselectqtsr.Name = "btnselectqtsr"
        Me.btnselectqtsr.Size = New System.Drawing.Size(57, 22)
        Me.btnselectqtsr.TabIndex = 55
        Me.btnselectqtsr.Text = "   选择"
        Me.btnselectqtsr.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 722)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(131, 12)
        Me.Label19.TabIndex = 249
        Me.Label19.Text = "其它收入打印格式文件:"
        '
        'txtqtsr
        '
        Me.txtqtsr.Location = New System.Drawing.Point(172, 716)
        Me.txtqtsr.Name = "txtqtsr"
        Me.txtqtsr.Size = New System.Drawing.Size(314, 21)
        Me.txtqtsr.TabIndex = 54
        Me.txtqtsr.Text = "0"
        '
        'btnsetjhtk
        '
        Me.btnsetjhtk.Location = New System.Drawing.Point(550, 378)
        Me.btnsetjhtk.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetjhtk.Name = "btnsetjhtk"
        Me.btnsetjhtk.Size = New System.Drawing.Size(64, 22)
        Me.btnsetjhtk.TabIndex = 20
        Me.btnsetjhtk.Text = "修改格式"
        Me.btnsetjhtk.UseVisualStyleBackColor = True
        '
        'btnselectjhtk
        '
        Me.btnselectjhtk.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectjhtk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectjhtk.Location = New System.Drawing.Point(490, 378)
        Me.btnselectjhtk.Name = "btnselectjhtk"
        Me.btnselectjhtk.Size = New System.Drawing.Size(57, 22)
        Me.btnselectjhtk.TabIndex = 19
        Me.btnselectjhtk.Text = "   选择"
        Me.btnselectjhtk.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 386)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(143, 12)
        Me.Label20.TabIndex = 254
        Me.Label20.Text = "进货差价调整单格式文件:"
        '
        'txtjhtk
        '
        Me.txtjhtk.Location = New System.Drawing.Point(172, 380)
        Me.txtjhtk.Name = "txtjhtk"
        Me.txtjhtk.Size = New System.Drawing.Size(314, 21)
        Me.txtjhtk.TabIndex = 18
        Me.txtjhtk.Text = "0"
        '
        'btnsetpftk
        '
        Me.btnsetpftk.Location = New System.Drawing.Point(550, 462)
        Me.btnsetpftk.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetpftk.Name = "btnsetpftk"
        Me.btnsetpftk.Size = New System.Drawing.Size(64, 22)
        Me.btnsetpftk.TabIndex = 29
        Me.btnsetpftk.Text = "修改格式"
        Me.btnsetpftk.UseVisualStyleBackColor = True
        '
        'btnselectpftk
        '
        Me.btnselectpftk.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectpftk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectpftk.Location = New System.Drawing.Point(490, 462)
        Me.btnselectpftk.Name = "btnselectpftk"
        Me.btnselectpftk.Size = New System.Drawing.Size(57, 22)
        Me.btnselectpftk.TabIndex = 28
        Me.btnselectpftk.Text = "   选择"
        Me.btnselectpftk.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(20, 470)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(143, 12)
        Me.Label21.TabIndex = 258
        Me.Label21.Text = "销售差价调整单格式文件:"
        '
        'txtpftk
        '
        Me.txtpftk.Location = New System.Drawing.Point(172, 464)
        Me.txtpftk.Name = "txtpftk"
        Me.txtpftk.Size = New System.Drawing.Size(314, 21)
        Me.txtpftk.TabIndex = 27
        Me.txtpftk.Text = "0"
        '
        'btnsetJFUse
        '
        Me.btnsetJFUse.Location = New System.Drawing.Point(550, 770)
        Me.btnsetJFUse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetJFUse.Name = "btnsetJFUse"
        Me.btnsetJFUse.Size = New System.Drawing.Size(64, 22)
        Me.btnsetJFUse.TabIndex = 62
        Me.btnsetJFUse.Text = "修改格式"
        Me.btnsetJFUse.UseVisualStyleBackColor = True
        '
        'btnselectJFUse
        '
        Me.btnselectJFUse.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectJFUse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectJFUse.Location = New System.Drawing.Point(490, 770)
        Me.btnselectJFUse.Name = "btnselectJFUse"
        Me.btnselectJFUse.Size = New System.Drawing.Size(57, 22)
        Me.btnselectJFUse.TabIndex = 61
        Me.btnselectJFUse.Text = "   选择"
        Me.btnselectJFUse.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(20, 778)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(131, 12)
        Me.Label22.TabIndex = 262
        Me.Label22.Text = "积分使用打印格式文件:"
        '
        'txtJFUse
        '
        Me.txtJFUse.Location = New System.Drawing.Point(172, 772)
        Me.txtJFUse.Name = "txtJFUse"
        Me.txtJFUse.Size = New System.Drawing.Size(314, 21)
        Me.txtJFUse.TabIndex = 60
        Me.txtJFUse.Text = "0"
        '
        'btnsetjbbb
        '
        Me.btnsetjbbb.Location = New System.Drawing.Point(550, 798)
        Me.btnsetjbbb.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetjbbb.Name = "btnsetjbbb"
        Me.btnsetjbbb.Size = New System.Drawing.Size(64, 22)
        Me.btnsetjbbb.TabIndex = 65
        Me.btnsetjbbb.Text = "修改格式"
        Me.btnsetjbbb.UseVisualStyleBackColor = True
        '
        'btnselectjbbb
        '
        Me.btnselectjbbb.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectjbbb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectjbbb.Location = New System.Drawing.Point(490, 798)
        Me.btnselectjbbb.Name = "btnselectjbbb"
        Me.btnselectjbbb.Size = New System.Drawing.Size(57, 22)
        Me.btnselectjbbb.TabIndex = 64
        Me.btnselectjbbb.Text = "   选择"
        Me.btnselectjbbb.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(20, 806)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(131, 12)
        Me.Label24.TabIndex = 270
        Me.Label24.Text = "交班报表打印格式文件:"
        '
        'txtjbbb
        '
        Me.txtjbbb.Location = New System.Drawing.Point(172, 800)
        Me.txtjbbb.Name = "txtjbbb"
        Me.txtjbbb.Size = New System.Drawing.Size(314, 21)
        Me.txtjbbb.TabIndex = 63
        Me.txtjbbb.Text = "0"
        '
        'btnsetkhbq
        '
        Me.btnsetkhbq.Location = New System.Drawing.Point(550, 826)
        Me.btnsetkhbq.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetkhbq.Name = "btnsetkhbq"
        Me.btnsetkhbq.Size = New System.Drawing.Size(64, 22)
        Me.btnsetkhbq.TabIndex = 68
        Me.btnsetkhbq.Text = "修改格式"
        Me.btnsetkhbq.UseVisualStyleBackColor = True
        '
        'btnselectkhbq
        '
        Me.btnselectkhbq.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectkhbq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectkhbq.Location = New System.Drawing.Point(490, 826)
        Me.btnselectkhbq.Name = "btnselectkhbq"
        Me.btnselectkhbq.Size = New System.Drawing.Size(57, 22)
        Me.btnselectkhbq.TabIndex = 67
        Me.btnselectkhbq.Text = "   选择"
        Me.btnselectkhbq.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(20, 834)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(131, 12)
        Me.Label23.TabIndex = 274
        Me.Label23.Text = "客户标签打印格式文件:"
        '
        'txtkhbq
        '
        Me.txtkhbq.Location = New System.Drawing.Point(172, 828)
        Me.txtkhbq.Name = "txtkhbq"
        Me.txtkhbq.Size = New System.Drawing.Size(314, 21)
        Me.txtkhbq.TabIndex = 66
        Me.txtkhbq.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(170, 850)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 12)
        Me.Label25.TabIndex = 275
        Me.Label25.Text = "  "
        '
        'btnsetsjyd
        '
        Me.btnsetsjyd.Location = New System.Drawing.Point(550, 854)
        Me.btnsetsjyd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetsjyd.Name = "btnsetsjyd"
        Me.btnsetsjyd.Size = New System.Drawing.Size(64, 22)
        Me.btnsetsjyd.TabIndex = 71
        Me.btnsetsjyd.Text = "修改格式"
        Me.btnsetsjyd.UseVisualStyleBackColor = True
        '
        'btnselectsjyd
        '
        Me.btnselectsjyd.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectsjyd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectsjyd.Location = New System.Drawing.Point(490, 854)
        Me.btnselectsjyd.Name = "btnselectsjyd"
        Me.btnselectsjyd.Size = New System.Drawing.Size(57, 22)
        Me.btnselectsjyd.TabIndex = 70
        Me.btnselectsjyd.Text = "   选择"
        Me.btnselectsjyd.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(20, 862)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(143, 12)
        Me.Label26.TabIndex = 279
        Me.Label26.Text = "图书预订单打印格式文件:"
        '
        'txtsjyd
        '
        Me.txtsjyd.Location = New System.Drawing.Point(172, 856)
        Me.txtsjyd.Name = "txtsjyd"
        Me.txtsjyd.Size = New System.Drawing.Size(314, 21)
        Me.txtsjyd.TabIndex = 69
        Me.txtsjyd.Text = "0"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.cmbprn_zk_xsd)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 94)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(875, 37)
        Me.Panel1.TabIndex = 280
        '
        'cmbprn_zk_xsd
        '
        Me.cmbprn_zk_xsd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbprn_zk_xsd.FormattingEnabled = True
        Me.cmbprn_zk_xsd.Location = New System.Drawing.Point(253, 9)
        Me.cmbprn_zk_xsd.Name = "cmbprn_zk_xsd"
        Me.cmbprn_zk_xsd.Size = New System.Drawing.Size(129, 20)
        Me.cmbprn_zk_xsd.TabIndex = 66
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(174, 15)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 12)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "折扣小数点:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(184, 878)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(17, 12)
        Me.Label29.TabIndex = 281
        Me.Label29.Text = "  "
        '
        'btnsetickcz
        '
        Me.btnsetickcz.Location = New System.Drawing.Point(550, 882)
        Me.btnsetickcz.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetickcz.Name = "btnsetickcz"
        Me.btnsetickcz.Size = New System.Drawing.Size(64, 22)
        Me.btnsetickcz.TabIndex = 284
        Me.btnsetickcz.Text = "修改格式"
        Me.btnsetickcz.UseVisualStyleBackColor = True
        '
        'btnselectickcz
        '
        Me.btnselectickcz.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectickcz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectickcz.Location = New System.Drawing.Point(490, 882)
        Me.btnselectickcz.Name = "btnselectickcz"
        Me.btnselectickcz.Size = New System.Drawing.Size(57, 22)
        Me.btnselectickcz.TabIndex = 283
        Me.btnselectickcz.Text = "   选择"
        Me.btnselectickcz.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(20, 890)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(143, 12)
        Me.Label30.TabIndex = 285
        Me.Label30.Text = "IC卡充值单打印格式文件:"
        '
        'txtickcz
        '
        Me.txtickcz.Location = New System.Drawing.Point(172, 884)
        Me.txtickcz.Name = "txtickcz"
        Me.txtickcz.Size = New System.Drawing.Size(314, 21)
        Me.txtickcz.TabIndex = 282
        Me.txtickcz.Text = "0"
        '
        'btnsetkwbq
        '
        Me.btnsetkwbq.Location = New System.Drawing.Point(550, 910)
        Me.btnsetkwbq.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetkwbq.Name = "btnsetkwbq"
        Me.btnsetkwbq.Size = New System.Drawing.Size(64, 22)
        Me.btnsetkwbq.TabIndex = 289
        Me.btnsetkwbq.Text = "修改格式"
        Me.btnsetkwbq.UseVisualStyleBackColor = True
        '
        'btnselectkwbq
        '
        Me.btnselectkwbq.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectkwbq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectkwbq.Location = New System.Drawing.Point(490, 910)
        Me.btnselectkwbq.Name = "btnselectkwbq"
        Me.btnselectkwbq.Size = New System.Drawing.Size(57, 22)
        Me.btnselectkwbq.TabIndex = 288
        Me.btnselectkwbq.Text = "   选择"
        Me.btnselectkwbq.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(20, 918)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(131, 12)
        Me.Label31.TabIndex = 290
        Me.Label31.Text = "库位标签打印格式文件:"
        '
        'txtkwbq
        '
        Me.txtkwbq.Location = New System.Drawing.Point(172, 912)
        Me.txtkwbq.Name = "txtkwbq"
        Me.txtkwbq.Size = New System.Drawing.Size(314, 21)
        Me.txtkwbq.TabIndex = 287
        Me.txtkwbq.Text = "0"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(558, 1065)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(17, 12)
        Me.Label32.TabIndex = 286
        Me.Label32.Text = "  "
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(603, 1065)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(11, 12)
        Me.Label33.TabIndex = 291
        Me.Label33.Text = "."
        '
        'btnsetyfkd
        '
        Me.btnsetyfkd.Location = New System.Drawing.Point(550, 967)
        Me.btnsetyfkd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetyfkd.Name = "btnsetyfkd"
        Me.btnsetyfkd.Size = New System.Drawing.Size(64, 22)
        Me.btnsetyfkd.TabIndex = 297
        Me.btnsetyfkd.Text = "修改格式"
        Me.btnsetyfkd.UseVisualStyleBackColor = True
        '
        'btnsetyskd
        '
        Me.btnsetyskd.Location = New System.Drawing.Point(550, 939)
        Me.btnsetyskd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetyskd.Name = "btnsetyskd"
        Me.btnsetyskd.Size = New System.Drawing.Size(64, 22)
        Me.btnsetyskd.TabIndex = 294
        Me.btnsetyskd.Text = "修改格式"
        Me.btnsetyskd.UseVisualStyleBackColor = True
        '
        'btnselectyfkd
        '
        Me.btnselectyfkd.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectyfkd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectyfkd.Location = New System.Drawing.Point(490, 967)
        Me.btnselectyfkd.Name = "btnselectyfkd"
        Me.btnselectyfkd.Size = New System.Drawing.Size(57, 22)
        Me.btnselectyfkd.TabIndex = 296
        Me.btnselectyfkd.Text = "   选择"
        Me.btnselectyfkd.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(20, 975)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(131, 12)
        Me.Label34.TabIndex = 299
        Me.Label34.Text = "预付款单打印格式文件:"
        '
        'txtyfkd
        '
        Me.txtyfkd.Location = New System.Drawing.Point(172, 969)
        Me.txtyfkd.Name = "txtyfkd"
        Me.txtyfkd.Size = New System.Drawing.Size(314, 21)
        Me.txtyfkd.TabIndex = 295
        Me.txtyfkd.Text = "0"
        '
        'btnselectyskd
        '
        Me.btnselectyskd.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectyskd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectyskd.Location = New System.Drawing.Point(490, 939)
        Me.btnselectyskd.Name = "btnselectyskd"
        Me.btnselectyskd.Size = New System.Drawing.Size(57, 22)
        Me.btnselectyskd.TabIndex = 293
        Me.btnselectyskd.Text = "   选择"
        Me.btnselectyskd.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(20, 947)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(131, 12)
        Me.Label35.TabIndex = 298
        Me.Label35.Text = "预收款单打印格式文件:"
        '
        'txtyskd
        '
        Me.txtyskd.Location = New System.Drawing.Point(172, 941)
        Me.txtyskd.Name = "txtyskd"
        Me.txtyskd.Size = New System.Drawing.Size(314, 21)
        Me.txtyskd.TabIndex = 292
        Me.txtyskd.Text = "0"
        '
        'btnset2ls
        '
        Me.btnset2ls.Location = New System.Drawing.Point(550, 167)
        Me.btnset2ls.Margin = New System.Windows.Forms.Padding(2)
        Me.btnset2ls.Name = "btnset2ls"
        Me.btnset2ls.Size = New System.Drawing.Size(64, 22)
        Me.btnset2ls.TabIndex = 302
        Me.btnset2ls.Text = "修改格式"
        Me.btnset2ls.UseVisualStyleBackColor = True
        '
        'btnselect2ls
        '
        Me.btnselect2ls.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselect2ls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect2ls.Location = New System.Drawing.Point(490, 167)
        Me.btnselect2ls.Name = "btnselect2ls"
        Me.btnselect2ls.Size = New System.Drawing.Size(57, 22)
        Me.btnselect2ls.TabIndex = 301
        Me.btnselect2ls.Text = "   选择"
        Me.btnselect2ls.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(20, 175)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(143, 12)
        Me.Label36.TabIndex = 303
        Me.Label36.Text = "零售单二次打印格式文件:"
        '
        'txt2ls
        '
        Me.txt2ls.Location = New System.Drawing.Point(172, 169)
        Me.txt2ls.Name = "txt2ls"
        Me.txt2ls.Size = New System.Drawing.Size(314, 21)
        Me.txt2ls.TabIndex = 300
        Me.txt2ls.Text = "0"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(173, 215)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(341, 12)
        Me.Label37.TabIndex = 304
        Me.Label37.Text = "比如应用在:需要第二份票据打印到标签打印机,用来贴在商品上"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(174, 196)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(581, 12)
        Me.Label38.TabIndex = 305
        Me.Label38.Text = "应用在 : 零售交易完成后,需要两份不同格式的票据 , 系统设置--零售外接设备--页面可以设置是否2次打印"
        '
        'btnsetdgvprn
        '
        Me.btnsetdgvprn.Location = New System.Drawing.Point(550, 994)
        Me.btnsetdgvprn.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetdgvprn.Name = "btnsetdgvprn"
        Me.btnsetdgvprn.Size = New System.Drawing.Size(64, 22)
        Me.btnsetdgvprn.TabIndex = 308
        Me.btnsetdgvprn.Text = "修改格式"
        Me.btnsetdgvprn.UseVisualStyleBackColor = True
        '
        'btnselectdgvprn
        '
        Me.btnselectdgvprn.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectdgvprn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectdgvprn.Location = New System.Drawing.Point(490, 994)
        Me.btnselectdgvprn.Name = "btnselectdgvprn"
        Me.btnselectdgvprn.Size = New System.Drawing.Size(57, 22)
        Me.btnselectdgvprn.TabIndex = 307
        Me.btnselectdgvprn.Text = "   选择"
        Me.btnselectdgvprn.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(20, 1002)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(131, 12)
        Me.Label39.TabIndex = 309
        Me.Label39.Text = "表格输出小票格式文件:"
        '
        'txtdgvprn
        '
        Me.txtdgvprn.Location = New System.Drawing.Point(172, 997)
        Me.txtdgvprn.Name = "txtdgvprn"
        Me.txtdgvprn.Size = New System.Drawing.Size(314, 21)
        Me.txtdgvprn.TabIndex = 306
        Me.txtdgvprn.Text = "0"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(670, 1094)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(11, 12)
        Me.Label40.TabIndex = 310
        Me.Label40.Text = "."
        '
        'btnsetwscorder
        '
        Me.btnsetwscorder.Location = New System.Drawing.Point(550, 1021)
        Me.btnsetwscorder.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsetwscorder.Name = "btnsetwscorder"
        Me.btnsetwscorder.Size = New System.Drawing.Size(64, 22)
        Me.btnsetwscorder.TabIndex = 313
        Me.btnsetwscorder.Text = "修改格式"
        Me.btnsetwscorder.UseVisualStyleBackColor = True
        '
        'btnselectwscorder
        '
        Me.btnselectwscorder.Image = Global.WindowsApplication1.My.Resources.Resources.文件夹
        Me.btnselectwscorder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselectwscorder.Location = New System.Drawing.Point(490, 1021)
        Me.btnselectwscorder.Name = "btnselectwscorder"
        Me.btnselectwscorder.Size = New System.Drawing.Size(57, 22)
        Me.btnselectwscorder.TabIndex = 312
        Me.btnselectwscorder.Text = "   选择"
        Me.btnselectwscorder.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(20, 1029)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(143, 12)
        Me.Label41.TabIndex = 314
        Me.Label41.Text = "微商城订单打印格式文件:"
        '
        'txtwscorder
        '
        Me.txtwscorder.Location = New System.Drawing.Point(172, 1024)
        Me.txtwscorder.Name = "txtwscorder"
        Me.txtwscorder.Size = New System.Drawing.Size(314, 21)
        Me.txtwscorder.TabIndex = 311
        Me.txtwscorder.Text = "0"
        '
        'frmset_prn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(892, 1061)
        Me.Controls.Add(Me.btnsetwscorder)
        Me.Controls.Add(Me.btnselectwscorder)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtwscorder)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.btnsetdgvprn)
        Me.Controls.Add(Me.btnselectdgvprn)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtdgvprn)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.btnset2ls)
        Me.Controls.Add(Me.btnselect2ls)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txt2ls)
        Me.Controls.Add(Me.btnsetyfkd)
        Me.Controls.Add(Me.btnsetyskd)
        Me.Controls.Add(Me.btnselectyfkd)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtyfkd)
        Me.Controls.Add(Me.btnselectyskd)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtyskd)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.btnsetkwbq)
        Me.Controls.Add(Me.btnselectkwbq)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtkwbq)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.btnsetickcz)
        Me.Controls.Add(Me.btnselectickcz)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtickcz)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnsetsjyd)
        Me.Controls.Add(Me.btnselectsjyd)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtsjyd)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.btnsetkhbq)
        Me.Controls.Add(Me.btnselectkhbq)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtkhbq)
        Me.Controls.Add(Me.btnsetjbbb)
        Me.Controls.Add(Me.btnselectjbbb)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtjbbb)
        Me.Controls.Add(Me.btnsetJFUse)
        Me.Controls.Add(Me.btnselectJFUse)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtJFUse)
        Me.Controls.Add(Me.btnsetpftk)
        Me.Controls.Add(Me.btnselectpftk)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtpftk)
        Me.Controls.Add(Me.btnsetjhtk)
        Me.Controls.Add(Me.btnselectjhtk)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtjhtk)
        Me.Controls.Add(Me.btnsetfyzc)
        Me.Controls.Add(Me.btnsetqtsr)
        Me.Controls.Add(Me.btnselectfyzc)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtfyzc)
        Me.Controls.Add(Me.btnselectqtsr)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtqtsr)
        Me.Controls.Add(Me.DGVtest)
        Me.Controls.Add(Me.btnsetspbq)
        Me.Controls.Add(Me.btnsetreport)
        Me.Controls.Add(Me.btnselectreport)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtreport)
        Me.Controls.Add(Me.btnsetdb)
        Me.Controls.Add(Me.btnselectdb)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtdb)
        Me.Controls.Add(Me.btnsethycz)
        Me.Controls.Add(Me.btnsetlsth)
        Me.Controls.Add(Me.btnsetls)
        Me.Controls.Add(Me.btnsetrj)
        Me.Controls.Add(Me.btnsetcj)
        Me.Controls.Add(Me.btnsetby)
        Me.Controls.Add(Me.btnsetbs)
        Me.Controls.Add(Me.btnsetzc)
        Me.Controls.Add(Me.btnsetpd)
        Me.Controls.Add(Me.BTNSETPFTH)
        Me.Controls.Add(Me.BTNSETPF)
        Me.Controls.Add(Me.btnselectspbq)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtspbq)
        Me.Controls.Add(Me.btnsetjhth)
        Me.Controls.Add(Me.btnsetjh)
        Me.Controls.Add(Me.btnselectrj)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtrj)
        Me.Controls.Add(Me.btnselecthycz)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txthycz)
        Me.Controls.Add(Me.btnselectpf)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtpf)
        Me.Controls.Add(Me.btnselectcj)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtcj)
        Me.Controls.Add(Me.btnselectbs)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtbs)
        Me.Controls.Add(Me.btnselectpfth)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtpfth)
        Me.Controls.Add(Me.btnselectby)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtby)
        Me.Controls.Add(Me.btnselectlsth)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtlsth)
        Me.Controls.Add(Me.btnselectjhth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtjhth)
        Me.Controls.Add(Me.btnselectpd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtpd)
        Me.Controls.Add(Me.btnselectzc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtzc)
        Me.Controls.Add(Me.btnselectjh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtjh)
        Me.Controls.Add(Me.btnselectls)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtls)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmset_prn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "打印设置"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.DGVtest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
