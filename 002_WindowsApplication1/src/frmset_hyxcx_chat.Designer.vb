<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_chat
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmset_hyxcx_chat))
        Me.txtinput = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.nudauto = New System.Windows.Forms.NumericUpDown()
        Me.chkauto = New System.Windows.Forms.CheckBox()
        Me.btnlook_order = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pickh = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pickf = New System.Windows.Forms.PictureBox()
        Me.lbcur_hykh = New System.Windows.Forms.Label()
        Me.btnsendtext = New System.Windows.Forms.Button()
        Me.btnup = New System.Windows.Forms.Button()
        Me.btnsendimage = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Buttonspup = New System.Windows.Forms.Button()
        Me.Buttonspend = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.pantalk = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DGVkhlist = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnselect_hy = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PanTv = New System.Windows.Forms.Panel()
        Me.btnreload = New System.Windows.Forms.Button()
        Me.btnsendsp = New System.Windows.Forms.Button()
        Me.UC_imglist_save = New WindowsApplication1.UC_imglist()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.nudauto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.DGVkhlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PanTv.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtinput
        '
        Me.txtinput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtinput.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtinput.Location = New System.Drawing.Point(5, 5)
        Me.txtinput.MaxLength = 500
        Me.txtinput.Name = "txtinput"
        Me.txtinput.Size = New System.Drawing.Size(331, 30)
        Me.txtinput.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Buttonspup)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Buttonspend)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(941, 47)
        Me.Panel1.TabIndex = 728
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.UC_imglist_save)
        Me.Panel8.Controls.Add(Me.LBmain)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(124, 47)
        Me.Panel8.TabIndex = 6
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(51, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "客服"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel9)
        Me.Panel2.Controls.Add(Me.btnlook_order)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.pickh)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.pickf)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 561)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(375, 113)
        Me.Panel2.TabIndex = 5
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.btnreload)
        Me.Panel9.Controls.Add(Me.nudauto)
        Me.Panel9.Controls.Add(Me.chkauto)
        Me.Panel9.Location = New System.Drawing.Point(115, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(254, 39)
        Me.Panel9.TabIndex = 11
        '
        'nudauto
        '
        Me.nudauto.Location = New System.Drawing.Point(137, 10)
        Me.nudauto.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudauto.Name = "nudauto"
        Me.nudauto.Size = New System.Drawing.Size(56, 21)
        Me.nudauto.TabIndex = 1
        Me.nudauto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudauto.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'chkauto
        '
        Me.chkauto.AutoSize = True
        Me.chkauto.Location = New System.Drawing.Point(7, 15)
        Me.chkauto.Name = "chkauto"
        Me.chkauto.Size = New System.Drawing.Size(126, 16)
        Me.chkauto.TabIndex = 0
        Me.chkauto.Text = "自动刷新,频率(秒)"
        Me.chkauto.UseVisualStyleBackColor = True
        '
        'btnlook_order
        '
        Me.btnlook_order.Location = New System.Drawing.Point(7, 6)
        Me.btnlook_order.Name = "btnlook_order"
        Me.btnlook_order.Size = New System.Drawing.Size(98, 36)
        Me.btnlook_order.TabIndex = 9
        Me.btnlook_order.Text = "查看客户订单"
        Me.btnlook_order.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label4.Location = New System.Drawing.Point(16, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "这是客户图标："
        '
        'pickh
        '
        Me.pickh.Location = New System.Drawing.Point(111, 61)
        Me.pickh.Name = "pickh"
        Me.pickh.Size = New System.Drawing.Size(41, 37)
        Me.pickh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pickh.TabIndex = 7
        Me.pickh.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(190, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "这是客服图标："
        '
        'pickf
        '
        Me.pickf.Location = New System.Drawing.Point(285, 61)
        Me.pickf.Name = "pickf"
        Me.pickf.Size = New System.Drawing.Size(41, 37)
        Me.pickf.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pickf.TabIndex = 5
        Me.pickf.TabStop = False
        '
        'lbcur_hykh
        '
        Me.lbcur_hykh.AutoSize = True
        Me.lbcur_hykh.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcur_hykh.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbcur_hykh.Location = New System.Drawing.Point(79, 15)
        Me.lbcur_hykh.Name = "lbcur_hykh"
        Me.lbcur_hykh.Size = New System.Drawing.Size(49, 14)
        Me.lbcur_hykh.TabIndex = 3
        Me.lbcur_hykh.Text = "openid"
        '
        'btnsendtext
        '
        Me.btnsendtext.AutoSize = True
        Me.btnsendtext.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnsendtext.Location = New System.Drawing.Point(336, 5)
        Me.btnsendtext.Name = "btnsendtext"
        Me.btnsendtext.Size = New System.Drawing.Size(73, 30)
        Me.btnsendtext.TabIndex = 0
        Me.btnsendtext.Text = "发送文字"
        Me.btnsendtext.UseVisualStyleBackColor = True
        '
        'btnup
        '
        Me.btnup.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnup.ForeColor = System.Drawing.Color.Blue
        Me.btnup.Location = New System.Drawing.Point(423, 0)
        Me.btnup.Name = "btnup"
        Me.btnup.Size = New System.Drawing.Size(137, 38)
        Me.btnup.TabIndex = 5
        Me.btnup.Text = "F5 显示更多消息"
        Me.btnup.UseVisualStyleBackColor = True
        '
        'btnsendimage
        '
        Me.btnsendimage.AutoSize = True
        Me.btnsendimage.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnsendimage.Location = New System.Drawing.Point(409, 5)
        Me.btnsendimage.Name = "btnsendimage"
        Me.btnsendimage.Size = New System.Drawing.Size(73, 30)
        Me.btnsendimage.TabIndex = 2
        Me.btnsendimage.Text = "发送图片"
        Me.btnsendimage.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "聊天对象："
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtinput)
        Me.Panel6.Controls.Add(Me.btnsendtext)
        Me.Panel6.Controls.Add(Me.btnsendimage)
        Me.Panel6.Controls.Add(Me.btnsendsp)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 629)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Padding = New System.Windows.Forms.Padding(5, 5, 5, 10)
        Me.Panel6.Size = New System.Drawing.Size(560, 45)
        Me.Panel6.TabIndex = 724
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.pantalk)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(381, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(560, 674)
        Me.Panel3.TabIndex = 730
        '
        'Buttonspup
        '
        Me.Buttonspup.Location = New System.Drawing.Point(768, 12)
        Me.Buttonspup.Name = "Buttonspup"
        Me.Buttonspup.Size = New System.Drawing.Size(112, 26)
        Me.Buttonspup.TabIndex = 732
        Me.Buttonspup.Text = "Button1_sp_up"
        Me.Buttonspup.UseVisualStyleBackColor = True
        Me.Buttonspup.Visible = False
        '
        'Buttonspend
        '
        Me.Buttonspend.Location = New System.Drawing.Point(717, 12)
        Me.Buttonspend.Name = "Buttonspend"
        Me.Buttonspend.Size = New System.Drawing.Size(112, 26)
        Me.Buttonspend.TabIndex = 731
        Me.Buttonspend.Text = "Button1_sp_end"
        Me.Buttonspend.UseVisualStyleBackColor = True
        Me.Buttonspend.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(629, 12)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(112, 26)
        Me.Button4.TabIndex = 730
        Me.Button4.Text = "Button1_pic_up"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(511, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 26)
        Me.Button3.TabIndex = 729
        Me.Button3.Text = "Button1_pic_end"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(375, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 26)
        Me.Button2.TabIndex = 728
        Me.Button2.Text = "Button1_up"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(257, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 26)
        Me.Button1.TabIndex = 727
        Me.Button1.Text = "Button1_end"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'pantalk
        '
        Me.pantalk.AutoScroll = True
        Me.pantalk.BackColor = System.Drawing.Color.White
        Me.pantalk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pantalk.Location = New System.Drawing.Point(0, 38)
        Me.pantalk.Name = "pantalk"
        Me.pantalk.Size = New System.Drawing.Size(560, 591)
        Me.pantalk.TabIndex = 726
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnup)
        Me.Panel5.Controls.Add(Me.lbcur_hykh)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(560, 38)
        Me.Panel5.TabIndex = 723
        '
        'DGVkhlist
        '
        Me.DGVkhlist.AllowDrop = True
        Me.DGVkhlist.AllowUserToAddRows = False
        Me.DGVkhlist.AllowUserToDeleteRows = False
        Me.DGVkhlist.AllowUserToOrderColumns = True
        Me.DGVkhlist.AllowUserToResizeRows = False
        Me.DGVkhlist.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGVkhlist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVkhlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVkhlist.Location = New System.Drawing.Point(0, 38)
        Me.DGVkhlist.Name = "DGVkhlist"
        Me.DGVkhlist.ReadOnly = True
        Me.DGVkhlist.RowTemplate.Height = 23
        Me.DGVkhlist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVkhlist.Size = New System.Drawing.Size(375, 523)
        Me.DGVkhlist.TabIndex = 721
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.btnselect_hy)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(375, 38)
        Me.Panel4.TabIndex = 722
        '
        'btnselect_hy
        '
        Me.btnselect_hy.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnselect_hy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnselect_hy.ForeColor = System.Drawing.Color.Blue
        Me.btnselect_hy.Location = New System.Drawing.Point(238, 0)
        Me.btnselect_hy.Name = "btnselect_hy"
        Me.btnselect_hy.Size = New System.Drawing.Size(137, 38)
        Me.btnselect_hy.TabIndex = 6
        Me.btnselect_hy.Text = "F2 选择会员"
        Me.btnselect_hy.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "会员列表："
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Panel3)
        Me.Panel7.Controls.Add(Me.Splitter1)
        Me.Panel7.Controls.Add(Me.PanTv)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 47)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(941, 674)
        Me.Panel7.TabIndex = 731
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(375, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(6, 674)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'PanTv
        '
        Me.PanTv.Controls.Add(Me.DGVkhlist)
        Me.PanTv.Controls.Add(Me.Panel2)
        Me.PanTv.Controls.Add(Me.Panel4)
        Me.PanTv.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanTv.Location = New System.Drawing.Point(0, 0)
        Me.PanTv.Name = "PanTv"
        Me.PanTv.Size = New System.Drawing.Size(375, 674)
        Me.PanTv.TabIndex = 3
        '
        'btnreload
        '
        Me.btnreload.Location = New System.Drawing.Point(200, 2)
        Me.btnreload.Name = "btnreload"
        Me.btnreload.Size = New System.Drawing.Size(52, 33)
        Me.btnreload.TabIndex = 10
        Me.btnreload.Text = "刷新"
        Me.btnreload.UseVisualStyleBackColor = True
        '
        'btnsendsp
        '
        Me.btnsendsp.AutoSize = True
        Me.btnsendsp.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnsendsp.Location = New System.Drawing.Point(482, 5)
        Me.btnsendsp.Name = "btnsendsp"
        Me.btnsendsp.Size = New System.Drawing.Size(73, 30)
        Me.btnsendsp.TabIndex = 3
        Me.btnsendsp.Text = "发送商品"
        Me.btnsendsp.UseVisualStyleBackColor = True
        '
        'UC_imglist_save
        '
        Me.UC_imglist_save.Location = New System.Drawing.Point(76, 23)
        Me.UC_imglist_save.Max_pic_num = 1
        Me.UC_imglist_save.Name = "UC_imglist_save"
        Me.UC_imglist_save.Only_look_flag = False
        Me.UC_imglist_save.Size = New System.Drawing.Size(34, 18)
        Me.UC_imglist_save.TabIndex = 4
        Me.UC_imglist_save.Visible = False
        '
        'frmset_hyxcx_chat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(941, 721)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmset_hyxcx_chat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "客服"
        Me.Panel1.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.nudauto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.DGVkhlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.PanTv.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtinput As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnsendtext As System.Windows.Forms.Button
    Friend WithEvents btnup As System.Windows.Forms.Button
    Friend WithEvents btnsendimage As System.Windows.Forms.Button
    Friend WithEvents lbcur_hykh As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DGVkhlist As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents UC_imglist_save As WindowsApplication1.UC_imglist
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PanTv As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pickh As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pickf As System.Windows.Forms.PictureBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnselect_hy As System.Windows.Forms.Button
    Friend WithEvents btnlook_order As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents nudauto As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkauto As System.Windows.Forms.CheckBox
    Friend WithEvents pantalk As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Buttonspup As System.Windows.Forms.Button
    Friend WithEvents Buttonspend As System.Windows.Forms.Button
    Friend WithEvents btnreload As System.Windows.Forms.Button
    Friend WithEvents btnsendsp As System.Windows.Forms.Button
End Class
