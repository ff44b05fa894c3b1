Partial Class frmmain
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        '
        'UC_Btn_Down_report_zhxs2
        '
        Me.UC_Btn_Down_report_zhxs2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhxs2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhxs2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs2.Location = New System.Drawing.Point(384, 54)
        Me.UC_Btn_Down_report_zhxs2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhxs2.Name = "UC_Btn_Down_report_zhxs2"
        Me.UC_Btn_Down_report_zhxs2.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhxs2.TabIndex = 90
        Me.UC_Btn_Down_report_zhxs2.Text = " 销售报表"
        Me.UC_Btn_Down_report_zhxs2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhxs2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkh2
        '
        Me.UC_Btn_Down_report_zhkh2.AutoSize = True
        Me.UC_Btn_Down_report_zhkh2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkh2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkh2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkh2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkh2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkh2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkh2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh2.Location = New System.Drawing.Point(384, 26)
        Me.UC_Btn_Down_report_zhkh2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkh2.Name = "UC_Btn_Down_report_zhkh2"
        Me.UC_Btn_Down_report_zhkh2.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhkh2.TabIndex = 89
        Me.UC_Btn_Down_report_zhkh2.Text = " 客户报表"
        Me.UC_Btn_Down_report_zhkh2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkh2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkc2
        '
        Me.UC_Btn_Down_report_zhkc2.AutoSize = True
        Me.UC_Btn_Down_report_zhkc2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkc2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkc2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkc2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkc2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkc2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkc2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc2.Location = New System.Drawing.Point(271, 54)
        Me.UC_Btn_Down_report_zhkc2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkc2.Name = "UC_Btn_Down_report_zhkc2"
        Me.UC_Btn_Down_report_zhkc2.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhkc2.TabIndex = 88
        Me.UC_Btn_Down_report_zhkc2.Text = " 库存报表"
        Me.UC_Btn_Down_report_zhkc2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkc2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcx2
        '
        Me.UC_Btn_Down_report_zhcx2.AutoSize = True
        Me.UC_Btn_Down_report_zhcx2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcx2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcx2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcx2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcx2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcx2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcx2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx2.Location = New System.Drawing.Point(271, 26)
        Me.UC_Btn_Down_report_zhcx2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcx2.Name = "UC_Btn_Down_report_zhcx2"
        Me.UC_Btn_Down_report_zhcx2.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhcx2.TabIndex = 87
        Me.UC_Btn_Down_report_zhcx2.Text = " 综合查询"
        Me.UC_Btn_Down_report_zhcx2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcx2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_lshd
        '
        Me.UC_Btn_Down_base_lshd.AutoSize = True
        Me.UC_Btn_Down_base_lshd.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_lshd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_lshd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_lshd.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_lshd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_lshd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_lshd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_lshd.Image = CType(resources.GetObject("UC_Btn_Down_base_lshd.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_lshd.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_lshd.Location = New System.Drawing.Point(140, 26)
        Me.UC_Btn_Down_base_lshd.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_lshd.Name = "UC_Btn_Down_base_lshd"
        Me.UC_Btn_Down_base_lshd.Size = New System.Drawing.Size(117, 24)
        Me.UC_Btn_Down_base_lshd.TabIndex = 50
        Me.UC_Btn_Down_base_lshd.Text = " 零售活动管理"
        Me.UC_Btn_Down_base_lshd.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_lshd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_lshd.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_jsfs
        '
        Me.UC_Btn_Down_base_jsfs.AutoSize = True
        Me.UC_Btn_Down_base_jsfs.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_jsfs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_jsfs.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_jsfs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_jsfs.Image = CType(resources.GetObject("UC_Btn_Down_base_jsfs.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_jsfs.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs.Location = New System.Drawing.Point(140, 82)
        Me.UC_Btn_Down_base_jsfs.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_jsfs.Name = "UC_Btn_Down_base_jsfs"
        Me.UC_Btn_Down_base_jsfs.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_jsfs.TabIndex = 44
        Me.UC_Btn_Down_base_jsfs.Text = " 结算方式"
        Me.UC_Btn_Down_base_jsfs.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_jsfs.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_khxx2
        '
        Me.UC_Btn_Down_base_khxx2.AutoSize = True
        Me.UC_Btn_Down_base_khxx2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_khxx2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_khxx2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_khxx2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_khxx2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_khxx2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_khxx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_khxx2.Image = CType(resources.GetObject("UC_Btn_Down_base_khxx2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_khxx2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_khxx2.Location = New System.Drawing.Point(22, 82)
        Me.UC_Btn_Down_base_khxx2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_khxx2.Name = "UC_Btn_Down_base_khxx2"
        Me.UC_Btn_Down_base_khxx2.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_khxx2.TabIndex = 43
        Me.UC_Btn_Down_base_khxx2.Text = " 客户信息"
        Me.UC_Btn_Down_base_khxx2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_khxx2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_khxx2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_hyxx2
        '
        Me.UC_Btn_Down_base_hyxx2.AutoSize = True
        Me.UC_Btn_Down_base_hyxx2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_hyxx2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_hyxx2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_hyxx2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_hyxx2.Image = CType(resources.GetObject("UC_Btn_Down_base_hyxx2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_hyxx2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_hyxx2.Location = New System.Drawing.Point(22, 54)
        Me.UC_Btn_Down_base_hyxx2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_hyxx2.Name = "UC_Btn_Down_base_hyxx2"
        Me.UC_Btn_Down_base_hyxx2.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_hyxx2.TabIndex = 42
        Me.UC_Btn_Down_base_hyxx2.Text = " 会员信息"
        Me.UC_Btn_Down_base_hyxx2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_hyxx2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_hyxx2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_frmdoc2
        '
        Me.UC_Btn_Down_base_frmdoc2.AutoSize = True
        Me.UC_Btn_Down_base_frmdoc2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_frmdoc2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_frmdoc2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_frmdoc2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_frmdoc2.Image = CType(resources.GetObject("UC_Btn_Down_base_frmdoc2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_frmdoc2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc2.Location = New System.Drawing.Point(22, 26)
        Me.UC_Btn_Down_base_frmdoc2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_frmdoc2.Name = "UC_Btn_Down_base_frmdoc2"
        Me.UC_Btn_Down_base_frmdoc2.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_frmdoc2.TabIndex = 40
        Me.UC_Btn_Down_base_frmdoc2.Text = " 商品档案"
        Me.UC_Btn_Down_base_frmdoc2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_frmdoc2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(22, 10)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 12)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "基础资料:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(268, 10)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 12)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "查询报表:"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(794, 1)
        Me.Panel2.TabIndex = 24
        '
        'PanMid_sale
        '
        Me.PanMid_sale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanMid_sale.Controls.Add(Me.Button4)
        Me.PanMid_sale.Controls.Add(Me.Uc_Btn_Mid_zzsy)
        Me.PanMid_sale.Controls.Add(Me.Button3)
        Me.PanMid_sale.Controls.Add(Me.Button2)
        Me.PanMid_sale.Controls.Add(Me.DateTimePicker1)
        Me.PanMid_sale.Controls.Add(Me.Button1)
        Me.PanMid_sale.Controls.Add(Me.Uc_Btn_Mid_pftk)
        Me.PanMid_sale.Controls.Add(Me.Uc_Btn_Mid_pfxs2)
        Me.PanMid_sale.Controls.Add(Me.Uc_Btn_Mid_xssk)
        Me.PanMid_sale.Controls.Add(Me.Uc_Btn_Mid_qtls2)
        Me.PanMid_sale.Controls.Add(Me.Uc_Btn_Mid_pfth)
        Me.PanMid_sale.Controls.Add(Me.Uc_Btn_Mid_xsys)
        Me.PanMid_sale.Controls.Add(Me.Panel4)
        Me.PanMid_sale.Controls.Add(Me.Label2)
        Me.PanMid_sale.Location = New System.Drawing.Point(247, 147)
        Me.PanMid_sale.Name = "PanMid_sale"
        Me.PanMid_sale.Size = New System.Drawing.Size(794, 543)
        Me.PanMid_sale.TabIndex = 4
        Me.PanMid_sale.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(644, 270)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 33)
        Me.Button4.TabIndex = 29
        Me.Button4.Text = "获取网络时间"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Uc_Btn_Mid_zzsy
        '
        Me.Uc_Btn_Mid_zzsy.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_zzsy.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_zzsy.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_zzsy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_zzsy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_zzsy.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_zzsy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_zzsy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_zzsy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_zzsy.Location = New System.Drawing.Point(497, 51)
        Me.Uc_Btn_Mid_zzsy.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_zzsy.Name = "Uc_Btn_Mid_zzsy"
        Me.Uc_Btn_Mid_zzsy.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_zzsy.TabIndex = 28
        Me.Uc_Btn_Mid_zzsy.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(643, 223)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 30)
        Me.Button3.TabIndex = 27
        Me.Button3.Text = "自助收银"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(641, 170)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 41)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "计算出星期几"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(641, 76)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(104, 21)
        Me.DateTimePicker1.TabIndex = 25
        Me.DateTimePicker1.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(641, 106)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 52)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "阳历计算出农历"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Uc_Btn_Mid_pftk
        '
        Me.Uc_Btn_Mid_pftk.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pftk.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_pftk.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_pftk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_pftk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_pftk.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_pftk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pftk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pftk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_pftk.Location = New System.Drawing.Point(359, 49)
        Me.Uc_Btn_Mid_pftk.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_pftk.Name = "Uc_Btn_Mid_pftk"
        Me.Uc_Btn_Mid_pftk.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_pftk.TabIndex = 23
        Me.Uc_Btn_Mid_pftk.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_pfxs2
        '
        Me.Uc_Btn_Mid_pfxs2.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfxs2.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_pfxs2.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_pfxs2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_pfxs2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_pfxs2.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_pfxs2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfxs2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfxs2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_pfxs2.Location = New System.Drawing.Point(206, 49)
        Me.Uc_Btn_Mid_pfxs2.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_pfxs2.Name = "Uc_Btn_Mid_pfxs2"
        Me.Uc_Btn_Mid_pfxs2.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_pfxs2.TabIndex = 2
        Me.Uc_Btn_Mid_pfxs2.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_xssk
        '
        Me.Uc_Btn_Mid_xssk.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_xssk.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_xssk.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_xssk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_xssk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_xssk.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_xssk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_xssk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_xssk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_xssk.Location = New System.Drawing.Point(359, 168)
        Me.Uc_Btn_Mid_xssk.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_xssk.Name = "Uc_Btn_Mid_xssk"
        Me.Uc_Btn_Mid_xssk.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_xssk.TabIndex = 4
        Me.Uc_Btn_Mid_xssk.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_qtls2
        '
        Me.Uc_Btn_Mid_qtls2.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtls2.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_qtls2.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_qtls2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_qtls2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_qtls2.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_qtls2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtls2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtls2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_qtls2.Location = New System.Drawing.Point(56, 49)
        Me.Uc_Btn_Mid_qtls2.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_qtls2.Name = "Uc_Btn_Mid_qtls2"
        Me.Uc_Btn_Mid_qtls2.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_qtls2.TabIndex = 0
        Me.Uc_Btn_Mid_qtls2.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_pfth
        '
        Me.Uc_Btn_Mid_pfth.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfth.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_pfth.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_pfth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_pfth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_pfth.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_pfth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_pfth.Location = New System.Drawing.Point(206, 168)
        Me.Uc_Btn_Mid_pfth.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_pfth.Name = "Uc_Btn_Mid_pfth"
        Me.Uc_Btn_Mid_pfth.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_pfth.TabIndex = 3
        Me.Uc_Btn_Mid_pfth.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_xsys
        '
        Me.Uc_Btn_Mid_xsys.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_xsys.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_xsys.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_xsys.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_xsys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_xsys.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_xsys.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_xsys.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_xsys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_xsys.Location = New System.Drawing.Point(57, 168)
        Me.Uc_Btn_Mid_xsys.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_xsys.Name = "Uc_Btn_Mid_xsys"
        Me.Uc_Btn_Mid_xsys.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_xsys.TabIndex = 1
        Me.Uc_Btn_Mid_xsys.UseVisualStyleBackColor = False
        '
        'PanMid_cgjh
        '
        Me.PanMid_cgjh.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanMid_cgjh.Controls.Add(Me.Uc_Btn_Mid_jh_bh)
        Me.PanMid_cgjh.Controls.Add(Me.Uc_Btn_Mid_cgtk)
        Me.PanMid_cgjh.Controls.Add(Me.Uc_Btn_Mid_cgyf)
        Me.PanMid_cgjh.Controls.Add(Me.Uc_Btn_Mid_cgth)
        Me.PanMid_cgjh.Controls.Add(Me.Uc_Btn_Mid_cgfk)
        Me.PanMid_cgjh.Controls.Add(Me.Uc_Btn_Mid_cgjh2)
        Me.PanMid_cgjh.Controls.Add(Me.Panel8)
        Me.PanMid_cgjh.Controls.Add(Me.Label9)
        Me.PanMid_cgjh.Location = New System.Drawing.Point(219, 172)
        Me.PanMid_cgjh.Name = "PanMid_cgjh"
        Me.PanMid_cgjh.Size = New System.Drawing.Size(794, 543)
        Me.PanMid_cgjh.TabIndex = 19
        Me.PanMid_cgjh.Visible = False
        '
        'Uc_Btn_Mid_jh_bh
        '
        Me.Uc_Btn_Mid_jh_bh.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jh_bh.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_jh_bh.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_jh_bh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_jh_bh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_jh_bh.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_jh_bh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jh_bh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jh_bh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_jh_bh.Location = New System.Drawing.Point(62, 149)
        Me.Uc_Btn_Mid_jh_bh.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_jh_bh.Name = "Uc_Btn_Mid_jh_bh"
        Me.Uc_Btn_Mid_jh_bh.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_jh_bh.TabIndex = 24
        Me.Uc_Btn_Mid_jh_bh.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_cgtk
        '
        Me.Uc_Btn_Mid_cgtk.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgtk.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_cgtk.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_cgtk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_cgtk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_cgtk.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_cgtk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgtk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgtk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_cgtk.Location = New System.Drawing.Point(378, 30)
        Me.Uc_Btn_Mid_cgtk.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_cgtk.Name = "Uc_Btn_Mid_cgtk"
        Me.Uc_Btn_Mid_cgtk.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_cgtk.TabIndex = 23
        Me.Uc_Btn_Mid_cgtk.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_cgyf
        '
        Me.Uc_Btn_Mid_cgyf.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgyf.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_cgyf.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_cgyf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_cgyf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_cgyf.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_cgyf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgyf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgyf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_cgyf.Location = New System.Drawing.Point(62, 30)
        Me.Uc_Btn_Mid_cgyf.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_cgyf.Name = "Uc_Btn_Mid_cgyf"
        Me.Uc_Btn_Mid_cgyf.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_cgyf.TabIndex = 0
        Me.Uc_Btn_Mid_cgyf.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_cgth
        '
        Me.Uc_Btn_Mid_cgth.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgth.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_cgth.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_cgth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_cgth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_cgth.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_cgth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_cgth.Location = New System.Drawing.Point(220, 150)
        Me.Uc_Btn_Mid_cgth.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_cgth.Name = "Uc_Btn_Mid_cgth"
        Me.Uc_Btn_Mid_cgth.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_cgth.TabIndex = 2
        Me.Uc_Btn_Mid_cgth.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_cgfk
        '
        Me.Uc_Btn_Mid_cgfk.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgfk.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_cgfk.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_cgfk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_cgfk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_cgfk.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_cgfk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgfk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgfk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_cgfk.Location = New System.Drawing.Point(378, 150)
        Me.Uc_Btn_Mid_cgfk.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_cgfk.Name = "Uc_Btn_Mid_cgfk"
        Me.Uc_Btn_Mid_cgfk.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_cgfk.TabIndex = 3
        Me.Uc_Btn_Mid_cgfk.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_cgjh2
        '
        Me.Uc_Btn_Mid_cgjh2.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgjh2.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_cgjh2.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_cgjh2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_cgjh2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_cgjh2.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_cgjh2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgjh2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgjh2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_cgjh2.Location = New System.Drawing.Point(220, 30)
        Me.Uc_Btn_Mid_cgjh2.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_cgjh2.Name = "Uc_Btn_Mid_cgjh2"
        Me.Uc_Btn_Mid_cgjh2.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_cgjh2.TabIndex = 1
        Me.Uc_Btn_Mid_cgjh2.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhcw3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhywy3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhhy3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhcg3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhgys3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhxs3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhkh3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhkc3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_report_zhcx3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_base_storename3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_base_jsfs3)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_base_gyslb)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_base_gysxx2)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_base_splb)
        Me.Panel8.Controls.Add(Me.UC_Btn_Down_base_frmdoc3)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 423)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(794, 120)
        Me.Panel8.TabIndex = 22
        '
        'UC_Btn_Down_report_zhcw3
        '
        Me.UC_Btn_Down_report_zhcw3.AutoSize = True
        Me.UC_Btn_Down_report_zhcw3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcw3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcw3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcw3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcw3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcw3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcw3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw3.Location = New System.Drawing.Point(535, 84)
        Me.UC_Btn_Down_report_zhcw3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcw3.Name = "UC_Btn_Down_report_zhcw3"
        Me.UC_Btn_Down_report_zhcw3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcw3.TabIndex = 77
        Me.UC_Btn_Down_report_zhcw3.Text = " 财务、运营"
        Me.UC_Btn_Down_report_zhcw3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcw3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhywy3
        '
        Me.UC_Btn_Down_report_zhywy3.AutoSize = True
        Me.UC_Btn_Down_report_zhywy3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhywy3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhywy3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhywy3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhywy3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhywy3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhywy3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy3.Location = New System.Drawing.Point(403, 84)
        Me.UC_Btn_Down_report_zhywy3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhywy3.Name = "UC_Btn_Down_report_zhywy3"
        Me.UC_Btn_Down_report_zhywy3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhywy3.TabIndex = 76
        Me.UC_Btn_Down_report_zhywy3.Text = " 业务员报表"
        Me.UC_Btn_Down_report_zhywy3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhywy3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhhy3
        '
        Me.UC_Btn_Down_report_zhhy3.AutoSize = True
        Me.UC_Btn_Down_report_zhhy3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhhy3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhhy3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhhy3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhhy3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhhy3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhhy3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy3.Location = New System.Drawing.Point(271, 84)
        Me.UC_Btn_Down_report_zhhy3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhhy3.Name = "UC_Btn_Down_report_zhhy3"
        Me.UC_Btn_Down_report_zhhy3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhhy3.TabIndex = 75
        Me.UC_Btn_Down_report_zhhy3.Text = " 会员报表"
        Me.UC_Btn_Down_report_zhhy3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhhy3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcg3
        '
        Me.UC_Btn_Down_report_zhcg3.AutoSize = True
        Me.UC_Btn_Down_report_zhcg3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcg3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcg3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcg3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcg3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcg3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcg3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg3.Location = New System.Drawing.Point(535, 54)
        Me.UC_Btn_Down_report_zhcg3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcg3.Name = "UC_Btn_Down_report_zhcg3"
        Me.UC_Btn_Down_report_zhcg3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcg3.TabIndex = 74
        Me.UC_Btn_Down_report_zhcg3.Text = " 采购报表"
        Me.UC_Btn_Down_report_zhcg3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcg3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhgys3
        '
        Me.UC_Btn_Down_report_zhgys3.AutoSize = True
        Me.UC_Btn_Down_report_zhgys3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhgys3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhgys3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhgys3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhgys3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhgys3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhgys3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys3.Location = New System.Drawing.Point(535, 26)
        Me.UC_Btn_Down_report_zhgys3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhgys3.Name = "UC_Btn_Down_report_zhgys3"
        Me.UC_Btn_Down_report_zhgys3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhgys3.TabIndex = 73
        Me.UC_Btn_Down_report_zhgys3.Text = " 供应商报表"
        Me.UC_Btn_Down_report_zhgys3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhgys3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhxs3
        '
        Me.UC_Btn_Down_report_zhxs3.AutoSize = True
        Me.UC_Btn_Down_report_zhxs3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhxs3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhxs3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhxs3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhxs3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhxs3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhxs3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs3.Location = New System.Drawing.Point(403, 54)
        Me.UC_Btn_Down_report_zhxs3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhxs3.Name = "UC_Btn_Down_report_zhxs3"
        Me.UC_Btn_Down_report_zhxs3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhxs3.TabIndex = 72
        Me.UC_Btn_Down_report_zhxs3.Text = " 销售报表"
        Me.UC_Btn_Down_report_zhxs3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhxs3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkh3
        '
        Me.UC_Btn_Down_report_zhkh3.AutoSize = True
        Me.UC_Btn_Down_report_zhkh3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkh3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkh3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkh3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkh3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkh3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkh3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh3.Location = New System.Drawing.Point(403, 26)
        Me.UC_Btn_Down_report_zhkh3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkh3.Name = "UC_Btn_Down_report_zhkh3"
        Me.UC_Btn_Down_report_zhkh3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhkh3.TabIndex = 71
        Me.UC_Btn_Down_report_zhkh3.Text = " 客户报表"
        Me.UC_Btn_Down_report_zhkh3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkh3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkc3
        '
        Me.UC_Btn_Down_report_zhkc3.AutoSize = True
        Me.UC_Btn_Down_report_zhkc3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkc3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkc3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkc3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkc3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkc3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkc3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc3.Location = New System.Drawing.Point(271, 54)
        Me.UC_Btn_Down_report_zhkc3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkc3.Name = "UC_Btn_Down_report_zhkc3"
        Me.UC_Btn_Down_report_zhkc3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhkc3.TabIndex = 70
        Me.UC_Btn_Down_report_zhkc3.Text = " 库存报表"
        Me.UC_Btn_Down_report_zhkc3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkc3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcx3
        '
        Me.UC_Btn_Down_report_zhcx3.AutoSize = True
        Me.UC_Btn_Down_report_zhcx3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcx3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcx3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcx3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcx3.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcx3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcx3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx3.Location = New System.Drawing.Point(271, 26)
        Me.UC_Btn_Down_report_zhcx3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcx3.Name = "UC_Btn_Down_report_zhcx3"
        Me.UC_Btn_Down_report_zhcx3.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcx3.TabIndex = 69
        Me.UC_Btn_Down_report_zhcx3.Text = " 综合查询"
    End Sub

End Class
