Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmfwh_set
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
        <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtfwh_model_message_id_hycz = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtfwh_model_message_id_hyxf = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtfwh_model_message_id_hyjfchg = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtfwh_id = New System.Windows.Forms.TextBox()
        Me.Cmbfwh_newaddhy_default_lbmc = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtfwh_model_message_id_hytk = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel5.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1328, 42)
        Me.Panel5.TabIndex = 716
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(473, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员--微信公众号(服务号)的消息推送及自助查询"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(130, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 12)
        Me.Label1.TabIndex = 717
        Me.Label1.Text = "微信公众号的原始ID："
        '
        'txtfwh_model_message_id_hycz
        '
        Me.txtfwh_model_message_id_hycz.Location = New System.Drawing.Point(263, 158)
        Me.txtfwh_model_message_id_hycz.Name = "txtfwh_model_message_id_hycz"
        Me.txtfwh_model_message_id_hycz.Size = New System.Drawing.Size(383, 21)
        Me.txtfwh_model_message_id_hycz.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(82, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(173, 12)
        Me.Label4.TabIndex = 723
        Me.Label4.Text = "会员充值--推送的模板消息ID："
        '
        'txtfwh_model_message_id_hyxf
        '
        Me.txtfwh_model_message_id_hyxf.Location = New System.Drawing.Point(263, 186)
        Me.txtfwh_model_message_id_hyxf.Name = "txtfwh_model_message_id_hyxf"
        Me.txtfwh_model_message_id_hyxf.Size = New System.Drawing.Size(383, 21)
        Me.txtfwh_model_message_id_hyxf.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(58, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(197, 12)
        Me.Label5.TabIndex = 725
        Me.Label5.Text = "会员消费扣款--推送的模板消息ID："
        '
        'txtfwh_model_message_id_hyjfchg
        '
        Me.txtfwh_model_message_id_hyjfchg.Location = New System.Drawing.Point(263, 242)
        Me.txtfwh_model_message_id_hyjfchg.Name = "txtfwh_model_message_id_hyjfchg"
        Me.txtfwh_model_message_id_hyjfchg.Size = New System.Drawing.Size(383, 21)
        Me.txtfwh_model_message_id_hyjfchg.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(58, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(197, 12)
        Me.Label6.TabIndex = 727
        Me.Label6.Text = "会员积分变更--推送的模板消息ID："
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 42)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1328, 44)
        Me.Pan_btn.TabIndex = 729
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(1324, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(147, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(68, 30)
        Me.Btnclose.TabIndex = 2
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(79, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(68, 30)
        Me.BtnHelp.TabIndex = 1
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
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
        Me.btnsave.Text = "保 存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(16, 396)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(359, 12)
        Me.Label7.TabIndex = 730
        Me.Label7.Text = "2、可以在公众号里注册新会员、也可以将已有的会员卡号绑定微信"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(16, 373)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(179, 12)
        Me.Label8.TabIndex = 731
        Me.Label8.Text = "1、会员需要先关注商家的公众号"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(16, 419)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(407, 12)
        Me.Label9.TabIndex = 732
        Me.Label9.Text = "3、会员的消费、充值、积分变化 ：会员会收到商家公众号推送的消息提醒 "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(16, 463)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(353, 12)
        Me.Label10.TabIndex = 733
        Me.Label10.Text = "4、会员可以发送指令，查询余额、积分，查询消费情况 等。。。"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(29, 437)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(413, 12)
        Me.Label11.TabIndex = 734
        Me.Label11.Text = "【注：只有会员绑定了微信或是在公众号里注册的会员，才会收到推送消息】"
        '
        'txtfwh_id
        '
        Me.txtfwh_id.Location = New System.Drawing.Point(263, 114)
        Me.txtfwh_id.Name = "txtfwh_id"
        Me.txtfwh_id.Size = New System.Drawing.Size(383, 21)
        Me.txtfwh_id.TabIndex = 0
        '
        'Cmbfwh_newaddhy_default_lbmc
        '
        Me.Cmbfwh_newaddhy_default_lbmc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbfwh_newaddhy_default_lbmc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbfwh_newaddhy_default_lbmc.FormattingEnabled = True
        Me.Cmbfwh_newaddhy_default_lbmc.Location = New System.Drawing.Point(263, 291)
        Me.Cmbfwh_newaddhy_default_lbmc.Name = "Cmbfwh_newaddhy_default_lbmc"
        Me.Cmbfwh_newaddhy_default_lbmc.Size = New System.Drawing.Size(212, 20)
        Me.Cmbfwh_newaddhy_default_lbmc.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 299)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(239, 12)
        Me.Label12.TabIndex = 735
        Me.Label12.Text = "在公众号里自助注册新会员的默认会员类别:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(970, 267)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(322, 21)
        Me.TextBox2.TabIndex = 737
        Me.TextBox2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(767, 276)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(197, 12)
        Me.Label3.TabIndex = 740
        Me.Label3.Text = "订单取消通知--推送的模板消息ID："
        Me.Label3.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(970, 240)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(322, 21)
        Me.TextBox3.TabIndex = 736
        Me.TextBox3.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(743, 249)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(221, 12)
        Me.Label13.TabIndex = 739
        Me.Label13.Text = "订单支付成功通知--推送的模板消息ID："
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(686, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(305, 12)
        Me.Label14.TabIndex = 742
        Me.Label14.Text = "微商城--将业务及进度的消息推送到指定的微信号："
        Me.Label14.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(686, 373)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(293, 12)
        Me.Label15.TabIndex = 744
        Me.Label15.Text = "1.需要获取到接收消息的手机微信对应公众号的OPENID"
        Me.Label15.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(686, 439)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(347, 12)
        Me.Label16.TabIndex = 743
        Me.Label16.Text = "2、微信公众号--安全中心--IP白名单, 添加服务器主机的IP地址"
        Me.Label16.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(686, 456)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(299, 12)
        Me.Label22.TabIndex = 750
        Me.Label22.Text = "2、微信公众号--开发--基本配置--服务器配置(已启用)"
        Me.Label22.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(706, 472)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(413, 12)
        Me.Label23.TabIndex = 751
        Me.Label23.Text = "服务器地址(URL):  https://www.softvendor.example/wsctest/hysale_message.ashx"
        Me.Label23.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(706, 489)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(149, 12)
        Me.Label24.TabIndex = 752
        Me.Label24.Text = "令牌(Token):  <TOKEN>"
        Me.Label24.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(699, 409)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(629, 12)
        Me.Label25.TabIndex = 753
        Me.Label25.Text = "添加需要接收消息的手机微信为会员并 BD#手机号  进行绑定.,目的是为了获取到接收手机的微信对应公众号的openid"
        Me.Label25.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(699, 392)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(311, 12)
        Me.Label26.TabIndex = 754
        Me.Label26.Text = "如果客户不开通会员消费推送的付费功能,则临时开通一下"
        Me.Label26.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(970, 213)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(322, 21)
        Me.TextBox4.TabIndex = 758
        Me.TextBox4.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(719, 222)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(245, 12)
        Me.Label28.TabIndex = 761
        Me.Label28.Text = "有新订单创建成功通知--推送的模板消息ID："
        Me.Label28.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(764, 173)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(215, 21)
        Me.TextBox5.TabIndex = 757
        Me.TextBox5.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(764, 146)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(215, 21)
        Me.TextBox6.TabIndex = 756
        Me.TextBox6.Visible = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(739, 154)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(17, 12)
        Me.Label30.TabIndex = 759
        Me.Label30.Text = "1."
        Me.Label30.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(739, 181)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(17, 12)
        Me.Label31.TabIndex = 762
        Me.Label31.Text = "2."
        Me.Label31.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(719, 126)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(305, 12)
        Me.Label32.TabIndex = 763
        Me.Label32.Text = "接收消息的OpenID (最多可以2个微信接收到推送的消息)"
        Me.Label32.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(970, 294)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(322, 21)
        Me.TextBox1.TabIndex = 764
        Me.TextBox1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(743, 303)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 12)
        Me.Label2.TabIndex = 765
        Me.Label2.Text = "有新客服消息通知--推送的模板消息ID："
        Me.Label2.Visible = False
        '
        'txtfwh_model_message_id_hytk
        '
        Me.txtfwh_model_message_id_hytk.Location = New System.Drawing.Point(263, 214)
        Me.txtfwh_model_message_id_hytk.Name = "txtfwh_model_message_id_hytk"
        Me.txtfwh_model_message_id_hytk.Size = New System.Drawing.Size(383, 21)
        Me.txtfwh_model_message_id_hytk.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(82, 221)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(173, 12)
        Me.Label17.TabIndex = 767
        Me.Label17.Text = "会员退款--推送的模板消息ID："
        '
        'frmfwh_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(688, 519)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtfwh_model_message_id_hytk)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Cmbfwh_newaddhy_default_lbmc)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.txtfwh_model_message_id_hyjfchg)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtfwh_model_message_id_hyxf)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtfwh_model_message_id_hycz)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtfwh_id)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "frmfwh_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员--微信公众号(服务号)的消息推送及自助查询"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtfwh_model_message_id_hycz As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtfwh_model_message_id_hyxf As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtfwh_model_message_id_hyjfchg As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtfwh_id As System.Windows.Forms.TextBox
    Friend WithEvents Cmbfwh_newaddhy_default_lbmc As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtfwh_model_message_id_hytk As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
