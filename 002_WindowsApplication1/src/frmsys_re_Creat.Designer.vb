<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmsys_re_Creat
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmsys_re_Creat))
        Me.Panmain = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.optkc_save = New System.Windows.Forms.RadioButton
        Me.optkc_cls = New System.Windows.Forms.RadioButton
        Me.optgysdj_cls = New System.Windows.Forms.RadioButton
        Me.optgysdj_save = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.optkhdj_cls = New System.Windows.Forms.RadioButton
        Me.optkhdj_save = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.opthyljje_cls = New System.Windows.Forms.RadioButton
        Me.opthyljje_save = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.opthyjf_cls = New System.Windows.Forms.RadioButton
        Me.opthyjf_save = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.optjsfsje_cls = New System.Windows.Forms.RadioButton
        Me.optjsfsje_save = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.optdjbh_cls = New System.Windows.Forms.RadioButton
        Me.optdjbh_save = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.optydd_cls = New System.Windows.Forms.RadioButton
        Me.optydd_save = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.optgysyfk_cls = New System.Windows.Forms.RadioButton
        Me.optgysyfk_save = New System.Windows.Forms.RadioButton
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.optkhysk_cls = New System.Windows.Forms.RadioButton
        Me.optkhysk_save = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.opthyknye_cls = New System.Windows.Forms.RadioButton
        Me.opthyknye_save = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnok = New System.Windows.Forms.Button
        Me.btnclose = New System.Windows.Forms.Button
        Me.Panmain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Margin = New System.Windows.Forms.Padding(4)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(595, 10)
        Me.Panmain.TabIndex = 726
        Me.Panmain.Visible = False
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(16, 19)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "系统重建"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(66, 123)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(427, 15)
        Me.Label4.TabIndex = 710
        Me.Label4.Text = "系统重建需要较长时间，在此时段内请先暂停计算机的其它操作"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(66, 96)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(352, 15)
        Me.Label12.TabIndex = 680
        Me.Label12.Text = "在系统重建期间请先把其它分机上运行着的软件退出"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(66, 69)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(217, 15)
        Me.Label6.TabIndex = 678
        Me.Label6.Text = "在做系统重建前请做好数据备份"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(15, 11)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 19)
        Me.Label10.TabIndex = 625
        Me.Label10.Text = "注:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(66, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(172, 15)
        Me.Label7.TabIndex = 731
        Me.Label7.Text = "基础数据资料会全部保留"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(66, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(217, 15)
        Me.Label8.TabIndex = 732
        Me.Label8.Text = "系统重建将清除所有的业务单据"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 13)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 15)
        Me.Label1.TabIndex = 740
        Me.Label1.Text = "当前商品的库存:"
        '
        'optkc_save
        '
        Me.optkc_save.AutoSize = True
        Me.optkc_save.Location = New System.Drawing.Point(25, 9)
        Me.optkc_save.Name = "optkc_save"
        Me.optkc_save.Size = New System.Drawing.Size(58, 19)
        Me.optkc_save.TabIndex = 0
        Me.optkc_save.Text = "保留"
        Me.optkc_save.UseVisualStyleBackColor = True
        '
        'optkc_cls
        '
        Me.optkc_cls.AutoSize = True
        Me.optkc_cls.Checked = True
        Me.optkc_cls.Location = New System.Drawing.Point(110, 9)
        Me.optkc_cls.Name = "optkc_cls"
        Me.optkc_cls.Size = New System.Drawing.Size(58, 19)
        Me.optkc_cls.TabIndex = 1
        Me.optkc_cls.TabStop = True
        Me.optkc_cls.Text = "清除"
        Me.optkc_cls.UseVisualStyleBackColor = True
        '
        'optgysdj_cls
        '
        Me.optgysdj_cls.AutoSize = True
        Me.optgysdj_cls.Checked = True
        Me.optgysdj_cls.Location = New System.Drawing.Point(89, 7)
        Me.optgysdj_cls.Name = "optgysdj_cls"
        Me.optgysdj_cls.Size = New System.Drawing.Size(58, 19)
        Me.optgysdj_cls.TabIndex = 1
        Me.optgysdj_cls.TabStop = True
        Me.optgysdj_cls.Text = "清除"
        Me.optgysdj_cls.UseVisualStyleBackColor = True
        '
        'optgysdj_save
        '
        Me.optgysdj_save.AutoSize = True
        Me.optgysdj_save.Location = New System.Drawing.Point(4, 7)
        Me.optgysdj_save.Name = "optgysdj_save"
        Me.optgysdj_save.Size = New System.Drawing.Size(58, 19)
        Me.optgysdj_save.TabIndex = 0
        Me.optgysdj_save.Text = "保留"
        Me.optgysdj_save.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 15)
        Me.Label2.TabIndex = 743
        Me.Label2.Text = "软件记忆的供应商采购折扣:"
        '
        'optkhdj_cls
        '
        Me.optkhdj_cls.AutoSize = True
        Me.optkhdj_cls.Checked = True
        Me.optkhdj_cls.Location = New System.Drawing.Point(90, 9)
        Me.optkhdj_cls.Name = "optkhdj_cls"
        Me.optkhdj_cls.Size = New System.Drawing.Size(58, 19)
        Me.optkhdj_cls.TabIndex = 1
        Me.optkhdj_cls.TabStop = True
        Me.optkhdj_cls.Text = "清除"
        Me.optkhdj_cls.UseVisualStyleBackColor = True
        '
        'optkhdj_save
        '
        Me.optkhdj_save.AutoSize = True
        Me.optkhdj_save.Location = New System.Drawing.Point(5, 9)
        Me.optkhdj_save.Name = "optkhdj_save"
        Me.optkhdj_save.Size = New System.Drawing.Size(58, 19)
        Me.optkhdj_save.TabIndex = 0
        Me.optkhdj_save.Text = "保留"
        Me.optkhdj_save.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 106)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(187, 15)
        Me.Label3.TabIndex = 746
        Me.Label3.Text = "软件记忆的客户销售折扣:"
        '
        'opthyljje_cls
        '
        Me.opthyljje_cls.AutoSize = True
        Me.opthyljje_cls.Checked = True
        Me.opthyljje_cls.Location = New System.Drawing.Point(92, 8)
        Me.opthyljje_cls.Name = "opthyljje_cls"
        Me.opthyljje_cls.Size = New System.Drawing.Size(58, 19)
        Me.opthyljje_cls.TabIndex = 1
        Me.opthyljje_cls.TabStop = True
        Me.opthyljje_cls.Text = "清除"
        Me.opthyljje_cls.UseVisualStyleBackColor = True
        '
        'opthyljje_save
        '
        Me.opthyljje_save.AutoSize = True
        Me.opthyljje_save.Location = New System.Drawing.Point(7, 8)
        Me.opthyljje_save.Name = "opthyljje_save"
        Me.opthyljje_save.Size = New System.Drawing.Size(58, 19)
        Me.opthyljje_save.TabIndex = 0
        Me.opthyljje_save.Text = "保留"
        Me.opthyljje_save.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 137)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 15)
        Me.Label5.TabIndex = 749
        Me.Label5.Text = "会员卡的消费累计金额:"
        '
        'opthyjf_cls
        '
        Me.opthyjf_cls.AutoSize = True
        Me.opthyjf_cls.Checked = True
        Me.opthyjf_cls.Location = New System.Drawing.Point(92, 8)
        Me.opthyjf_cls.Name = "opthyjf_cls"
        Me.opthyjf_cls.Size = New System.Drawing.Size(58, 19)
        Me.opthyjf_cls.TabIndex = 1
        Me.opthyjf_cls.TabStop = True
        Me.opthyjf_cls.Text = "清除"
        Me.opthyjf_cls.UseVisualStyleBackColor = True
        '
        'opthyjf_save
        '
        Me.opthyjf_save.AutoSize = True
        Me.opthyjf_save.Location = New System.Drawing.Point(7, 8)
        Me.opthyjf_save.Name = "opthyjf_save"
        Me.opthyjf_save.Size = New System.Drawing.Size(58, 19)
        Me.opthyjf_save.TabIndex = 0
        Me.opthyjf_save.Text = "保留"
        Me.opthyjf_save.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(27, 168)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 15)
        Me.Label11.TabIndex = 753
        Me.Label11.Text = "会员卡的可用积分:"
        '
        'optjsfsje_cls
        '
        Me.optjsfsje_cls.AutoSize = True
        Me.optjsfsje_cls.Checked = True
        Me.optjsfsje_cls.Location = New System.Drawing.Point(98, 13)
        Me.optjsfsje_cls.Name = "optjsfsje_cls"
        Me.optjsfsje_cls.Size = New System.Drawing.Size(58, 19)
        Me.optjsfsje_cls.TabIndex = 1
        Me.optjsfsje_cls.TabStop = True
        Me.optjsfsje_cls.Text = "清除"
        Me.optjsfsje_cls.UseVisualStyleBackColor = True
        '
        'optjsfsje_save
        '
        Me.optjsfsje_save.AutoSize = True
        Me.optjsfsje_save.Location = New System.Drawing.Point(13, 15)
        Me.optjsfsje_save.Name = "optjsfsje_save"
        Me.optjsfsje_save.Size = New System.Drawing.Size(58, 19)
        Me.optjsfsje_save.TabIndex = 0
        Me.optjsfsje_save.Text = "保留"
        Me.optjsfsje_save.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(27, 230)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 15)
        Me.Label13.TabIndex = 756
        Me.Label13.Text = "结算方式里的余额:"
        '
        'optdjbh_cls
        '
        Me.optdjbh_cls.AutoSize = True
        Me.optdjbh_cls.Checked = True
        Me.optdjbh_cls.Location = New System.Drawing.Point(99, 8)
        Me.optdjbh_cls.Name = "optdjbh_cls"
        Me.optdjbh_cls.Size = New System.Drawing.Size(81, 19)
        Me.optdjbh_cls.TabIndex = 1
        Me.optdjbh_cls.TabStop = True
        Me.optdjbh_cls.Text = "从1开始"
        Me.optdjbh_cls.UseVisualStyleBackColor = True
        '
        'optdjbh_save
        '
        Me.optdjbh_save.AutoSize = True
        Me.optdjbh_save.Location = New System.Drawing.Point(13, 8)
        Me.optdjbh_save.Name = "optdjbh_save"
        Me.optdjbh_save.Size = New System.Drawing.Size(58, 19)
        Me.optdjbh_save.TabIndex = 0
        Me.optdjbh_save.Text = "保留"
        Me.optdjbh_save.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(27, 261)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(157, 15)
        Me.Label14.TabIndex = 759
        Me.Label14.Text = "业务单据的单据编号:"
        '
        'optydd_cls
        '
        Me.optydd_cls.AutoSize = True
        Me.optydd_cls.Checked = True
        Me.optydd_cls.Location = New System.Drawing.Point(92, 8)
        Me.optydd_cls.Name = "optydd_cls"
        Me.optydd_cls.Size = New System.Drawing.Size(58, 19)
        Me.optydd_cls.TabIndex = 1
        Me.optydd_cls.TabStop = True
        Me.optydd_cls.Text = "清除"
        Me.optydd_cls.UseVisualStyleBackColor = True
        '
        'optydd_save
        '
        Me.optydd_save.AutoSize = True
        Me.optydd_save.Location = New System.Drawing.Point(7, 8)
        Me.optydd_save.Name = "optydd_save"
        Me.optydd_save.Size = New System.Drawing.Size(58, 19)
        Me.optydd_save.TabIndex = 0
        Me.optydd_save.Text = "保留"
        Me.optydd_save.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(27, 44)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(217, 15)
        Me.Label15.TabIndex = 762
        Me.Label15.Text = "进货待审核单、批发待审核单:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Location = New System.Drawing.Point(21, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(549, 152)
        Me.Panel1.TabIndex = 765
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel12)
        Me.Panel2.Controls.Add(Me.Panel13)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Panel11)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Panel10)
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.Panel8)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Controls.Add(Me.Panel6)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(21, 168)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(549, 353)
        Me.Panel2.TabIndex = 0
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.optgysyfk_cls)
        Me.Panel12.Controls.Add(Me.optgysyfk_save)
        Me.Panel12.Location = New System.Drawing.Point(251, 312)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(184, 34)
        Me.Panel12.TabIndex = 10
        '
        'optgysyfk_cls
        '
        Me.optgysyfk_cls.AutoSize = True
        Me.optgysyfk_cls.Checked = True
        Me.optgysyfk_cls.Location = New System.Drawing.Point(98, 8)
        Me.optgysyfk_cls.Name = "optgysyfk_cls"
        Me.optgysyfk_cls.Size = New System.Drawing.Size(58, 19)
        Me.optgysyfk_cls.TabIndex = 1
        Me.optgysyfk_cls.TabStop = True
        Me.optgysyfk_cls.Text = "清除"
        Me.optgysyfk_cls.UseVisualStyleBackColor = True
        '
        'optgysyfk_save
        '
        Me.optgysyfk_save.AutoSize = True
        Me.optgysyfk_save.Location = New System.Drawing.Point(13, 8)
        Me.optgysyfk_save.Name = "optgysyfk_save"
        Me.optgysyfk_save.Size = New System.Drawing.Size(58, 19)
        Me.optgysyfk_save.TabIndex = 0
        Me.optgysyfk_save.Text = "保留"
        Me.optgysyfk_save.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.optkhysk_cls)
        Me.Panel13.Controls.Add(Me.optkhysk_save)
        Me.Panel13.Location = New System.Drawing.Point(251, 280)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(173, 31)
        Me.Panel13.TabIndex = 9
        '
        'optkhysk_cls
        '
        Me.optkhysk_cls.AutoSize = True
        Me.optkhysk_cls.Checked = True
        Me.optkhysk_cls.Location = New System.Drawing.Point(98, 8)
        Me.optkhysk_cls.Name = "optkhysk_cls"
        Me.optkhysk_cls.Size = New System.Drawing.Size(58, 19)
        Me.optkhysk_cls.TabIndex = 1
        Me.optkhysk_cls.TabStop = True
        Me.optkhysk_cls.Text = "清除"
        Me.optkhysk_cls.UseVisualStyleBackColor = True
        '
        'optkhysk_save
        '
        Me.optkhysk_save.AutoSize = True
        Me.optkhysk_save.Location = New System.Drawing.Point(13, 10)
        Me.optkhysk_save.Name = "optkhysk_save"
        Me.optkhysk_save.Size = New System.Drawing.Size(58, 19)
        Me.optkhysk_save.TabIndex = 0
        Me.optkhysk_save.Text = "保留"
        Me.optkhysk_save.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 322)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 15)
        Me.Label9.TabIndex = 776
        Me.Label9.Text = "供应商的应付款:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(27, 292)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 15)
        Me.Label17.TabIndex = 775
        Me.Label17.Text = "客户的应收款:"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.opthyknye_cls)
        Me.Panel11.Controls.Add(Me.opthyknye_save)
        Me.Panel11.Location = New System.Drawing.Point(258, 188)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(166, 28)
        Me.Panel11.TabIndex = 6
        '
        'opthyknye_cls
        '
        Me.opthyknye_cls.AutoSize = True
        Me.opthyknye_cls.Checked = True
        Me.opthyknye_cls.Location = New System.Drawing.Point(92, 8)
        Me.opthyknye_cls.Name = "opthyknye_cls"
        Me.opthyknye_cls.Size = New System.Drawing.Size(58, 19)
        Me.opthyknye_cls.TabIndex = 1
        Me.opthyknye_cls.TabStop = True
        Me.opthyknye_cls.Text = "清除"
        Me.opthyknye_cls.UseVisualStyleBackColor = True
        '
        'opthyknye_save
        '
        Me.opthyknye_save.AutoSize = True
        Me.opthyknye_save.Location = New System.Drawing.Point(7, 8)
        Me.opthyknye_save.Name = "opthyknye_save"
        Me.opthyknye_save.Size = New System.Drawing.Size(58, 19)
        Me.opthyknye_save.TabIndex = 0
        Me.opthyknye_save.Text = "保留"
        Me.opthyknye_save.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(27, 199)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 15)
        Me.Label16.TabIndex = 773
        Me.Label16.Text = "会员卡的卡内余额:"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.optdjbh_cls)
        Me.Panel10.Controls.Add(Me.optdjbh_save)
        Me.Panel10.Location = New System.Drawing.Point(251, 251)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(184, 28)
        Me.Panel10.TabIndex = 8
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.optjsfsje_cls)
        Me.Panel9.Controls.Add(Me.optjsfsje_save)
        Me.Panel9.Location = New System.Drawing.Point(251, 213)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(173, 36)
        Me.Panel9.TabIndex = 7
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.opthyjf_cls)
        Me.Panel8.Controls.Add(Me.opthyjf_save)
        Me.Panel8.Location = New System.Drawing.Point(257, 158)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(166, 28)
        Me.Panel8.TabIndex = 5
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.opthyljje_cls)
        Me.Panel7.Controls.Add(Me.opthyljje_save)
        Me.Panel7.Location = New System.Drawing.Point(257, 127)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(166, 31)
        Me.Panel7.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.optkhdj_cls)
        Me.Panel6.Controls.Add(Me.optkhdj_save)
        Me.Panel6.Location = New System.Drawing.Point(259, 93)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(165, 34)
        Me.Panel6.TabIndex = 3
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.optgysdj_cls)
        Me.Panel5.Controls.Add(Me.optgysdj_save)
        Me.Panel5.Location = New System.Drawing.Point(260, 64)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(165, 29)
        Me.Panel5.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.optydd_cls)
        Me.Panel4.Controls.Add(Me.optydd_save)
        Me.Panel4.Location = New System.Drawing.Point(257, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(168, 32)
        Me.Panel4.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optkc_cls)
        Me.Panel3.Controls.Add(Me.optkc_save)
        Me.Panel3.Location = New System.Drawing.Point(239, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(187, 32)
        Me.Panel3.TabIndex = 0
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Location = New System.Drawing.Point(357, 534)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(107, 38)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "&Y 开始重建"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(470, 534)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(100, 38)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Frmsys_re_Creat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(595, 613)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmsys_re_Creat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系统重建"
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panmain As Panel
    Friend WithEvents LBmain As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents optkc_save As RadioButton
    Friend WithEvents optkc_cls As RadioButton
    Friend WithEvents optgysdj_cls As RadioButton
    Friend WithEvents optgysdj_save As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents optkhdj_cls As RadioButton
    Friend WithEvents optkhdj_save As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents opthyljje_cls As RadioButton
    Friend WithEvents opthyljje_save As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents opthyjf_cls As RadioButton
    Friend WithEvents opthyjf_save As RadioButton
    Friend WithEvents Label11 As Label
    Friend WithEvents optjsfsje_cls As RadioButton
    Friend WithEvents optjsfsje_save As RadioButton
    Friend WithEvents Label13 As Label
    Friend WithEvents optdjbh_cls As RadioButton
    Friend WithEvents optdjbh_save As RadioButton
    Friend WithEvents Label14 As Label
    Friend WithEvents optydd_cls As RadioButton
    Friend WithEvents optydd_save As RadioButton
    Friend WithEvents Label15 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnok As Button
    Friend WithEvents btnclose As Button
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents opthyknye_cls As RadioButton
    Friend WithEvents opthyknye_save As RadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents Panel12 As Panel
    Friend WithEvents optgysyfk_cls As RadioButton
    Friend WithEvents optgysyfk_save As RadioButton
    Friend WithEvents Panel13 As Panel
    Friend WithEvents optkhysk_cls As RadioButton
    Friend WithEvents optkhysk_save As RadioButton
    Friend WithEvents Label9 As Label
    Friend WithEvents Label17 As Label
End Class
