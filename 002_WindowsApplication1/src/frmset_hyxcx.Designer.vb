<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx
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
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp_wxxcx = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.lbsoftid = New System.Windows.Forms.Label()
        Me.txtsoftid = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtnewhy_zk = New System.Windows.Forms.TextBox()
        Me.Cmbnewhy_Lb = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.nudpsmoney_ddje1 = New System.Windows.Forms.NumericUpDown()
        Me.nudpsmoney_psje1 = New System.Windows.Forms.NumericUpDown()
        Me.nudpsmoney_psje2 = New System.Windows.Forms.NumericUpDown()
        Me.nudpsmoney_ddje2 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.UC_imglist_logo = New UC_imglist()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtsj_remark = New System.Windows.Forms.TextBox()
        Me.chkSound_wsc_new_msg = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtdh = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtsj = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtlxr = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtdz = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkdisp_total_salenum = New System.Windows.Forms.CheckBox()
        Me.btnstop = New System.Windows.Forms.Button()
        Me.btnenable = New System.Windows.Forms.Button()
        Me.btnstate = New System.Windows.Forms.Button()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.nudpsmoney_ddje1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudpsmoney_psje1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudpsmoney_psje2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudpsmoney_ddje2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(763, 44)
        Me.Panel6.TabIndex = 149
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnclose)
        Me.Panel7.Controls.Add(Me.BtnHelp_wxxcx)
        Me.Panel7.Controls.Add(Me.btnsave)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel7.Size = New System.Drawing.Size(649, 40)
        Me.Panel7.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(154, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp_wxxcx
        '
        Me.BtnHelp_wxxcx.AutoSize = True
        Me.BtnHelp_wxxcx.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp_wxxcx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp_wxxcx.Location = New System.Drawing.Point(79, 5)
        Me.BtnHelp_wxxcx.Name = "BtnHelp_wxxcx"
        Me.BtnHelp_wxxcx.Size = New System.Drawing.Size(75, 30)
        Me.BtnHelp_wxxcx.TabIndex = 151
        Me.BtnHelp_wxxcx.Text = "使用说明"
        Me.BtnHelp_wxxcx.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(4, 5)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 30)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(17, 730)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(267, 12)
        Me.Label13.TabIndex = 148
        Me.Label13.Text = "商家的logo图片 (1张,取圆形,建议 72x72):"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(17, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 12)
        Me.Label9.TabIndex = 140
        Me.Label9.Text = "商城名称:"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(106, 114)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(195, 21)
        Me.txtname.TabIndex = 133
        '
        'lbsoftid
        '
        Me.lbsoftid.AutoSize = True
        Me.lbsoftid.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsoftid.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lbsoftid.Location = New System.Drawing.Point(104, 91)
        Me.lbsoftid.Name = "lbsoftid"
        Me.lbsoftid.Size = New System.Drawing.Size(187, 12)
        Me.lbsoftid.TabIndex = 127
        Me.lbsoftid.Text = "这是商家的唯一编码，必须填写"
        Me.lbsoftid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtsoftid
        '
        Me.txtsoftid.Location = New System.Drawing.Point(106, 66)
        Me.txtsoftid.Name = "txtsoftid"
        Me.txtsoftid.ReadOnly = True
        Me.txtsoftid.Size = New System.Drawing.Size(195, 21)
        Me.txtsoftid.TabIndex = 125
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 12)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "商家编号:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(17, 417)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(351, 12)
        Me.Label11.TabIndex = 656
        Me.Label11.Text = "客户在线自主注册默认值 - 既：会员，计价方式同会员设置"
        '
        'txtnewhy_zk
        '
        Me.txtnewhy_zk.Location = New System.Drawing.Point(106, 442)
        Me.txtnewhy_zk.Name = "txtnewhy_zk"
        Me.txtnewhy_zk.Size = New System.Drawing.Size(127, 21)
        Me.txtnewhy_zk.TabIndex = 658
        Me.txtnewhy_zk.Text = "1.00"
        '
        'Cmbnewhy_Lb
        '
        Me.Cmbnewhy_Lb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbnewhy_Lb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbnewhy_Lb.FormattingEnabled = True
        Me.Cmbnewhy_Lb.Location = New System.Drawing.Point(106, 469)
        Me.Cmbnewhy_Lb.Name = "Cmbnewhy_Lb"
        Me.Cmbnewhy_Lb.Size = New System.Drawing.Size(212, 20)
        Me.Cmbnewhy_Lb.TabIndex = 660
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(40, 451)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 661
        Me.Label16.Text = "会员折扣:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(40, 477)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 659
        Me.Label17.Text = "会员类别:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(37, 561)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(533, 12)
        Me.Label15.TabIndex = 666
        Me.Label15.Text = "当订单的商品合计金额 小于等于                  元，则需要支付配送费：             " & _
    "    元"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(17, 529)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(358, 12)
        Me.Label19.TabIndex = 662
        Me.Label19.Text = "配送费定义 (如果订单选择【自提】方式,则不会产生配送费)"
        '
        'nudpsmoney_ddje1
        '
        Me.nudpsmoney_ddje1.DecimalPlaces = 2
        Me.nudpsmoney_ddje1.Location = New System.Drawing.Point(228, 554)
        Me.nudpsmoney_ddje1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudpsmoney_ddje1.Name = "nudpsmoney_ddje1"
        Me.nudpsmoney_ddje1.Size = New System.Drawing.Size(77, 21)
        Me.nudpsmoney_ddje1.TabIndex = 667
        Me.nudpsmoney_ddje1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudpsmoney_psje1
        '
        Me.nudpsmoney_psje1.DecimalPlaces = 2
        Me.nudpsmoney_psje1.Location = New System.Drawing.Point(460, 557)
        Me.nudpsmoney_psje1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudpsmoney_psje1.Name = "nudpsmoney_psje1"
        Me.nudpsmoney_psje1.Size = New System.Drawing.Size(77, 21)
        Me.nudpsmoney_psje1.TabIndex = 668
        Me.nudpsmoney_psje1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudpsmoney_psje2
        '
        Me.nudpsmoney_psje2.DecimalPlaces = 2
        Me.nudpsmoney_psje2.Location = New System.Drawing.Point(460, 584)
        Me.nudpsmoney_psje2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudpsmoney_psje2.Name = "nudpsmoney_psje2"
        Me.nudpsmoney_psje2.Size = New System.Drawing.Size(77, 21)
        Me.nudpsmoney_psje2.TabIndex = 671
        Me.nudpsmoney_psje2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudpsmoney_ddje2
        '
        Me.nudpsmoney_ddje2.DecimalPlaces = 2
        Me.nudpsmoney_ddje2.Location = New System.Drawing.Point(228, 581)
        Me.nudpsmoney_ddje2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudpsmoney_ddje2.Name = "nudpsmoney_ddje2"
        Me.nudpsmoney_ddje2.Size = New System.Drawing.Size(77, 21)
        Me.nudpsmoney_ddje2.TabIndex = 670
        Me.nudpsmoney_ddje2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(37, 588)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(533, 12)
        Me.Label18.TabIndex = 669
        Me.Label18.Text = "当订单的商品合计金额 小于等于                  元，则需要支付配送费：             " & _
    "    元"
        '
        'UC_imglist_logo
        '
        Me.UC_imglist_logo.Location = New System.Drawing.Point(39, 748)
        Me.UC_imglist_logo.Max_pic_num = 1
        Me.UC_imglist_logo.Name = "UC_imglist_logo"
        Me.UC_imglist_logo.Only_look_flag = False
        Me.UC_imglist_logo.Size = New System.Drawing.Size(657, 120)
        Me.UC_imglist_logo.TabIndex = 147
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(37, 294)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 673
        Me.Label20.Text = "商城介绍:"
        '
        'txtsj_remark
        '
        Me.txtsj_remark.Location = New System.Drawing.Point(106, 293)
        Me.txtsj_remark.MaxLength = 150
        Me.txtsj_remark.Multiline = True
        Me.txtsj_remark.Name = "txtsj_remark"
        Me.txtsj_remark.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtsj_remark.Size = New System.Drawing.Size(431, 78)
        Me.txtsj_remark.TabIndex = 674
        '
        'chkSound_wsc_new_msg
        '
        Me.chkSound_wsc_new_msg.AutoSize = True
        Me.chkSound_wsc_new_msg.Location = New System.Drawing.Point(19, 647)
        Me.chkSound_wsc_new_msg.Name = "chkSound_wsc_new_msg"
        Me.chkSound_wsc_new_msg.Size = New System.Drawing.Size(108, 16)
        Me.chkSound_wsc_new_msg.TabIndex = 675
        Me.chkSound_wsc_new_msg.Text = "新消息语音提醒"
        Me.chkSound_wsc_new_msg.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(685, 905)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(11, 12)
        Me.Label21.TabIndex = 679
        Me.Label21.Text = "."
        '
        'txtdh
        '
        Me.txtdh.Location = New System.Drawing.Point(106, 179)
        Me.txtdh.Name = "txtdh"
        Me.txtdh.Size = New System.Drawing.Size(195, 21)
        Me.txtdh.TabIndex = 135
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(61, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = "电话:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(61, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 138
        Me.Label8.Text = "手机:"
        '
        'txtsj
        '
        Me.txtsj.Location = New System.Drawing.Point(106, 207)
        Me.txtsj.Name = "txtsj"
        Me.txtsj.Size = New System.Drawing.Size(195, 21)
        Me.txtsj.TabIndex = 137
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(49, 238)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "联系人:"
        '
        'txtlxr
        '
        Me.txtlxr.Location = New System.Drawing.Point(106, 235)
        Me.txtlxr.Name = "txtlxr"
        Me.txtlxr.Size = New System.Drawing.Size(195, 21)
        Me.txtlxr.TabIndex = 139
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(61, 265)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 144
        Me.Label10.Text = "地址:"
        '
        'txtdz
        '
        Me.txtdz.Location = New System.Drawing.Point(106, 263)
        Me.txtdz.Name = "txtdz"
        Me.txtdz.Size = New System.Drawing.Size(431, 21)
        Me.txtdz.TabIndex = 143
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(207, 12)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = "微商城【商家信息】里展示的信息:"
        '
        'chkdisp_total_salenum
        '
        Me.chkdisp_total_salenum.AutoSize = True
        Me.chkdisp_total_salenum.Location = New System.Drawing.Point(19, 671)
        Me.chkdisp_total_salenum.Name = "chkdisp_total_salenum"
        Me.chkdisp_total_salenum.Size = New System.Drawing.Size(192, 16)
        Me.chkdisp_total_salenum.TabIndex = 680
        Me.chkdisp_total_salenum.Text = "在商城里显示商品的【已售数】"
        Me.chkdisp_total_salenum.UseVisualStyleBackColor = True
        '
        'btnstop
        '
        Me.btnstop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnstop.ForeColor = System.Drawing.Color.White
        Me.btnstop.Location = New System.Drawing.Point(314, 63)
        Me.btnstop.Name = "btnstop"
        Me.btnstop.Size = New System.Drawing.Size(72, 28)
        Me.btnstop.TabIndex = 681
        Me.btnstop.Text = "停用商城"
        Me.btnstop.UseVisualStyleBackColor = False
        '
        'btnenable
        '
        Me.btnenable.BackColor = System.Drawing.Color.Green
        Me.btnenable.ForeColor = System.Drawing.Color.White
        Me.btnenable.Location = New System.Drawing.Point(392, 63)
        Me.btnenable.Name = "btnenable"
        Me.btnenable.Size = New System.Drawing.Size(72, 28)
        Me.btnenable.TabIndex = 682
        Me.btnenable.Text = "启用商城"
        Me.btnenable.UseVisualStyleBackColor = False
        '
        'btnstate
        '
        Me.btnstate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnstate.ForeColor = System.Drawing.Color.White
        Me.btnstate.Location = New System.Drawing.Point(470, 63)
        Me.btnstate.Name = "btnstate"
        Me.btnstate.Size = New System.Drawing.Size(97, 28)
        Me.btnstate.TabIndex = 683
        Me.btnstate.Text = "查看商城状态"
        Me.btnstate.UseVisualStyleBackColor = False
        '
        'frmset_hyxcx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(763, 951)
        Me.Controls.Add(Me.btnstate)
        Me.Controls.Add(Me.btnenable)
        Me.Controls.Add(Me.btnstop)
        Me.Controls.Add(Me.chkdisp_total_salenum)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.chkSound_wsc_new_msg)
        Me.Controls.Add(Me.txtsj_remark)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.nudpsmoney_psje2)
        Me.Controls.Add(Me.nudpsmoney_ddje2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.nudpsmoney_psje1)
        Me.Controls.Add(Me.nudpsmoney_ddje1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtnewhy_zk)
        Me.Controls.Add(Me.Cmbnewhy_Lb)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.UC_imglist_logo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtdz)
        Me.Controls.Add(Me.txtsoftid)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbsoftid)
        Me.Controls.Add(Me.txtlxr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtsj)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtdh)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx"
        Me.Text = "会员_微信小程序"
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.nudpsmoney_ddje1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudpsmoney_psje1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudpsmoney_psje2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudpsmoney_ddje2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents lbsoftid As System.Windows.Forms.Label
    Friend WithEvents txtsoftid As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents UC_imglist_logo As WindowsApplication1.UC_imglist
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents BtnHelp_wxxcx As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtnewhy_zk As System.Windows.Forms.TextBox
    Friend WithEvents Cmbnewhy_Lb As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents nudpsmoney_ddje1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudpsmoney_psje1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudpsmoney_psje2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudpsmoney_ddje2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtsj_remark As System.Windows.Forms.TextBox
    Friend WithEvents chkSound_wsc_new_msg As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtdh As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtsj As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtlxr As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtdz As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkdisp_total_salenum As System.Windows.Forms.CheckBox
    Friend WithEvents btnstop As System.Windows.Forms.Button
    Friend WithEvents btnenable As System.Windows.Forms.Button
    Friend WithEvents btnstate As System.Windows.Forms.Button
End Class
