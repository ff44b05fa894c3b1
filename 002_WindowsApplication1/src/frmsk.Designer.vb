<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsk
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
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.btnhelp = New System.Windows.Forms.Button
        Me.BtnDgvSet = New System.Windows.Forms.Button
        Me.BtnPrn = New System.Windows.Forms.Button
        Me.btnzf = New System.Windows.Forms.Button
        Me.btnFind_dj = New System.Windows.Forms.Button
        Me.Btnlook = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.btnchgdjbz = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.DTPrq = New System.Windows.Forms.DateTimePicker
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.lbysje_use2 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkuse_ysk = New System.Windows.Forms.CheckBox
        Me.txtjyqk = New System.Windows.Forms.TextBox
        Me.txthjql = New System.Windows.Forms.TextBox
        Me.lbysje_use1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txthjsk = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtdqqk = New System.Windows.Forms.TextBox
        Me.txtysje = New System.Windows.Forms.TextBox
        Me.txtxsqk = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.txtYdd_num = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtYdd_je = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.BtnLook_Ydd = New System.Windows.Forms.Button
        Me.chkdisp_all = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Panmain = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.cmbywy = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbjsr = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnlooktext = New System.Windows.Forms.Button
        Me.cmbdjbz = New System.Windows.Forms.ComboBox
        Me.cmbjsfs = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.btndisp = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lbdispic = New System.Windows.Forms.LinkLabel
        Me.Uc_kh1 = New WindowsApplication1.Uc_kh
        Me.TxtPf_Djbh = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtgh = New System.Windows.Forms.TextBox
        Me.txtStoreName = New System.Windows.Forms.TextBox
        Me.Txtdjbh = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbzf_bz = New System.Windows.Forms.Label
        Me.lbzf = New System.Windows.Forms.Label
        Me.txtjqbh = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtzje = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.UC_ywdj_pic_list1 = New WindowsApplication1.UC_ywdj_pic_list
        Me.chksave_noje = New System.Windows.Forms.CheckBox
        Me.Pan_btn.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panmain.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.btnhelp)
        Me.Pan_btn.Controls.Add(Me.BtnDgvSet)
        Me.Pan_btn.Controls.Add(Me.BtnPrn)
        Me.Pan_btn.Controls.Add(Me.btnzf)
        Me.Pan_btn.Controls.Add(Me.btnFind_dj)
        Me.Pan_btn.Controls.Add(Me.Btnlook)
        Me.Pan_btn.Controls.Add(Me.BtnSave)
        Me.Pan_btn.Controls.Add(Me.btnchgdjbz)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(827, 44)
        Me.Pan_btn.TabIndex = 5
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(643, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(68, 30)
        Me.Btnclose.TabIndex = 8
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnhelp
        '
        Me.btnhelp.AutoSize = True
        Me.btnhelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnhelp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhelp.Location = New System.Drawing.Point(575, 5)
        Me.btnhelp.Name = "btnhelp"
        Me.btnhelp.Size = New System.Drawing.Size(68, 30)
        Me.btnhelp.TabIndex = 7
        Me.btnhelp.Text = "&H 帮助"
        Me.btnhelp.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(507, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(68, 30)
        Me.BtnDgvSet.TabIndex = 6
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(420, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 5
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnzf
        '
        Me.btnzf.AutoSize = True
        Me.btnzf.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnzf.ForeColor = System.Drawing.Color.Red
        Me.btnzf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnzf.Location = New System.Drawing.Point(345, 5)
        Me.btnzf.Name = "btnzf"
        Me.btnzf.Size = New System.Drawing.Size(75, 30)
        Me.btnzf.TabIndex = 4
        Me.btnzf.Text = "单据作废"
        Me.btnzf.UseVisualStyleBackColor = True
        Me.btnzf.Visible = False
        '
        'btnFind_dj
        '
        Me.btnFind_dj.AutoSize = True
        Me.btnFind_dj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnFind_dj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind_dj.Location = New System.Drawing.Point(240, 5)
        Me.btnFind_dj.Name = "btnFind_dj"
        Me.btnFind_dj.Size = New System.Drawing.Size(105, 30)
        Me.btnFind_dj.TabIndex = 3
        Me.btnFind_dj.Text = "F5 查找收款记录"
        Me.btnFind_dj.UseVisualStyleBackColor = True
        '
        'Btnlook
        '
        Me.Btnlook.AutoSize = True
        Me.Btnlook.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnlook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnlook.Location = New System.Drawing.Point(165, 5)
        Me.Btnlook.Name = "Btnlook"
        Me.Btnlook.Size = New System.Drawing.Size(75, 30)
        Me.Btnlook.TabIndex = 2
        Me.Btnlook.Text = "&L 查看单据"
        Me.Btnlook.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(97, 5)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(68, 30)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'btnchgdjbz
        '
        Me.btnchgdjbz.AutoSize = True
        Me.btnchgdjbz.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchgdjbz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnchgdjbz.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchgdjbz.Location = New System.Drawing.Point(4, 5)
        Me.btnchgdjbz.Name = "btnchgdjbz"
        Me.btnchgdjbz.Size = New System.Drawing.Size(93, 30)
        Me.btnchgdjbz.TabIndex = 0
        Me.btnchgdjbz.Text = "添加备注文字"
        Me.btnchgdjbz.UseVisualStyleBackColor = True
        Me.btnchgdjbz.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Location = New System.Drawing.Point(5, 44)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(454, 2)
        Me.Panel5.TabIndex = 724
        '
        'DTPrq
        '
        Me.DTPrq.Location = New System.Drawing.Point(73, 8)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(145, 21)
        Me.DTPrq.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(5, 113)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(454, 2)
        Me.Panel6.TabIndex = 725
        '
        'lbysje_use2
        '
        Me.lbysje_use2.AutoSize = True
        Me.lbysje_use2.Location = New System.Drawing.Point(157, 93)
        Me.lbysje_use2.Name = "lbysje_use2"
        Me.lbysje_use2.Size = New System.Drawing.Size(119, 12)
        Me.lbysje_use2.TabIndex = 723
        Me.lbysje_use2.Text = "【实际只收取:1000】"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chksave_noje)
        Me.Panel3.Controls.Add(Me.chkuse_ysk)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.lbysje_use2)
        Me.Panel3.Controls.Add(Me.txtjyqk)
        Me.Panel3.Controls.Add(Me.txthjql)
        Me.Panel3.Controls.Add(Me.lbysje_use1)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txthjsk)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.txtdqqk)
        Me.Panel3.Controls.Add(Me.txtysje)
        Me.Panel3.Controls.Add(Me.txtxsqk)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(353, 137)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(467, 146)
        Me.Panel3.TabIndex = 731
        '
        'chkuse_ysk
        '
        Me.chkuse_ysk.AutoSize = True
        Me.chkuse_ysk.Checked = True
        Me.chkuse_ysk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkuse_ysk.Location = New System.Drawing.Point(176, 25)
        Me.chkuse_ysk.Name = "chkuse_ysk"
        Me.chkuse_ysk.Size = New System.Drawing.Size(108, 16)
        Me.chkuse_ysk.TabIndex = 727
        Me.chkuse_ysk.Text = "优先扣除预收款"
        Me.chkuse_ysk.UseVisualStyleBackColor = True
        '
        'txtjyqk
        '
        Me.txtjyqk.BackColor = System.Drawing.SystemColors.Control
        Me.txtjyqk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjyqk.Location = New System.Drawing.Point(92, 121)
        Me.txtjyqk.Name = "txtjyqk"
        Me.txtjyqk.ReadOnly = True
        Me.txtjyqk.Size = New System.Drawing.Size(63, 14)
        Me.txtjyqk.TabIndex = 720
        Me.txtjyqk.Text = "344"
        '
        'txthjql
        '
        Me.txthjql.BackColor = System.Drawing.SystemColors.Control
        Me.txthjql.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthjql.Location = New System.Drawing.Point(92, 93)
        Me.txthjql.Name = "txthjql"
        Me.txthjql.ReadOnly = True
        Me.txthjql.Size = New System.Drawing.Size(63, 14)
        Me.txthjql.TabIndex = 717
        Me.txthjql.Text = "344"
        '
        'lbysje_use1
        '
        Me.lbysje_use1.AutoSize = True
        Me.lbysje_use1.Location = New System.Drawing.Point(157, 81)
        Me.lbysje_use1.Name = "lbysje_use1"
        Me.lbysje_use1.Size = New System.Drawing.Size(119, 12)
        Me.lbysje_use1.TabIndex = 721
        Me.lbysje_use1.Text = "【从预收款扣:1000】"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 12)
        Me.Label8.TabIndex = 719
        Me.Label8.Text = "结余欠款:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 718
        Me.Label9.Text = "本次去零:"
        '
        'txthjsk
        '
        Me.txthjsk.BackColor = System.Drawing.SystemColors.Control
        Me.txthjsk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txthjsk.Location = New System.Drawing.Point(92, 73)
        Me.txthjsk.Name = "txthjsk"
        Me.txthjsk.ReadOnly = True
        Me.txthjsk.Size = New System.Drawing.Size(63, 14)
        Me.txthjsk.TabIndex = 716
        Me.txthjsk.Text = "344"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 715
        Me.Label5.Text = "本次收款:"
        '
        'txtdqqk
        '
        Me.txtdqqk.BackColor = System.Drawing.SystemColors.Control
        Me.txtdqqk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtdqqk.Location = New System.Drawing.Point(92, 52)
        Me.txtdqqk.Name = "txtdqqk"
        Me.txtdqqk.ReadOnly = True
        Me.txtdqqk.Size = New System.Drawing.Size(63, 14)
        Me.txtdqqk.TabIndex = 714
        Me.txtdqqk.Text = "344"
        '
        'txtysje
        '
        Me.txtysje.BackColor = System.Drawing.SystemColors.Control
        Me.txtysje.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtysje.Location = New System.Drawing.Point(92, 26)
        Me.txtysje.Name = "txtysje"
        Me.txtysje.ReadOnly = True
        Me.txtysje.Size = New System.Drawing.Size(63, 14)
        Me.txtysje.TabIndex = 712
        Me.txtysje.Text = "344"
        '
        'txtxsqk
        '
        Me.txtxsqk.BackColor = System.Drawing.SystemColors.Control
        Me.txtxsqk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtxsqk.Location = New System.Drawing.Point(92, 4)
        Me.txtxsqk.Name = "txtxsqk"
        Me.txtxsqk.ReadOnly = True
        Me.txtxsqk.Size = New System.Drawing.Size(63, 14)
        Me.txtxsqk.TabIndex = 709
        Me.txtxsqk.Text = "344"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 713
        Me.Label1.Text = "收款前欠款:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(37, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 711
        Me.Label2.Text = "已预收:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(37, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 710
        Me.Label4.Text = "总欠款:"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.txtYdd_num)
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.txtYdd_je)
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Controls.Add(Me.BtnLook_Ydd)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(327, 0)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(138, 125)
        Me.Panel8.TabIndex = 728
        '
        'txtYdd_num
        '
        Me.txtYdd_num.BackColor = System.Drawing.SystemColors.Control
        Me.txtYdd_num.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYdd_num.Location = New System.Drawing.Point(56, 31)
        Me.txtYdd_num.Name = "txtYdd_num"
        Me.txtYdd_num.ReadOnly = True
        Me.txtYdd_num.Size = New System.Drawing.Size(63, 14)
        Me.txtYdd_num.TabIndex = 732
        Me.txtYdd_num.Text = "344"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 12)
        Me.Label15.TabIndex = 733
        Me.Label15.Text = "单据数:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 12)
        Me.Label14.TabIndex = 731
        Me.Label14.Text = "待审核单信息:"
        '
        'txtYdd_je
        '
        Me.txtYdd_je.BackColor = System.Drawing.SystemColors.Control
        Me.txtYdd_je.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYdd_je.Location = New System.Drawing.Point(56, 50)
        Me.txtYdd_je.Name = "txtYdd_je"
        Me.txtYdd_je.ReadOnly = True
        Me.txtYdd_je.Size = New System.Drawing.Size(63, 14)
        Me.txtYdd_je.TabIndex = 727
        Me.txtYdd_je.Text = "344"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 12)
        Me.Label13.TabIndex = 728
        Me.Label13.Text = "总金额:"
        '
        'BtnLook_Ydd
        '
        Me.BtnLook_Ydd.AutoSize = True
        Me.BtnLook_Ydd.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnLook_Ydd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLook_Ydd.Location = New System.Drawing.Point(5, 79)
        Me.BtnLook_Ydd.Name = "BtnLook_Ydd"
        Me.BtnLook_Ydd.Size = New System.Drawing.Size(124, 28)
        Me.BtnLook_Ydd.TabIndex = 726
        Me.BtnLook_Ydd.Text = "查看所有待审核单"
        Me.BtnLook_Ydd.UseVisualStyleBackColor = True
        '
        'chkdisp_all
        '
        Me.chkdisp_all.AutoSize = True
        Me.chkdisp_all.Location = New System.Drawing.Point(80, 77)
        Me.chkdisp_all.Name = "chkdisp_all"
        Me.chkdisp_all.Size = New System.Drawing.Size(120, 16)
        Me.chkdisp_all.TabIndex = 2
        Me.chkdisp_all.Text = "包含已结清的单据"
        Me.chkdisp_all.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(11, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 652
        Me.Label29.Text = "付款日期:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 666
        Me.Label11.Text = "单据备注:"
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
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 418)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(827, 114)
        Me.DGV.TabIndex = 4
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(827, 46)
        Me.Panmain.TabIndex = 729
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "销售收款"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.cmbywy)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.cmbjsr)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.btnlooktext)
        Me.Panel7.Controls.Add(Me.cmbdjbz)
        Me.Panel7.Controls.Add(Me.DTPrq)
        Me.Panel7.Controls.Add(Me.cmbjsfs)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Location = New System.Drawing.Point(6, 156)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(345, 127)
        Me.Panel7.TabIndex = 1
        '
        'cmbywy
        '
        Me.cmbywy.FormattingEnabled = True
        Me.cmbywy.Location = New System.Drawing.Point(238, 96)
        Me.cmbywy.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbywy.Name = "cmbywy"
        Me.cmbywy.Size = New System.Drawing.Size(100, 20)
        Me.cmbywy.TabIndex = 710
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(185, 102)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 12)
        Me.Label18.TabIndex = 711
        Me.Label18.Text = "业务员:"
        '
        'cmbjsr
        '
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(73, 96)
        Me.cmbjsr.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(100, 20)
        Me.cmbjsr.TabIndex = 708
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 102)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 12)
        Me.Label16.TabIndex = 709
        Me.Label16.Text = "经手人:"
        '
        'btnlooktext
        '
        Me.btnlooktext.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnlooktext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooktext.Location = New System.Drawing.Point(312, 66)
        Me.btnlooktext.Name = "btnlooktext"
        Me.btnlooktext.Size = New System.Drawing.Size(27, 22)
        Me.btnlooktext.TabIndex = 707
        Me.btnlooktext.Text = "详"
        Me.btnlooktext.UseVisualStyleBackColor = True
        Me.btnlooktext.Visible = False
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(73, 68)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(235, 20)
        Me.cmbdjbz.TabIndex = 2
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(73, 38)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(145, 20)
        Me.cmbjsfs.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 705
        Me.Label17.Text = "结算方式:"
        '
        'btndisp
        '
        Me.btndisp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndisp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndisp.Location = New System.Drawing.Point(272, 98)
        Me.btndisp.Name = "btndisp"
        Me.btndisp.Size = New System.Drawing.Size(68, 43)
        Me.btndisp.TabIndex = 3
        Me.btndisp.Text = "列出单据"
        Me.btndisp.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lbdispic)
        Me.Panel4.Controls.Add(Me.Uc_kh1)
        Me.Panel4.Controls.Add(Me.TxtPf_Djbh)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.btndisp)
        Me.Panel4.Controls.Add(Me.chkdisp_all)
        Me.Panel4.Location = New System.Drawing.Point(6, 7)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(345, 146)
        Me.Panel4.TabIndex = 0
        '
        'lbdispic
        '
        Me.lbdispic.AutoSize = True
        Me.lbdispic.Location = New System.Drawing.Point(74, 124)
        Me.lbdispic.Name = "lbdispic"
        Me.lbdispic.Size = New System.Drawing.Size(119, 12)
        Me.lbdispic.TabIndex = 740
        Me.lbdispic.TabStop = True
        Me.lbdispic.Text = "点击添加单据图片 ▼"
        '
        'Uc_kh1
        '
        Me.Uc_kh1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_kh1.Location = New System.Drawing.Point(28, 14)
        Me.Uc_kh1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_kh1.Name = "Uc_kh1"
        Me.Uc_kh1.Size = New System.Drawing.Size(298, 26)
        Me.Uc_kh1.TabIndex = 0
        '
        'TxtPf_Djbh
        '
        Me.TxtPf_Djbh.Location = New System.Drawing.Point(76, 47)
        Me.TxtPf_Djbh.Name = "TxtPf_Djbh"
        Me.TxtPf_Djbh.Size = New System.Drawing.Size(114, 21)
        Me.TxtPf_Djbh.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 729
        Me.Label3.Text = "单据编号:"
        '
        'txtgh
        '
        Me.txtgh.BackColor = System.Drawing.SystemColors.Control
        Me.txtgh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtgh.Location = New System.Drawing.Point(93, 65)
        Me.txtgh.Name = "txtgh"
        Me.txtgh.ReadOnly = True
        Me.txtgh.Size = New System.Drawing.Size(75, 14)
        Me.txtgh.TabIndex = 681
        Me.txtgh.Text = "344"
        '
        'txtStoreName
        '
        Me.txtStoreName.BackColor = System.Drawing.SystemColors.Control
        Me.txtStoreName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStoreName.Location = New System.Drawing.Point(93, 26)
        Me.txtStoreName.Name = "txtStoreName"
        Me.txtStoreName.ReadOnly = True
        Me.txtStoreName.Size = New System.Drawing.Size(75, 14)
        Me.txtStoreName.TabIndex = 679
        Me.txtStoreName.Text = "344"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BackColor = System.Drawing.SystemColors.Control
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtdjbh.Location = New System.Drawing.Point(93, 7)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.ReadOnly = True
        Me.Txtdjbh.Size = New System.Drawing.Size(75, 14)
        Me.Txtdjbh.TabIndex = 623
        Me.Txtdjbh.Text = "344"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(28, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 680
        Me.Label12.Text = "制单工号:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbzf_bz)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.lbzf)
        Me.Panel2.Controls.Add(Me.txtjqbh)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtgh)
        Me.Panel2.Controls.Add(Me.txtStoreName)
        Me.Panel2.Controls.Add(Me.Txtdjbh)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(353, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(467, 127)
        Me.Panel2.TabIndex = 730
        '
        'lbzf_bz
        '
        Me.lbzf_bz.AutoSize = True
        Me.lbzf_bz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbzf_bz.ForeColor = System.Drawing.Color.Red
        Me.lbzf_bz.Location = New System.Drawing.Point(29, 108)
        Me.lbzf_bz.Name = "lbzf_bz"
        Me.lbzf_bz.Size = New System.Drawing.Size(245, 12)
        Me.lbzf_bz.TabIndex = 731
        Me.lbzf_bz.Text = "作废人:管理员 , 时间:2023-08-25 22:22:22"
        Me.lbzf_bz.Visible = False
        '
        'lbzf
        '
        Me.lbzf.AutoSize = True
        Me.lbzf.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbzf.ForeColor = System.Drawing.Color.Red
        Me.lbzf.Location = New System.Drawing.Point(27, 87)
        Me.lbzf.Name = "lbzf"
        Me.lbzf.Size = New System.Drawing.Size(93, 16)
        Me.lbzf.TabIndex = 730
        Me.lbzf.Text = "单据已作废"
        Me.lbzf.Visible = False
        '
        'txtjqbh
        '
        Me.txtjqbh.BackColor = System.Drawing.SystemColors.Control
        Me.txtjqbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjqbh.Location = New System.Drawing.Point(93, 46)
        Me.txtjqbh.Name = "txtjqbh"
        Me.txtjqbh.ReadOnly = True
        Me.txtjqbh.Size = New System.Drawing.Size(75, 14)
        Me.txtjqbh.TabIndex = 683
        Me.txtjqbh.Text = "344"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 682
        Me.Label7.Text = "机器编号:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(28, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 678
        Me.Label6.Text = "门店名称:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(28, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 625
        Me.Label10.Text = "单据编号:"
        '
        'txtzje
        '
        Me.txtzje.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtzje.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtzje.Location = New System.Drawing.Point(79, 27)
        Me.txtzje.Name = "txtzje"
        Me.txtzje.ReadOnly = True
        Me.txtzje.Size = New System.Drawing.Size(63, 14)
        Me.txtzje.TabIndex = 727
        Me.txtzje.Text = "344"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 90)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(827, 290)
        Me.Panel1.TabIndex = 0
        '
        'UC_ywdj_pic_list1
        '
        Me.UC_ywdj_pic_list1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_ywdj_pic_list1.Location = New System.Drawing.Point(0, 380)
        Me.UC_ywdj_pic_list1.Name = "UC_ywdj_pic_list1"
        Me.UC_ywdj_pic_list1.Size = New System.Drawing.Size(827, 38)
        Me.UC_ywdj_pic_list1.TabIndex = 730
        Me.UC_ywdj_pic_list1.Visible = False
        Me.UC_ywdj_pic_list1.Work_db_flag = False
        '
        'chksave_noje
        '
        Me.chksave_noje.AutoSize = True
        Me.chksave_noje.Location = New System.Drawing.Point(176, 121)
        Me.chksave_noje.Name = "chksave_noje"
        Me.chksave_noje.Size = New System.Drawing.Size(252, 16)
        Me.chksave_noje.TabIndex = 728
        Me.chksave_noje.Text = "没有填写收款金额的单据行也保存到收款单"
        Me.chksave_noje.UseVisualStyleBackColor = True
        '
        'frmsk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(827, 532)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.UC_ywdj_pic_list1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Controls.Add(Me.txtzje)
        Me.KeyPreview = True
        Me.Name = "frmsk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "销售收款"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Btnlook As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lbysje_use2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtjyqk As System.Windows.Forms.TextBox
    Friend WithEvents txthjql As System.Windows.Forms.TextBox
    Friend WithEvents lbysje_use1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txthjsk As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtdqqk As System.Windows.Forms.TextBox
    Friend WithEvents txtysje As System.Windows.Forms.TextBox
    Friend WithEvents txtxsqk As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkdisp_all As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btndisp As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtgh As System.Windows.Forms.TextBox
    Friend WithEvents txtStoreName As System.Windows.Forms.TextBox
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtzje As System.Windows.Forms.TextBox
    Friend WithEvents TxtPf_Djbh As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents btnhelp As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtjqbh As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtYdd_num As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtYdd_je As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnLook_Ydd As System.Windows.Forms.Button
    Friend WithEvents btnFind_dj As System.Windows.Forms.Button
    Friend WithEvents Uc_kh1 As WindowsApplication1.Uc_kh
    Friend WithEvents UC_ywdj_pic_list1 As WindowsApplication1.UC_ywdj_pic_list
    Friend WithEvents lbdispic As System.Windows.Forms.LinkLabel
    Friend WithEvents btnchgdjbz As System.Windows.Forms.Button
    Friend WithEvents btnlooktext As System.Windows.Forms.Button
    Friend WithEvents cmbywy As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkuse_ysk As System.Windows.Forms.CheckBox
    Friend WithEvents lbzf As System.Windows.Forms.Label
    Friend WithEvents lbzf_bz As System.Windows.Forms.Label
    Friend WithEvents btnzf As System.Windows.Forms.Button
    Friend WithEvents chksave_noje As System.Windows.Forms.CheckBox

End Class
