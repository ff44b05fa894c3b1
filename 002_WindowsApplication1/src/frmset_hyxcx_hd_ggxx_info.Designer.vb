<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_hd_ggxx_info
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtmc = New System.Windows.Forms.TextBox
        Me.lbsoubh = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtp_start_rqsj = New System.Windows.Forms.DateTimePicker
        Me.dtp_end_rqsj = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.rtbremark = New System.Windows.Forms.RichTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btnclose = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.chkdisp_flag = New System.Windows.Forms.CheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbpageurl = New System.Windows.Forms.ComboBox
        Me.optItem_click_openmode_splist = New System.Windows.Forms.RadioButton
        Me.optItem_click_openmode_pageurl = New System.Windows.Forms.RadioButton
        Me.optItem_click_openmode_info = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btndgv_looksp = New System.Windows.Forms.Button
        Me.btndgv_cls = New System.Windows.Forms.Button
        Me.btndgv_del = New System.Windows.Forms.Button
        Me.btndgv_add = New System.Windows.Forms.Button
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.BtnPrn = New System.Windows.Forms.Button
        Me.btndgv_move_top = New System.Windows.Forms.Button
        Me.btndgv_move_up = New System.Windows.Forms.Button
        Me.btndgv_move_down = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panremark = New System.Windows.Forms.Panel
        Me.panimage = New System.Windows.Forms.Panel
        Me.rtbpicremark = New System.Windows.Forms.RichTextBox
        Me.UC_imglist1 = New UC_imglist
        Me.panopenmode = New System.Windows.Forms.Panel
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panremark.SuspendLayout()
        Me.panimage.SuspendLayout()
        Me.panopenmode.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "项目名称:"
        '
        'txtmc
        '
        Me.txtmc.Location = New System.Drawing.Point(135, 35)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(438, 21)
        Me.txtmc.TabIndex = 1
        '
        'lbsoubh
        '
        Me.lbsoubh.AutoSize = True
        Me.lbsoubh.Location = New System.Drawing.Point(469, 14)
        Me.lbsoubh.Name = "lbsoubh"
        Me.lbsoubh.Size = New System.Drawing.Size(41, 12)
        Me.lbsoubh.TabIndex = 42
        Me.lbsoubh.Text = "原编号"
        Me.lbsoubh.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(57, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "活动详情:"
        '
        'dtp_start_rqsj
        '
        Me.dtp_start_rqsj.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtp_start_rqsj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_start_rqsj.Location = New System.Drawing.Point(135, 67)
        Me.dtp_start_rqsj.Name = "dtp_start_rqsj"
        Me.dtp_start_rqsj.Size = New System.Drawing.Size(170, 21)
        Me.dtp_start_rqsj.TabIndex = 2
        '
        'dtp_end_rqsj
        '
        Me.dtp_end_rqsj.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtp_end_rqsj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_end_rqsj.Location = New System.Drawing.Point(403, 67)
        Me.dtp_end_rqsj.Name = "dtp_end_rqsj"
        Me.dtp_end_rqsj.Size = New System.Drawing.Size(170, 21)
        Me.dtp_end_rqsj.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(336, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 664
        Me.Label3.Text = "终止日期:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.Location = New System.Drawing.Point(57, 71)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 12)
        Me.Label29.TabIndex = 663
        Me.Label29.Text = "起始日期:"
        '
        'rtbremark
        '
        Me.rtbremark.Location = New System.Drawing.Point(135, 5)
        Me.rtbremark.MaxLength = 500
        Me.rtbremark.Name = "rtbremark"
        Me.rtbremark.Size = New System.Drawing.Size(544, 70)
        Me.rtbremark.TabIndex = 4
        Me.rtbremark.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(57, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 12)
        Me.Label4.TabIndex = 667
        Me.Label4.Text = "活动图片:"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(929, 44)
        Me.Panel6.TabIndex = 668
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnclose)
        Me.Panel7.Controls.Add(Me.btnsave)
        Me.Panel7.Controls.Add(Me.lbsoubh)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel7.Size = New System.Drawing.Size(649, 40)
        Me.Panel7.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(79, 4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 32)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(4, 4)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 32)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'chkdisp_flag
        '
        Me.chkdisp_flag.AutoSize = True
        Me.chkdisp_flag.Checked = True
        Me.chkdisp_flag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkdisp_flag.ForeColor = System.Drawing.Color.Red
        Me.chkdisp_flag.Location = New System.Drawing.Point(135, 11)
        Me.chkdisp_flag.Name = "chkdisp_flag"
        Me.chkdisp_flag.Size = New System.Drawing.Size(96, 16)
        Me.chkdisp_flag.TabIndex = 0
        Me.chkdisp_flag.Text = "发布到小程序"
        Me.chkdisp_flag.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkdisp_flag)
        Me.Panel2.Controls.Add(Me.dtp_start_rqsj)
        Me.Panel2.Controls.Add(Me.dtp_end_rqsj)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.txtmc)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(929, 92)
        Me.Panel2.TabIndex = 670
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(232, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(389, 12)
        Me.Label9.TabIndex = 682
        Me.Label9.Text = "页面是商城里已有的功能页面，如：点击跳转到商城的【领券中心】页面"
        '
        'cmbpageurl
        '
        Me.cmbpageurl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbpageurl.FormattingEnabled = True
        Me.cmbpageurl.Location = New System.Drawing.Point(150, 57)
        Me.cmbpageurl.Name = "cmbpageurl"
        Me.cmbpageurl.Size = New System.Drawing.Size(269, 20)
        Me.cmbpageurl.TabIndex = 8
        '
        'optItem_click_openmode_splist
        '
        Me.optItem_click_openmode_splist.AutoSize = True
        Me.optItem_click_openmode_splist.Location = New System.Drawing.Point(131, 86)
        Me.optItem_click_openmode_splist.Name = "optItem_click_openmode_splist"
        Me.optItem_click_openmode_splist.Size = New System.Drawing.Size(95, 16)
        Me.optItem_click_openmode_splist.TabIndex = 9
        Me.optItem_click_openmode_splist.TabStop = True
        Me.optItem_click_openmode_splist.Text = "活动商品列表"
        Me.optItem_click_openmode_splist.UseVisualStyleBackColor = True
        '
        'optItem_click_openmode_pageurl
        '
        Me.optItem_click_openmode_pageurl.AutoSize = True
        Me.optItem_click_openmode_pageurl.Location = New System.Drawing.Point(131, 35)
        Me.optItem_click_openmode_pageurl.Name = "optItem_click_openmode_pageurl"
        Me.optItem_click_openmode_pageurl.Size = New System.Drawing.Size(95, 16)
        Me.optItem_click_openmode_pageurl.TabIndex = 7
        Me.optItem_click_openmode_pageurl.TabStop = True
        Me.optItem_click_openmode_pageurl.Text = "打开指定页面"
        Me.optItem_click_openmode_pageurl.UseVisualStyleBackColor = True
        '
        'optItem_click_openmode_info
        '
        Me.optItem_click_openmode_info.AutoSize = True
        Me.optItem_click_openmode_info.Location = New System.Drawing.Point(131, 8)
        Me.optItem_click_openmode_info.Name = "optItem_click_openmode_info"
        Me.optItem_click_openmode_info.Size = New System.Drawing.Size(95, 16)
        Me.optItem_click_openmode_info.TabIndex = 6
        Me.optItem_click_openmode_info.TabStop = True
        Me.optItem_click_openmode_info.Text = "显示活动详情"
        Me.optItem_click_openmode_info.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 12)
        Me.Label8.TabIndex = 677
        Me.Label8.Text = "项目点击打开方式:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(232, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(317, 12)
        Me.Label7.TabIndex = 676
        Me.Label7.Text = "例如：【清仓商品】，【新品展示】，显示指定的商品清单"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(232, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(299, 12)
        Me.Label6.TabIndex = 675
        Me.Label6.Text = "例如：活动是【10.1进店有礼】 ，这种宣传性广告信息"
        '
        'btndgv_looksp
        '
        Me.btndgv_looksp.AutoSize = True
        Me.btndgv_looksp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_looksp.Location = New System.Drawing.Point(72, 0)
        Me.btndgv_looksp.Name = "btndgv_looksp"
        Me.btndgv_looksp.Size = New System.Drawing.Size(72, 37)
        Me.btndgv_looksp.TabIndex = 1
        Me.btndgv_looksp.Text = "查看商品"
        Me.btndgv_looksp.UseVisualStyleBackColor = True
        '
        'btndgv_cls
        '
        Me.btndgv_cls.AutoSize = True
        Me.btndgv_cls.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_cls.Location = New System.Drawing.Point(216, 0)
        Me.btndgv_cls.Name = "btndgv_cls"
        Me.btndgv_cls.Size = New System.Drawing.Size(72, 37)
        Me.btndgv_cls.TabIndex = 3
        Me.btndgv_cls.Text = "清空表格"
        Me.btndgv_cls.UseVisualStyleBackColor = True
        '
        'btndgv_del
        '
        Me.btndgv_del.AutoSize = True
        Me.btndgv_del.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_del.Location = New System.Drawing.Point(144, 0)
        Me.btndgv_del.Name = "btndgv_del"
        Me.btndgv_del.Size = New System.Drawing.Size(72, 37)
        Me.btndgv_del.TabIndex = 2
        Me.btndgv_del.Text = "移除商品"
        Me.btndgv_del.UseVisualStyleBackColor = True
        '
        'btndgv_add
        '
        Me.btndgv_add.AutoSize = True
        Me.btndgv_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_add.Location = New System.Drawing.Point(0, 0)
        Me.btndgv_add.Name = "btndgv_add"
        Me.btndgv_add.Size = New System.Drawing.Size(72, 37)
        Me.btndgv_add.TabIndex = 0
        Me.btndgv_add.Text = "添加商品"
        Me.btndgv_add.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(147, 37)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(777, 195)
        Me.DGV.TabIndex = 671
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DGV)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 496)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.Panel3.Size = New System.Drawing.Size(929, 237)
        Me.Panel3.TabIndex = 671
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.BtnPrn)
        Me.Panel5.Controls.Add(Me.btndgv_move_top)
        Me.Panel5.Controls.Add(Me.btndgv_move_up)
        Me.Panel5.Controls.Add(Me.btndgv_move_down)
        Me.Panel5.Controls.Add(Me.btndgv_cls)
        Me.Panel5.Controls.Add(Me.btndgv_del)
        Me.Panel5.Controls.Add(Me.btndgv_looksp)
        Me.Panel5.Controls.Add(Me.btndgv_add)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(147, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(777, 37)
        Me.Panel5.TabIndex = 1
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(492, 0)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 37)
        Me.BtnPrn.TabIndex = 7
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btndgv_move_top
        '
        Me.btndgv_move_top.AutoSize = True
        Me.btndgv_move_top.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_move_top.Location = New System.Drawing.Point(424, 0)
        Me.btndgv_move_top.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_top.Name = "btndgv_move_top"
        Me.btndgv_move_top.Size = New System.Drawing.Size(68, 37)
        Me.btndgv_move_top.TabIndex = 6
        Me.btndgv_move_top.Text = "&T 置顶行"
        Me.btndgv_move_top.UseVisualStyleBackColor = True
        '
        'btndgv_move_up
        '
        Me.btndgv_move_up.AutoSize = True
        Me.btndgv_move_up.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_move_up.Location = New System.Drawing.Point(356, 0)
        Me.btndgv_move_up.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_up.Name = "btndgv_move_up"
        Me.btndgv_move_up.Size = New System.Drawing.Size(68, 37)
        Me.btndgv_move_up.TabIndex = 5
        Me.btndgv_move_up.Text = "&U 上移"
        Me.btndgv_move_up.UseVisualStyleBackColor = True
        '
        'btndgv_move_down
        '
        Me.btndgv_move_down.AutoSize = True
        Me.btndgv_move_down.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_move_down.Location = New System.Drawing.Point(288, 0)
        Me.btndgv_move_down.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_down.Name = "btndgv_move_down"
        Me.btndgv_move_down.Size = New System.Drawing.Size(68, 37)
        Me.btndgv_move_down.TabIndex = 4
        Me.btndgv_move_down.Text = "&B 下移"
        Me.btndgv_move_down.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(147, 232)
        Me.Panel4.TabIndex = 0
        '
        'Panremark
        '
        Me.Panremark.Controls.Add(Me.rtbremark)
        Me.Panremark.Controls.Add(Me.Label2)
        Me.Panremark.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panremark.Location = New System.Drawing.Point(0, 136)
        Me.Panremark.Name = "Panremark"
        Me.Panremark.Size = New System.Drawing.Size(929, 82)
        Me.Panremark.TabIndex = 672
        '
        'panimage
        '
        Me.panimage.Controls.Add(Me.rtbpicremark)
        Me.panimage.Controls.Add(Me.Label4)
        Me.panimage.Controls.Add(Me.UC_imglist1)
        Me.panimage.Dock = System.Windows.Forms.DockStyle.Top
        Me.panimage.Location = New System.Drawing.Point(0, 218)
        Me.panimage.Name = "panimage"
        Me.panimage.Size = New System.Drawing.Size(929, 169)
        Me.panimage.TabIndex = 673
        '
        'rtbpicremark
        '
        Me.rtbpicremark.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbpicremark.Enabled = False
        Me.rtbpicremark.Location = New System.Drawing.Point(685, 3)
        Me.rtbpicremark.Name = "rtbpicremark"
        Me.rtbpicremark.Size = New System.Drawing.Size(235, 156)
        Me.rtbpicremark.TabIndex = 669
        Me.rtbpicremark.Text = "第一张图是作为此功能的图标显示用." & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "打开方式【显示活动详情】：才需要多张图，用" & _
            "来在活动详情页面展示。" & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "其它的打开方式只要一张图就可以了。 "
        '
        'UC_imglist1
        '
        Me.UC_imglist1.Location = New System.Drawing.Point(135, 3)
        Me.UC_imglist1.Max_pic_num = 1
        Me.UC_imglist1.Name = "UC_imglist1"
        Me.UC_imglist1.Only_look_flag = False
        Me.UC_imglist1.Size = New System.Drawing.Size(544, 159)
        Me.UC_imglist1.TabIndex = 5
        '
        'panopenmode
        '
        Me.panopenmode.Controls.Add(Me.Label9)
        Me.panopenmode.Controls.Add(Me.Label8)
        Me.panopenmode.Controls.Add(Me.cmbpageurl)
        Me.panopenmode.Controls.Add(Me.Label7)
        Me.panopenmode.Controls.Add(Me.optItem_click_openmode_splist)
        Me.panopenmode.Controls.Add(Me.Label6)
        Me.panopenmode.Controls.Add(Me.optItem_click_openmode_pageurl)
        Me.panopenmode.Controls.Add(Me.optItem_click_openmode_info)
        Me.panopenmode.Dock = System.Windows.Forms.DockStyle.Top
        Me.panopenmode.Location = New System.Drawing.Point(0, 387)
        Me.panopenmode.Name = "panopenmode"
        Me.panopenmode.Size = New System.Drawing.Size(929, 109)
        Me.panopenmode.TabIndex = 674
        '
        'frmset_hyxcx_hd_ggxx_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(929, 733)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.panopenmode)
        Me.Controls.Add(Me.panimage)
        Me.Controls.Add(Me.Panremark)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel6)
        Me.Name = "frmset_hyxcx_hd_ggxx_info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "信息详情"
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panremark.ResumeLayout(False)
        Me.Panremark.PerformLayout()
        Me.panimage.ResumeLayout(False)
        Me.panimage.PerformLayout()
        Me.panopenmode.ResumeLayout(False)
        Me.panopenmode.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents lbsoubh As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_start_rqsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp_end_rqsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents rtbremark As System.Windows.Forms.RichTextBox
    Friend WithEvents UC_imglist1 As UC_imglist
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents chkdisp_flag As System.Windows.Forms.CheckBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btndgv_looksp As System.Windows.Forms.Button
    Friend WithEvents btndgv_cls As System.Windows.Forms.Button
    Friend WithEvents btndgv_del As System.Windows.Forms.Button
    Friend WithEvents btndgv_add As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents optItem_click_openmode_splist As System.Windows.Forms.RadioButton
    Friend WithEvents optItem_click_openmode_pageurl As System.Windows.Forms.RadioButton
    Friend WithEvents optItem_click_openmode_info As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbpageurl As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Panremark As System.Windows.Forms.Panel
    Friend WithEvents panimage As System.Windows.Forms.Panel
    Friend WithEvents panopenmode As System.Windows.Forms.Panel
    Friend WithEvents btndgv_move_up As System.Windows.Forms.Button
    Friend WithEvents btndgv_move_down As System.Windows.Forms.Button
    Friend WithEvents rtbpicremark As System.Windows.Forms.RichTextBox
    Friend WithEvents btndgv_move_top As System.Windows.Forms.Button
End Class
