Partial Class frmqt_jywc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmqt_jywc))
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtje3 = New System.Windows.Forms.TextBox()
        Me.Pan_jsfs = New System.Windows.Forms.Panel()
        Me.Pan_jsfs_5 = New System.Windows.Forms.Panel()
        Me.Lbjsfs5 = New System.Windows.Forms.Label()
        Me.panhy5 = New System.Windows.Forms.Panel()
        Me.lbknye5 = New System.Windows.Forms.Label()
        Me.lbhykh5 = New System.Windows.Forms.Label()
        Me.lbval5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtje5 = New System.Windows.Forms.TextBox()
        Me.Pan_jsfs_4 = New System.Windows.Forms.Panel()
        Me.Lbjsfs4 = New System.Windows.Forms.Label()
        Me.panhy4 = New System.Windows.Forms.Panel()
        Me.lbknye4 = New System.Windows.Forms.Label()
        Me.lbhykh4 = New System.Windows.Forms.Label()
        Me.lbval4 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtje4 = New System.Windows.Forms.TextBox()
        Me.Pan_jsfs_3 = New System.Windows.Forms.Panel()
        Me.Lbjsfs3 = New System.Windows.Forms.Label()
        Me.panhy3 = New System.Windows.Forms.Panel()
        Me.lbknye3 = New System.Windows.Forms.Label()
        Me.lbhykh3 = New System.Windows.Forms.Label()
        Me.lbval3 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pan_jsfs_2 = New System.Windows.Forms.Panel()
        Me.Lbjsfs2 = New System.Windows.Forms.Label()
        Me.panhy2 = New System.Windows.Forms.Panel()
        Me.lbknye2 = New System.Windows.Forms.Label()
        Me.lbhykh2 = New System.Windows.Forms.Label()
        Me.lbval2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtje2 = New System.Windows.Forms.TextBox()
        Me.Pan_jsfs_1 = New System.Windows.Forms.Panel()
        Me.Lbjsfs1 = New System.Windows.Forms.Label()
        Me.panhy1 = New System.Windows.Forms.Panel()
        Me.lbknye1 = New System.Windows.Forms.Label()
        Me.lbhykh1 = New System.Windows.Forms.Label()
        Me.lbval1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtje1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Pan_hjje = New System.Windows.Forms.Panel()
        Me.lbhjje = New System.Windows.Forms.Label()
        Me.lbsjyd_sydj = New System.Windows.Forms.Label()
        Me.lbth = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Pan_zlje_XJ = New System.Windows.Forms.Panel()
        Me.Lbzlje_Xj = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Lbzl = New System.Windows.Forms.Label()
        Me.lbknye_ZL = New System.Windows.Forms.Label()
        Me.lbhykh_ZL = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Pan_Btn = New System.Windows.Forms.Panel()
        Me.btnwxpay = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnqkxf = New System.Windows.Forms.Button()
        Me.btnzltohyk = New System.Windows.Forms.Button()
        Me.btnjs_del = New System.Windows.Forms.Button()
        Me.btnjs_add = New System.Windows.Forms.Button()
        Me.LBHelpText = New System.Windows.Forms.Label()
        Me.Pan_zlje_HYK = New System.Windows.Forms.Panel()
        Me.Panzl_hyk = New System.Windows.Forms.Panel()
        Me.Lbzlje_HYK = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Lbzlje_HJ = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanKey = New System.Windows.Forms.Panel()
        Me.BtnJsfs_QK = New System.Windows.Forms.Button()
        Me.BtnZLMode_Switch = New System.Windows.Forms.Button()
        Me.BtnJsfs_Del = New System.Windows.Forms.Button()
        Me.BtnJsfs_Add = New System.Windows.Forms.Button()
        Me.BtnNumDel = New System.Windows.Forms.Button()
        Me.BtnNumDot = New System.Windows.Forms.Button()
        Me.BtnNum00 = New System.Windows.Forms.Button()
        Me.BtnNum0 = New System.Windows.Forms.Button()
        Me.BtnNum3 = New System.Windows.Forms.Button()
        Me.BtnNum2 = New System.Windows.Forms.Button()
        Me.BtnNum1 = New System.Windows.Forms.Button()
        Me.BtnNum6 = New System.Windows.Forms.Button()
        Me.BtnNum5 = New System.Windows.Forms.Button()
        Me.BtnNum4 = New System.Windows.Forms.Button()
        Me.BtnNumCls = New System.Windows.Forms.Button()
        Me.BtnNum9 = New System.Windows.Forms.Button()
        Me.BtnNum8 = New System.Windows.Forms.Button()
        Me.BtnNum7 = New System.Windows.Forms.Button()
        Me.PanMjje = New System.Windows.Forms.Panel()
        Me.lbhd_mjmc = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbhd_mjje = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbhjje_sou = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Pan_jsfs.SuspendLayout()
        Me.Pan_jsfs_5.SuspendLayout()
        Me.panhy5.SuspendLayout()
        Me.Pan_jsfs_4.SuspendLayout()
        Me.panhy4.SuspendLayout()
        Me.Pan_jsfs_3.SuspendLayout()
        Me.panhy3.SuspendLayout()
        Me.Pan_jsfs_2.SuspendLayout()
        Me.panhy2.SuspendLayout()
        Me.Pan_jsfs_1.SuspendLayout()
        Me.panhy1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Pan_hjje.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Pan_zlje_XJ.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Pan_Btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Pan_zlje_HYK.SuspendLayout()
        Me.Panzl_hyk.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanKey.SuspendLayout()
        Me.PanMjje.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.BackColor = System.Drawing.SystemColors.Control
        Me.btncancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btncancel.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btncancel.Location = New System.Drawing.Point(274, 16)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(98, 89)
        Me.btncancel.TabIndex = 2
        Me.btncancel.Text = "取消" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ESC"
        Me.btncancel.UseVisualStyleBackColor = False
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.BackColor = System.Drawing.SystemColors.Control
        Me.btnok.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnok.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnok.Location = New System.Drawing.Point(78, 16)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(98, 89)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "结算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F5"
        Me.btnok.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(7, 20)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 27)
        Me.Label4.TabIndex = 711
        Me.Label4.Text = "消费:"
        '
        'txtje3
        '
        Me.txtje3.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtje3.Location = New System.Drawing.Point(20, 19)
        Me.txtje3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtje3.Name = "txtje3"
        Me.txtje3.Size = New System.Drawing.Size(198, 35)
        Me.txtje3.TabIndex = 4
        Me.txtje3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pan_jsfs
        '
        Me.Pan_jsfs.BackColor = System.Drawing.Color.White
        Me.Pan_jsfs.Controls.Add(Me.Pan_jsfs_5)
        Me.Pan_jsfs.Controls.Add(Me.Pan_jsfs_4)
        Me.Pan_jsfs.Controls.Add(Me.Pan_jsfs_3)
        Me.Pan_jsfs.Controls.Add(Me.Pan_jsfs_2)
        Me.Pan_jsfs.Controls.Add(Me.Pan_jsfs_1)
        Me.Pan_jsfs.Controls.Add(Me.Panel3)
        Me.Pan_jsfs.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_jsfs.Location = New System.Drawing.Point(0, 128)
        Me.Pan_jsfs.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_jsfs.Name = "Pan_jsfs"
        Me.Pan_jsfs.Size = New System.Drawing.Size(471, 363)
        Me.Pan_jsfs.TabIndex = 0
        '
        'Pan_jsfs_5
        '
        Me.Pan_jsfs_5.Controls.Add(Me.Lbjsfs5)
        Me.Pan_jsfs_5.Controls.Add(Me.panhy5)
        Me.Pan_jsfs_5.Controls.Add(Me.txtje5)
        Me.Pan_jsfs_5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_jsfs_5.Location = New System.Drawing.Point(93, 288)
        Me.Pan_jsfs_5.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_jsfs_5.Name = "Pan_jsfs_5"
        Me.Pan_jsfs_5.Size = New System.Drawing.Size(378, 72)
        Me.Pan_jsfs_5.TabIndex = 716
        '
        'Lbjsfs5
        '
        Me.Lbjsfs5.AutoSize = True
        Me.Lbjsfs5.Font = New System.Drawing.Font("宋体", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbjsfs5.Location = New System.Drawing.Point(220, 29)
        Me.Lbjsfs5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbjsfs5.Name = "Lbjsfs5"
        Me.Lbjsfs5.Size = New System.Drawing.Size(56, 22)
        Me.Lbjsfs5.TabIndex = 708
        Me.Lbjsfs5.Text = "现金"
        '
        'panhy5
        '
        Me.panhy5.Controls.Add(Me.lbknye5)
        Me.panhy5.Controls.Add(Me.lbhykh5)
        Me.panhy5.Controls.Add(Me.lbval5)
        Me.panhy5.Controls.Add(Me.Label12)
        Me.panhy5.Location = New System.Drawing.Point(10, 54)
        Me.panhy5.Margin = New System.Windows.Forms.Padding(2)
        Me.panhy5.Name = "panhy5"
        Me.panhy5.Size = New System.Drawing.Size(308, 18)
        Me.panhy5.TabIndex = 707
        '
        'lbknye5
        '
        Me.lbknye5.AutoSize = True
        Me.lbknye5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbknye5.Location = New System.Drawing.Point(169, 4)
        Me.lbknye5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbknye5.Name = "lbknye5"
        Me.lbknye5.Size = New System.Drawing.Size(40, 12)
        Me.lbknye5.TabIndex = 704
        Me.lbknye5.Text = "12.50"
        '
        'lbhykh5
        '
        Me.lbhykh5.AutoSize = True
        Me.lbhykh5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh5.Location = New System.Drawing.Point(43, 4)
        Me.lbhykh5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh5.Name = "lbhykh5"
        Me.lbhykh5.Size = New System.Drawing.Size(54, 12)
        Me.lbhykh5.TabIndex = 703
        Me.lbhykh5.Text = "8000008"
        '
        'lbval5
        '
        Me.lbval5.AutoSize = True
        Me.lbval5.Location = New System.Drawing.Point(133, 4)
        Me.lbval5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbval5.Name = "lbval5"
        Me.lbval5.Size = New System.Drawing.Size(35, 12)
        Me.lbval5.TabIndex = 702
        Me.lbval5.Text = "余额:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 4)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 701
        Me.Label12.Text = "卡号:"
        '
        'txtje5
        '
        Me.txtje5.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtje5.Location = New System.Drawing.Point(20, 19)
        Me.txtje5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtje5.Name = "txtje5"
        Me.txtje5.Size = New System.Drawing.Size(198, 35)
        Me.txtje5.TabIndex = 4
        Me.txtje5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pan_jsfs_4
        '
        Me.Pan_jsfs_4.Controls.Add(Me.Lbjsfs4)
        Me.Pan_jsfs_4.Controls.Add(Me.panhy4)
        Me.Pan_jsfs_4.Controls.Add(Me.txtje4)
        Me.Pan_jsfs_4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_jsfs_4.Location = New System.Drawing.Point(93, 216)
        Me.Pan_jsfs_4.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_jsfs_4.Name = "Pan_jsfs_4"
        Me.Pan_jsfs_4.Size = New System.Drawing.Size(378, 72)
        Me.Pan_jsfs_4.TabIndex = 715
        '
        'Lbjsfs4
        '
        Me.Lbjsfs4.AutoSize = True
        Me.Lbjsfs4.Font = New System.Drawing.Font("宋体", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbjsfs4.Location = New System.Drawing.Point(220, 29)
        Me.Lbjsfs4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbjsfs4.Name = "Lbjsfs4"
        Me.Lbjsfs4.Size = New System.Drawing.Size(56, 22)
        Me.Lbjsfs4.TabIndex = 708
        Me.Lbjsfs4.Text = "现金"
        '
        'panhy4
        '
        Me.panhy4.Controls.Add(Me.lbknye4)
        Me.panhy4.Controls.Add(Me.lbhykh4)
        Me.panhy4.Controls.Add(Me.lbval4)
        Me.panhy4.Controls.Add(Me.Label21)
        Me.panhy4.Location = New System.Drawing.Point(10, 54)
        Me.panhy4.Margin = New System.Windows.Forms.Padding(2)
        Me.panhy4.Name = "panhy4"
        Me.panhy4.Size = New System.Drawing.Size(308, 18)
        Me.panhy4.TabIndex = 706
        '
        'lbknye4
        '
        Me.lbknye4.AutoSize = True
        Me.lbknye4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbknye4.Location = New System.Drawing.Point(169, 3)
        Me.lbknye4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbknye4.Name = "lbknye4"
        Me.lbknye4.Size = New System.Drawing.Size(40, 12)
        Me.lbknye4.TabIndex = 704
        Me.lbknye4.Text = "12.50"
        '
        'lbhykh4
        '
        Me.lbhykh4.AutoSize = True
        Me.lbhykh4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh4.Location = New System.Drawing.Point(43, 3)
        Me.lbhykh4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh4.Name = "lbhykh4"
        Me.lbhykh4.Size = New System.Drawing.Size(54, 12)
        Me.lbhykh4.TabIndex = 703
        Me.lbhykh4.Text = "8000008"
        '
        'lbval4
        '
        Me.lbval4.AutoSize = True
        Me.lbval4.Location = New System.Drawing.Point(133, 3)
        Me.lbval4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbval4.Name = "lbval4"
        Me.lbval4.Size = New System.Drawing.Size(35, 12)
        Me.lbval4.TabIndex = 702
        Me.lbval4.Text = "余额:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 3)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 701
        Me.Label21.Text = "卡号:"
        '
        'txtje4
        '
        Me.txtje4.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtje4.Location = New System.Drawing.Point(20, 19)
        Me.txtje4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtje4.Name = "txtje4"
        Me.txtje4.Size = New System.Drawing.Size(198, 35)
        Me.txtje4.TabIndex = 2
        Me.txtje4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pan_jsfs_3
        '
        Me.Pan_jsfs_3.Controls.Add(Me.Lbjsfs3)
        Me.Pan_jsfs_3.Controls.Add(Me.panhy3)
        Me.Pan_jsfs_3.Controls.Add(Me.txtje3)
        Me.Pan_jsfs_3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_jsfs_3.Location = New System.Drawing.Point(93, 144)
        Me.Pan_jsfs_3.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_jsfs_3.Name = "Pan_jsfs_3"
        Me.Pan_jsfs_3.Size = New System.Drawing.Size(378, 72)
        Me.Pan_jsfs_3.TabIndex = 714
        '
        'Lbjsfs3
        '
        Me.Lbjsfs3.AutoSize = True
        Me.Lbjsfs3.Font = New System.Drawing.Font("宋体", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbjsfs3.Location = New System.Drawing.Point(220, 29)
        Me.Lbjsfs3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbjsfs3.Name = "Lbjsfs3"
        Me.Lbjsfs3.Size = New System.Drawing.Size(56, 22)
        Me.Lbjsfs3.TabIndex = 708
        Me.Lbjsfs3.Text = "现金"
        '
        'panhy3
        '
        Me.panhy3.Controls.Add(Me.lbknye3)
        Me.panhy3.Controls.Add(Me.lbhykh3)
        Me.panhy3.Controls.Add(Me.lbval3)
        Me.panhy3.Controls.Add(Me.Label18)
        Me.panhy3.Location = New System.Drawing.Point(10, 54)
        Me.panhy3.Margin = New System.Windows.Forms.Padding(2)
        Me.panhy3.Name = "panhy3"
        Me.panhy3.Size = New System.Drawing.Size(308, 17)
        Me.panhy3.TabIndex = 707
        '
        'lbknye3
        '
        Me.lbknye3.AutoSize = True
        Me.lbknye3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbknye3.Location = New System.Drawing.Point(169, 3)
        Me.lbknye3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbknye3.Name = "lbknye3"
        Me.lbknye3.Size = New System.Drawing.Size(40, 12)
        Me.lbknye3.TabIndex = 704
        Me.lbknye3.Text = "12.50"
        '
        'lbhykh3
        '
        Me.lbhykh3.AutoSize = True
        Me.lbhykh3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh3.Location = New System.Drawing.Point(43, 3)
        Me.lbhykh3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh3.Name = "lbhykh3"
        Me.lbhykh3.Size = New System.Drawing.Size(54, 12)
        Me.lbhykh3.TabIndex = 703
        Me.lbhykh3.Text = "8000008"
        '
        'lbval3
        '
        Me.lbval3.AutoSize = True
        Me.lbval3.Location = New System.Drawing.Point(133, 3)
        Me.lbval3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbval3.Name = "lbval3"
        Me.lbval3.Size = New System.Drawing.Size(35, 12)
        Me.lbval3.TabIndex = 702
        Me.lbval3.Text = "余额:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 3)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 12)
        Me.Label18.TabIndex = 701
        Me.Label18.Text = "卡号:"
        '
        'Pan_jsfs_2
        '
        Me.Pan_jsfs_2.Controls.Add(Me.Lbjsfs2)
        Me.Pan_jsfs_2.Controls.Add(Me.panhy2)
        Me.Pan_jsfs_2.Controls.Add(Me.txtje2)
        Me.Pan_jsfs_2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_jsfs_2.Location = New System.Drawing.Point(93, 72)
        Me.Pan_jsfs_2.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_jsfs_2.Name = "Pan_jsfs_2"
        Me.Pan_jsfs_2.Size = New System.Drawing.Size(378, 72)
        Me.Pan_jsfs_2.TabIndex = 713
        '
        'Lbjsfs2
        '
        Me.Lbjsfs2.AutoSize = True
        Me.Lbjsfs2.Font = New System.Drawing.Font("宋体", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbjsfs2.Location = New System.Drawing.Point(220, 29)
        Me.Lbjsfs2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbjsfs2.Name = "Lbjsfs2"
        Me.Lbjsfs2.Size = New System.Drawing.Size(79, 22)
        Me.Lbjsfs2.TabIndex = 708
        Me.Lbjsfs2.Text = "银行卡"
        '
        'panhy2
        '
        Me.panhy2.Controls.Add(Me.lbknye2)
        Me.panhy2.Controls.Add(Me.lbhykh2)
        Me.panhy2.Controls.Add(Me.lbval2)
        Me.panhy2.Controls.Add(Me.Label14)
        Me.panhy2.Location = New System.Drawing.Point(10, 54)
        Me.panhy2.Margin = New System.Windows.Forms.Padding(2)
        Me.panhy2.Name = "panhy2"
        Me.panhy2.Size = New System.Drawing.Size(306, 18)
        Me.panhy2.TabIndex = 706
        '
        'lbknye2
        '
        Me.lbknye2.AutoSize = True
        Me.lbknye2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbknye2.Location = New System.Drawing.Point(169, 3)
        Me.lbknye2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbknye2.Name = "lbknye2"
        Me.lbknye2.Size = New System.Drawing.Size(40, 12)
        Me.lbknye2.TabIndex = 704
        Me.lbknye2.Text = "12.50"
        '
        'lbhykh2
        '
        Me.lbhykh2.AutoSize = True
        Me.lbhykh2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh2.Location = New System.Drawing.Point(43, 3)
        Me.lbhykh2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh2.Name = "lbhykh2"
        Me.lbhykh2.Size = New System.Drawing.Size(54, 12)
        Me.lbhykh2.TabIndex = 703
        Me.lbhykh2.Text = "8000008"
        '
        'lbval2
        '
        Me.lbval2.AutoSize = True
        Me.lbval2.Location = New System.Drawing.Point(133, 3)
        Me.lbval2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbval2.Name = "lbval2"
        Me.lbval2.Size = New System.Drawing.Size(35, 12)
        Me.lbval2.TabIndex = 702
        Me.lbval2.Text = "余额:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 3)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 12)
        Me.Label14.TabIndex = 701
        Me.Label14.Text = "卡号:"
        '
        'txtje2
        '
        Me.txtje2.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtje2.Location = New System.Drawing.Point(20, 19)
        Me.txtje2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtje2.Name = "txtje2"
        Me.txtje2.Size = New System.Drawing.Size(198, 35)
        Me.txtje2.TabIndex = 2
        Me.txtje2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pan_jsfs_1
        '
        Me.Pan_jsfs_1.Controls.Add(Me.Lbjsfs1)
        Me.Pan_jsfs_1.Controls.Add(Me.panhy1)
        Me.Pan_jsfs_1.Controls.Add(Me.txtje1)
        Me.Pan_jsfs_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_jsfs_1.Location = New System.Drawing.Point(93, 0)
        Me.Pan_jsfs_1.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_jsfs_1.Name = "Pan_jsfs_1"
        Me.Pan_jsfs_1.Size = New System.Drawing.Size(378, 72)
        Me.Pan_jsfs_1.TabIndex = 712
        '
        'Lbjsfs1
        '
        Me.Lbjsfs1.AutoSize = True
        Me.Lbjsfs1.Font = New System.Drawing.Font("宋体", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbjsfs1.Location = New System.Drawing.Point(220, 29)
        Me.Lbjsfs1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbjsfs1.Name = "Lbjsfs1"
        Me.Lbjsfs1.Size = New System.Drawing.Size(56, 22)
        Me.Lbjsfs1.TabIndex = 706
        Me.Lbjsfs1.Text = "现金"
        '
        'panhy1
        '
        Me.panhy1.Controls.Add(Me.lbknye1)
        Me.panhy1.Controls.Add(Me.lbhykh1)
        Me.panhy1.Controls.Add(Me.lbval1)
        Me.panhy1.Controls.Add(Me.Label6)
        Me.panhy1.Location = New System.Drawing.Point(10, 54)
        Me.panhy1.Margin = New System.Windows.Forms.Padding(2)
        Me.panhy1.Name = "panhy1"
        Me.panhy1.Size = New System.Drawing.Size(306, 17)
        Me.panhy1.TabIndex = 705
        '
        'lbknye1
        '
        Me.lbknye1.AutoSize = True
        Me.lbknye1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbknye1.Location = New System.Drawing.Point(169, 3)
        Me.lbknye1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbknye1.Name = "lbknye1"
        Me.lbknye1.Size = New System.Drawing.Size(40, 12)
        Me.lbknye1.TabIndex = 704
        Me.lbknye1.Text = "12.50"
        '
        'lbhykh1
        '
        Me.lbhykh1.AutoSize = True
        Me.lbhykh1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh1.Location = New System.Drawing.Point(43, 3)
        Me.lbhykh1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh1.Name = "lbhykh1"
        Me.lbhykh1.Size = New System.Drawing.Size(54, 12)
        Me.lbhykh1.TabIndex = 703
        Me.lbhykh1.Text = "8000008"
        '
        'lbval1
        '
        Me.lbval1.AutoSize = True
        Me.lbval1.Location = New System.Drawing.Point(133, 3)
        Me.lbval1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbval1.Name = "lbval1"
        Me.lbval1.Size = New System.Drawing.Size(35, 12)
        Me.lbval1.TabIndex = 702
        Me.lbval1.Text = "余额:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 3)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 701
        Me.Label6.Text = "卡号:"
        '
        'txtje1
        '
        Me.txtje1.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtje1.Location = New System.Drawing.Point(20, 19)
        Me.txtje1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtje1.Name = "txtje1"
        Me.txtje1.Size = New System.Drawing.Size(198, 35)
        Me.txtje1.TabIndex = 0
        Me.txtje1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(93, 363)
        Me.Panel3.TabIndex = 711
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(5, 54)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 708
        Me.Label1.Text = "F1:光标到结算"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(3, 19)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 27)
        Me.Label22.TabIndex = 689
        Me.Label22.Text = "结算:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(4, 18)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(83, 27)
        Me.Label25.TabIndex = 708
        Me.Label25.Text = "找零:"
        '
        'Pan_hjje
        '
        Me.Pan_hjje.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_hjje.Controls.Add(Me.lbhjje)
        Me.Pan_hjje.Controls.Add(Me.lbsjyd_sydj)
        Me.Pan_hjje.Controls.Add(Me.lbth)
        Me.Pan_hjje.Controls.Add(Me.Panel8)
        Me.Pan_hjje.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_hjje.Location = New System.Drawing.Point(0, 64)
        Me.Pan_hjje.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_hjje.Name = "Pan_hjje"
        Me.Pan_hjje.Size = New System.Drawing.Size(471, 64)
        Me.Pan_hjje.TabIndex = 713
        '
        'lbhjje
        '
        Me.lbhjje.AutoSize = True
        Me.lbhjje.Font = New System.Drawing.Font("宋体", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje.Location = New System.Drawing.Point(142, 16)
        Me.lbhjje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhjje.Name = "lbhjje"
        Me.lbhjje.Size = New System.Drawing.Size(91, 35)
        Me.lbhjje.TabIndex = 714
        Me.lbhjje.Text = "0.00"
        '
        'lbsjyd_sydj
        '
        Me.lbsjyd_sydj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsjyd_sydj.Location = New System.Drawing.Point(259, 46)
        Me.lbsjyd_sydj.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbsjyd_sydj.Name = "lbsjyd_sydj"
        Me.lbsjyd_sydj.Size = New System.Drawing.Size(150, 12)
        Me.lbsjyd_sydj.TabIndex = 716
        Me.lbsjyd_sydj.Text = "8000008"
        Me.lbsjyd_sydj.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbsjyd_sydj.Visible = False
        '
        'lbth
        '
        Me.lbth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbth.AutoSize = True
        Me.lbth.BackColor = System.Drawing.Color.Transparent
        Me.lbth.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbth.ForeColor = System.Drawing.Color.Red
        Me.lbth.Location = New System.Drawing.Point(398, 7)
        Me.lbth.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbth.Name = "lbth"
        Me.lbth.Size = New System.Drawing.Size(68, 27)
        Me.lbth.TabIndex = 715
        Me.lbth.Text = "退货"
        Me.lbth.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(92, 64)
        Me.Panel8.TabIndex = 713
        '
        'Pan_zlje_XJ
        '
        Me.Pan_zlje_XJ.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_zlje_XJ.Controls.Add(Me.Lbzlje_Xj)
        Me.Pan_zlje_XJ.Controls.Add(Me.Panel9)
        Me.Pan_zlje_XJ.Controls.Add(Me.Lbzl)
        Me.Pan_zlje_XJ.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_zlje_XJ.Location = New System.Drawing.Point(0, 491)
        Me.Pan_zlje_XJ.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_zlje_XJ.Name = "Pan_zlje_XJ"
        Me.Pan_zlje_XJ.Size = New System.Drawing.Size(471, 60)
        Me.Pan_zlje_XJ.TabIndex = 714
        '
        'Lbzlje_Xj
        '
        Me.Lbzlje_Xj.AutoSize = True
        Me.Lbzlje_Xj.Font = New System.Drawing.Font("宋体", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbzlje_Xj.Location = New System.Drawing.Point(232, 13)
        Me.Lbzlje_Xj.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbzlje_Xj.Name = "Lbzlje_Xj"
        Me.Lbzlje_Xj.Size = New System.Drawing.Size(91, 35)
        Me.Lbzlje_Xj.TabIndex = 715
        Me.Lbzlje_Xj.Text = "0.00"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(92, 60)
        Me.Panel9.TabIndex = 712
        '
        'Lbzl
        '
        Me.Lbzl.AutoSize = True
        Me.Lbzl.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbzl.Location = New System.Drawing.Point(108, 22)
        Me.Lbzl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbzl.Name = "Lbzl"
        Me.Lbzl.Size = New System.Drawing.Size(110, 24)
        Me.Lbzl.TabIndex = 710
        Me.Lbzl.Text = "现金找零"
        '
        'lbknye_ZL
        '
        Me.lbknye_ZL.AutoSize = True
        Me.lbknye_ZL.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbknye_ZL.Location = New System.Drawing.Point(164, 7)
        Me.lbknye_ZL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbknye_ZL.Name = "lbknye_ZL"
        Me.lbknye_ZL.Size = New System.Drawing.Size(40, 12)
        Me.lbknye_ZL.TabIndex = 704
        Me.lbknye_ZL.Text = "12.50"
        '
        'lbhykh_ZL
        '
        Me.lbhykh_ZL.AutoSize = True
        Me.lbhykh_ZL.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh_ZL.Location = New System.Drawing.Point(40, 7)
        Me.lbhykh_ZL.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh_ZL.Name = "lbhykh_ZL"
        Me.lbhykh_ZL.Size = New System.Drawing.Size(54, 12)
        Me.lbhykh_ZL.TabIndex = 703
        Me.lbhykh_ZL.Text = "8000008"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(128, 7)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 702
        Me.Label3.Text = "余额:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 7)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 701
        Me.Label5.Text = "卡号:"
        '
        'Pan_Btn
        '
        Me.Pan_Btn.Controls.Add(Me.btnok)
        Me.Pan_Btn.Controls.Add(Me.btnwxpay)
        Me.Pan_Btn.Controls.Add(Me.btncancel)
        Me.Pan_Btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_Btn.Location = New System.Drawing.Point(94, 611)
        Me.Pan_Btn.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_Btn.Name = "Pan_Btn"
        Me.Pan_Btn.Padding = New System.Windows.Forms.Padding(0, 16, 5, 0)
        Me.Pan_Btn.Size = New System.Drawing.Size(377, 105)
        Me.Pan_Btn.TabIndex = 715
        '
        'btnwxpay
        '
        Me.btnwxpay.BackgroundImage = CType(resources.GetObject("btnwxpay.BackgroundImage"), System.Drawing.Image)
        Me.btnwxpay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnwxpay.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnwxpay.Location = New System.Drawing.Point(176, 16)
        Me.btnwxpay.Margin = New System.Windows.Forms.Padding(2)
        Me.btnwxpay.Name = "btnwxpay"
        Me.btnwxpay.Size = New System.Drawing.Size(98, 89)
        Me.btnwxpay.TabIndex = 691
        Me.btnwxpay.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnqkxf)
        Me.Panel1.Controls.Add(Me.btnzltohyk)
        Me.Panel1.Controls.Add(Me.btnjs_del)
        Me.Panel1.Controls.Add(Me.btnjs_add)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 611)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(94, 123)
        Me.Panel1.TabIndex = 716
        '
        'btnqkxf
        '
        Me.btnqkxf.AutoSize = True
        Me.btnqkxf.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnqkxf.Location = New System.Drawing.Point(0, 78)
        Me.btnqkxf.Margin = New System.Windows.Forms.Padding(0)
        Me.btnqkxf.Name = "btnqkxf"
        Me.btnqkxf.Size = New System.Drawing.Size(92, 26)
        Me.btnqkxf.TabIndex = 7
        Me.btnqkxf.Text = "F9:欠款消费"
        Me.btnqkxf.UseVisualStyleBackColor = True
        '
        'btnzltohyk
        '
        Me.btnzltohyk.AutoSize = True
        Me.btnzltohyk.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnzltohyk.Location = New System.Drawing.Point(0, 52)
        Me.btnzltohyk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnzltohyk.Name = "btnzltohyk"
        Me.btnzltohyk.Size = New System.Drawing.Size(92, 26)
        Me.btnzltohyk.TabIndex = 6
        Me.btnzltohyk.Text = "F4:找零到卡"
        Me.btnzltohyk.UseVisualStyleBackColor = True
        '
        'btnjs_del
        '
        Me.btnjs_del.AutoSize = True
        Me.btnjs_del.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjs_del.Location = New System.Drawing.Point(0, 26)
        Me.btnjs_del.Margin = New System.Windows.Forms.Padding(0)
        Me.btnjs_del.Name = "btnjs_del"
        Me.btnjs_del.Size = New System.Drawing.Size(92, 26)
        Me.btnjs_del.TabIndex = 5
        Me.btnjs_del.Text = "F3:删除结算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnjs_del.UseVisualStyleBackColor = True
        '
        'btnjs_add
        '
        Me.btnjs_add.AutoSize = True
        Me.btnjs_add.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnjs_add.Location = New System.Drawing.Point(0, 0)
        Me.btnjs_add.Margin = New System.Windows.Forms.Padding(0)
        Me.btnjs_add.Name = "btnjs_add"
        Me.btnjs_add.Size = New System.Drawing.Size(92, 26)
        Me.btnjs_add.TabIndex = 4
        Me.btnjs_add.Text = "F2:增加结算"
        Me.btnjs_add.UseVisualStyleBackColor = True
        '
        'LBHelpText
        '
        Me.LBHelpText.AutoSize = True
        Me.LBHelpText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LBHelpText.Location = New System.Drawing.Point(67, 446)
        Me.LBHelpText.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBHelpText.Name = "LBHelpText"
        Me.LBHelpText.Size = New System.Drawing.Size(83, 60)
        Me.LBHelpText.TabIndex = 717
        Me.LBHelpText.Text = "F1:光标到结算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F2:增加结算 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F3:删除结算" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F4:找零到卡" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F9:欠款消费"
        Me.LBHelpText.Visible = False
        '
        'Pan_zlje_HYK
        '
        Me.Pan_zlje_HYK.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_zlje_HYK.Controls.Add(Me.Panzl_hyk)
        Me.Pan_zlje_HYK.Controls.Add(Me.Lbzlje_HYK)
        Me.Pan_zlje_HYK.Controls.Add(Me.Panel4)
        Me.Pan_zlje_HYK.Controls.Add(Me.Label9)
        Me.Pan_zlje_HYK.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_zlje_HYK.Location = New System.Drawing.Point(0, 551)
        Me.Pan_zlje_HYK.Margin = New System.Windows.Forms.Padding(2)
        Me.Pan_zlje_HYK.Name = "Pan_zlje_HYK"
        Me.Pan_zlje_HYK.Size = New System.Drawing.Size(471, 60)
        Me.Pan_zlje_HYK.TabIndex = 718
        '
        'Panzl_hyk
        '
        Me.Panzl_hyk.Controls.Add(Me.lbknye_ZL)
        Me.Panzl_hyk.Controls.Add(Me.lbhykh_ZL)
        Me.Panzl_hyk.Controls.Add(Me.Label5)
        Me.Panzl_hyk.Controls.Add(Me.Label3)
        Me.Panzl_hyk.Location = New System.Drawing.Point(106, 34)
        Me.Panzl_hyk.Margin = New System.Windows.Forms.Padding(2)
        Me.Panzl_hyk.Name = "Panzl_hyk"
        Me.Panzl_hyk.Size = New System.Drawing.Size(292, 25)
        Me.Panzl_hyk.TabIndex = 716
        '
        'Lbzlje_HYK
        '
        Me.Lbzlje_HYK.AutoSize = True
        Me.Lbzlje_HYK.Font = New System.Drawing.Font("宋体", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbzlje_HYK.Location = New System.Drawing.Point(230, 5)
        Me.Lbzlje_HYK.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbzlje_HYK.Name = "Lbzlje_HYK"
        Me.Lbzlje_HYK.Size = New System.Drawing.Size(91, 35)
        Me.Lbzlje_HYK.TabIndex = 715
        Me.Lbzlje_HYK.Text = "0.00"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Controls.Add(Me.Lbzlje_HJ)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(92, 60)
        Me.Panel4.TabIndex = 712
        '
        'Lbzlje_HJ
        '
        Me.Lbzlje_HJ.AutoSize = True
        Me.Lbzlje_HJ.Font = New System.Drawing.Font("宋体", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbzlje_HJ.ForeColor = System.Drawing.Color.White
        Me.Lbzlje_HJ.Location = New System.Drawing.Point(9, 10)
        Me.Lbzlje_HJ.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbzlje_HJ.Name = "Lbzlje_HJ"
        Me.Lbzlje_HJ.Size = New System.Drawing.Size(91, 35)
        Me.Lbzlje_HJ.TabIndex = 716
        Me.Lbzlje_HJ.Text = "2.30"
        Me.Lbzlje_HJ.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(108, 10)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 24)
        Me.Label9.TabIndex = 710
        Me.Label9.Text = "找零存卡"
        '
        'PanKey
        '
        Me.PanKey.BackColor = System.Drawing.Color.White
        Me.PanKey.Controls.Add(Me.LBHelpText)
        Me.PanKey.Controls.Add(Me.BtnJsfs_QK)
        Me.PanKey.Controls.Add(Me.BtnZLMode_Switch)
        Me.PanKey.Controls.Add(Me.BtnJsfs_Del)
        Me.PanKey.Controls.Add(Me.BtnJsfs_Add)
        Me.PanKey.Controls.Add(Me.BtnNumDel)
        Me.PanKey.Controls.Add(Me.BtnNumDot)
        Me.PanKey.Controls.Add(Me.BtnNum00)
        Me.PanKey.Controls.Add(Me.BtnNum0)
        Me.PanKey.Controls.Add(Me.BtnNum3)
        Me.PanKey.Controls.Add(Me.BtnNum2)
        Me.PanKey.Controls.Add(Me.BtnNum1)
        Me.PanKey.Controls.Add(Me.BtnNum6)
        Me.PanKey.Controls.Add(Me.BtnNum5)
        Me.PanKey.Controls.Add(Me.BtnNum4)
        Me.PanKey.Controls.Add(Me.BtnNumCls)
        Me.PanKey.Controls.Add(Me.BtnNum9)
        Me.PanKey.Controls.Add(Me.BtnNum8)
        Me.PanKey.Controls.Add(Me.BtnNum7)
        Me.PanKey.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanKey.Location = New System.Drawing.Point(471, 0)
        Me.PanKey.Margin = New System.Windows.Forms.Padding(2)
        Me.PanKey.Name = "PanKey"
        Me.PanKey.Size = New System.Drawing.Size(256, 734)
        Me.PanKey.TabIndex = 719
        '
        'BtnJsfs_QK
        '
        Me.BtnJsfs_QK.AutoSize = True
        Me.BtnJsfs_QK.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnJsfs_QK.Location = New System.Drawing.Point(130, 269)
        Me.BtnJsfs_QK.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnJsfs_QK.Name = "BtnJsfs_QK"
        Me.BtnJsfs_QK.Size = New System.Drawing.Size(99, 45)
        Me.BtnJsfs_QK.TabIndex = 18
        Me.BtnJsfs_QK.Text = "欠款消费"
        Me.BtnJsfs_QK.UseVisualStyleBackColor = True
        '
        'BtnZLMode_Switch
        '
        Me.BtnZLMode_Switch.AutoSize = True
        Me.BtnZLMode_Switch.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnZLMode_Switch.Location = New System.Drawing.Point(27, 269)
        Me.BtnZLMode_Switch.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnZLMode_Switch.Name = "BtnZLMode_Switch"
        Me.BtnZLMode_Switch.Size = New System.Drawing.Size(99, 45)
        Me.BtnZLMode_Switch.TabIndex = 17
        Me.BtnZLMode_Switch.Text = "切换找零"
        Me.BtnZLMode_Switch.UseVisualStyleBackColor = True
        '
        'BtnJsfs_Del
        '
        Me.BtnJsfs_Del.AutoSize = True
        Me.BtnJsfs_Del.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnJsfs_Del.Location = New System.Drawing.Point(130, 219)
        Me.BtnJsfs_Del.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnJsfs_Del.Name = "BtnJsfs_Del"
        Me.BtnJsfs_Del.Size = New System.Drawing.Size(99, 45)
        Me.BtnJsfs_Del.TabIndex = 15
        Me.BtnJsfs_Del.Text = "删除结算"
        Me.BtnJsfs_Del.UseVisualStyleBackColor = True
        '
        'BtnJsfs_Add
        '
        Me.BtnJsfs_Add.AutoSize = True
        Me.BtnJsfs_Add.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnJsfs_Add.Location = New System.Drawing.Point(27, 219)
        Me.BtnJsfs_Add.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnJsfs_Add.Name = "BtnJsfs_Add"
        Me.BtnJsfs_Add.Size = New System.Drawing.Size(99, 45)
        Me.BtnJsfs_Add.TabIndex = 14
        Me.BtnJsfs_Add.Text = "增加结算"
        Me.BtnJsfs_Add.UseVisualStyleBackColor = True
        '
        'BtnNumDel
        '
        Me.BtnNumDel.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNumDel.Location = New System.Drawing.Point(182, 120)
        Me.BtnNumDel.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNumDel.Name = "BtnNumDel"
        Me.BtnNumDel.Size = New System.Drawing.Size(47, 94)
        Me.BtnNumDel.TabIndex = 13
        Me.BtnNumDel.Text = "删除"
        Me.BtnNumDel.UseVisualStyleBackColor = True
        '
        'BtnNumDot
        '
        Me.BtnNumDot.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNumDot.Location = New System.Drawing.Point(130, 170)
        Me.BtnNumDot.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNumDot.Name = "BtnNumDot"
        Me.BtnNumDot.Size = New System.Drawing.Size(47, 45)
        Me.BtnNumDot.TabIndex = 11
        Me.BtnNumDot.Text = "."
        Me.BtnNumDot.UseVisualStyleBackColor = True
        '
        'BtnNum00
        '
        Me.BtnNum00.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum00.Location = New System.Drawing.Point(79, 170)
        Me.BtnNum00.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum00.Name = "BtnNum00"
        Me.BtnNum00.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum00.TabIndex = 10
        Me.BtnNum00.Text = "00"
        Me.BtnNum00.UseVisualStyleBackColor = True
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(27, 170)
        Me.BtnNum0.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum0.TabIndex = 9
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseVisualStyleBackColor = True
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(130, 120)
        Me.BtnNum3.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum3.TabIndex = 8
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseVisualStyleBackColor = True
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(79, 120)
        Me.BtnNum2.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum2.TabIndex = 7
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseVisualStyleBackColor = True
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(27, 120)
        Me.BtnNum1.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum1.TabIndex = 6
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseVisualStyleBackColor = True
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(130, 71)
        Me.BtnNum6.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum6.TabIndex = 5
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseVisualStyleBackColor = True
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(79, 71)
        Me.BtnNum5.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum5.TabIndex = 4
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseVisualStyleBackColor = True
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(27, 71)
        Me.BtnNum4.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum4.TabIndex = 3
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseVisualStyleBackColor = True
        '
        'BtnNumCls
        '
        Me.BtnNumCls.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNumCls.Location = New System.Drawing.Point(182, 22)
        Me.BtnNumCls.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNumCls.Name = "BtnNumCls"
        Me.BtnNumCls.Size = New System.Drawing.Size(47, 94)
        Me.BtnNumCls.TabIndex = 12
        Me.BtnNumCls.Text = "清空"
        Me.BtnNumCls.UseVisualStyleBackColor = True
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(130, 22)
        Me.BtnNum9.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum9.TabIndex = 2
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseVisualStyleBackColor = True
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(79, 22)
        Me.BtnNum8.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum8.TabIndex = 1
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseVisualStyleBackColor = True
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(27, 22)
        Me.BtnNum7.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(47, 45)
        Me.BtnNum7.TabIndex = 0
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseVisualStyleBackColor = True
        '
        'PanMjje
        '
        Me.PanMjje.BackColor = System.Drawing.Color.Gainsboro
        Me.PanMjje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanMjje.Controls.Add(Me.lbhd_mjmc)
        Me.PanMjje.Controls.Add(Me.Label15)
        Me.PanMjje.Controls.Add(Me.lbhd_mjje)
        Me.PanMjje.Controls.Add(Me.Label2)
        Me.PanMjje.Controls.Add(Me.lbhjje_sou)
        Me.PanMjje.Controls.Add(Me.Panel5)
        Me.PanMjje.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanMjje.Location = New System.Drawing.Point(0, 0)
        Me.PanMjje.Margin = New System.Windows.Forms.Padding(2)
        Me.PanMjje.Name = "PanMjje"
        Me.PanMjje.Size = New System.Drawing.Size(471, 64)
        Me.PanMjje.TabIndex = 720
        Me.PanMjje.Visible = False
        '
        'lbhd_mjmc
        '
        Me.lbhd_mjmc.AutoSize = True
        Me.lbhd_mjmc.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhd_mjmc.Location = New System.Drawing.Point(256, 36)
        Me.lbhd_mjmc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhd_mjmc.Name = "lbhd_mjmc"
        Me.lbhd_mjmc.Size = New System.Drawing.Size(62, 20)
        Me.lbhd_mjmc.TabIndex = 718
        Me.lbhd_mjmc.Text = "满减:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(108, 36)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 20)
        Me.Label15.TabIndex = 717
        Me.Label15.Text = "满减:"
        '
        'lbhd_mjje
        '
        Me.lbhd_mjje.AutoSize = True
        Me.lbhd_mjje.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhd_mjje.Location = New System.Drawing.Point(175, 36)
        Me.lbhd_mjje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhd_mjje.Name = "lbhd_mjje"
        Me.lbhd_mjje.Size = New System.Drawing.Size(75, 20)
        Me.lbhd_mjje.TabIndex = 716
        Me.lbhd_mjje.Text = "-10.00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(108, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 20)
        Me.Label2.TabIndex = 715
        Me.Label2.Text = "消费:"
        '
        'lbhjje_sou
        '
        Me.lbhjje_sou.AutoSize = True
        Me.lbhjje_sou.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje_sou.Location = New System.Drawing.Point(175, 9)
        Me.lbhjje_sou.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhjje_sou.Name = "lbhjje_sou"
        Me.lbhjje_sou.Size = New System.Drawing.Size(75, 20)
        Me.lbhjje_sou.TabIndex = 714
        Me.lbhjje_sou.Text = "120.00"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(92, 62)
        Me.Panel5.TabIndex = 713
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(7, 20)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 27)
        Me.Label11.TabIndex = 711
        Me.Label11.Text = "优惠:"
        '
        'frmqt_jywc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(727, 734)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pan_Btn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pan_zlje_HYK)
        Me.Controls.Add(Me.Pan_zlje_XJ)
        Me.Controls.Add(Me.Pan_jsfs)
        Me.Controls.Add(Me.Pan_hjje)
        Me.Controls.Add(Me.PanMjje)
        Me.Controls.Add(Me.PanKey)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt_jywc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "   "
        Me.Pan_jsfs.ResumeLayout(False)
        Me.Pan_jsfs_5.ResumeLayout(False)
        Me.Pan_jsfs_5.PerformLayout()
        Me.panhy5.ResumeLayout(False)
        Me.panhy5.PerformLayout()
        Me.Pan_jsfs_4.ResumeLayout(False)
        Me.Pan_jsfs_4.PerformLayout()
        Me.panhy4.ResumeLayout(False)
        Me.panhy4.PerformLayout()
        Me.Pan_jsfs_3.ResumeLayout(False)
        Me.Pan_jsfs_3.PerformLayout()
        Me.panhy3.ResumeLayout(False)
        Me.panhy3.PerformLayout()
        Me.Pan_jsfs_2.ResumeLayout(False)
        Me.Pan_jsfs_2.PerformLayout()
        Me.panhy2.ResumeLayout(False)
        Me.panhy2.PerformLayout()
        Me.Pan_jsfs_1.ResumeLayout(False)
        Me.Pan_jsfs_1.PerformLayout()
        Me.panhy1.ResumeLayout(False)
        Me.panhy1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Pan_hjje.ResumeLayout(False)
        Me.Pan_hjje.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Pan_zlje_XJ.ResumeLayout(False)
        Me.Pan_zlje_XJ.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Pan_Btn.ResumeLayout(False)
        Me.Pan_Btn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pan_zlje_HYK.ResumeLayout(False)
        Me.Pan_zlje_HYK.PerformLayout()
        Me.Panzl_hyk.ResumeLayout(False)
        Me.Panzl_hyk.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanKey.ResumeLayout(False)
        Me.PanKey.PerformLayout()
        Me.PanMjje.ResumeLayout(False)
        Me.PanMjje.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
