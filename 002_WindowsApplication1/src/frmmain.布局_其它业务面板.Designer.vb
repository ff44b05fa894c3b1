Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        '
        'UC_Btn_Down_report_zhcx3
        '
        Me.UC_Btn_Down_report_zhcx3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcx3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_storename3
        '
        Me.UC_Btn_Down_base_storename3.AutoSize = True
        Me.UC_Btn_Down_base_storename3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_storename3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_storename3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_storename3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_storename3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_storename3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_storename3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_storename3.Image = CType(resources.GetObject("UC_Btn_Down_base_storename3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_storename3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_storename3.Location = New System.Drawing.Point(140, 82)
        Me.UC_Btn_Down_base_storename3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_storename3.Name = "UC_Btn_Down_base_storename3"
        Me.UC_Btn_Down_base_storename3.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_storename3.TabIndex = 51
        Me.UC_Btn_Down_base_storename3.Text = " 门店信息"
        Me.UC_Btn_Down_base_storename3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_storename3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_storename3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_jsfs3
        '
        Me.UC_Btn_Down_base_jsfs3.AutoSize = True
        Me.UC_Btn_Down_base_jsfs3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_jsfs3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_jsfs3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_jsfs3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_jsfs3.Image = CType(resources.GetObject("UC_Btn_Down_base_jsfs3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_jsfs3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs3.Location = New System.Drawing.Point(22, 82)
        Me.UC_Btn_Down_base_jsfs3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_jsfs3.Name = "UC_Btn_Down_base_jsfs3"
        Me.UC_Btn_Down_base_jsfs3.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_jsfs3.TabIndex = 50
        Me.UC_Btn_Down_base_jsfs3.Text = " 结算方式"
        Me.UC_Btn_Down_base_jsfs3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_jsfs3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_gyslb
        '
        Me.UC_Btn_Down_base_gyslb.AutoSize = True
        Me.UC_Btn_Down_base_gyslb.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gyslb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_gyslb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_gyslb.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_gyslb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gyslb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gyslb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_gyslb.Image = CType(resources.GetObject("UC_Btn_Down_base_gyslb.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_gyslb.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_gyslb.Location = New System.Drawing.Point(140, 54)
        Me.UC_Btn_Down_base_gyslb.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_gyslb.Name = "UC_Btn_Down_base_gyslb"
        Me.UC_Btn_Down_base_gyslb.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_gyslb.TabIndex = 44
        Me.UC_Btn_Down_base_gyslb.Text = " 供应商类别"
        Me.UC_Btn_Down_base_gyslb.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_gyslb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_gyslb.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_gysxx2
        '
        Me.UC_Btn_Down_base_gysxx2.AutoSize = True
        Me.UC_Btn_Down_base_gysxx2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gysxx2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_gysxx2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_gysxx2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_gysxx2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gysxx2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gysxx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_gysxx2.Image = CType(resources.GetObject("UC_Btn_Down_base_gysxx2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_gysxx2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_gysxx2.Location = New System.Drawing.Point(140, 26)
        Me.UC_Btn_Down_base_gysxx2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_gysxx2.Name = "UC_Btn_Down_base_gysxx2"
        Me.UC_Btn_Down_base_gysxx2.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_gysxx2.TabIndex = 43
        Me.UC_Btn_Down_base_gysxx2.Text = " 供应商信息"
        Me.UC_Btn_Down_base_gysxx2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_gysxx2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_gysxx2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_splb
        '
        Me.UC_Btn_Down_base_splb.AutoSize = True
        Me.UC_Btn_Down_base_splb.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_splb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_splb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_splb.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_splb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_splb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_splb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_splb.Image = CType(resources.GetObject("UC_Btn_Down_base_splb.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_splb.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_splb.Location = New System.Drawing.Point(22, 54)
        Me.UC_Btn_Down_base_splb.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_splb.Name = "UC_Btn_Down_base_splb"
        Me.UC_Btn_Down_base_splb.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_splb.TabIndex = 42
        Me.UC_Btn_Down_base_splb.Text = " 商品类别"
        Me.UC_Btn_Down_base_splb.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_splb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_splb.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_frmdoc3
        '
        Me.UC_Btn_Down_base_frmdoc3.AutoSize = True
        Me.UC_Btn_Down_base_frmdoc3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_frmdoc3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_frmdoc3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_frmdoc3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_frmdoc3.Image = CType(resources.GetObject("UC_Btn_Down_base_frmdoc3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_frmdoc3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc3.Location = New System.Drawing.Point(22, 26)
        Me.UC_Btn_Down_base_frmdoc3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_frmdoc3.Name = "UC_Btn_Down_base_frmdoc3"
        Me.UC_Btn_Down_base_frmdoc3.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_frmdoc3.TabIndex = 40
        Me.UC_Btn_Down_base_frmdoc3.Text = " 商品档案"
        Me.UC_Btn_Down_base_frmdoc3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_frmdoc3.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(22, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "基础资料:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(268, 10)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 12)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "查询报表:"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(794, 1)
        Me.Panel9.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.MistyRose
        Me.Label9.Location = New System.Drawing.Point(16, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "cgjh"
        Me.Label9.Visible = False
        '
        'PanMid_qtyw
        '
        Me.PanMid_qtyw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanMid_qtyw.Controls.Add(Me.Uc_Btn_Mid_gh)
        Me.PanMid_qtyw.Controls.Add(Me.Uc_Btn_Mid_sjyd)
        Me.PanMid_qtyw.Controls.Add(Me.Uc_Btn_Mid_jc)
        Me.PanMid_qtyw.Controls.Add(Me.Uc_Btn_Mid_zz)
        Me.PanMid_qtyw.Controls.Add(Me.Uc_Btn_Mid_fyzc)
        Me.PanMid_qtyw.Controls.Add(Me.Uc_Btn_Mid_qtsr)
        Me.PanMid_qtyw.Controls.Add(Me.Uc_Btn_Mid_hycz)
        Me.PanMid_qtyw.Controls.Add(Me.Panel14)
        Me.PanMid_qtyw.Controls.Add(Me.Label15)
        Me.PanMid_qtyw.Location = New System.Drawing.Point(196, 211)
        Me.PanMid_qtyw.Name = "PanMid_qtyw"
        Me.PanMid_qtyw.Size = New System.Drawing.Size(777, 410)
        Me.PanMid_qtyw.TabIndex = 21
        Me.PanMid_qtyw.Visible = False
        '
        'Uc_Btn_Mid_gh
        '
        Me.Uc_Btn_Mid_gh.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_gh.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_gh.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_gh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_gh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_gh.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_gh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_gh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_gh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_gh.Location = New System.Drawing.Point(310, 174)
        Me.Uc_Btn_Mid_gh.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_gh.Name = "Uc_Btn_Mid_gh"
        Me.Uc_Btn_Mid_gh.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_gh.TabIndex = 25
        Me.Uc_Btn_Mid_gh.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_sjyd
        '
        Me.Uc_Btn_Mid_sjyd.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_sjyd.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_sjyd.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_sjyd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_sjyd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_sjyd.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_sjyd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_sjyd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_sjyd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_sjyd.Location = New System.Drawing.Point(434, 42)
        Me.Uc_Btn_Mid_sjyd.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_sjyd.Name = "Uc_Btn_Mid_sjyd"
        Me.Uc_Btn_Mid_sjyd.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_sjyd.TabIndex = 24
        Me.Uc_Btn_Mid_sjyd.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_jc
        '
        Me.Uc_Btn_Mid_jc.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jc.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_jc.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_jc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_jc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_jc.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_jc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_jc.Location = New System.Drawing.Point(310, 42)
        Me.Uc_Btn_Mid_jc.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_jc.Name = "Uc_Btn_Mid_jc"
        Me.Uc_Btn_Mid_jc.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_jc.TabIndex = 23
        Me.Uc_Btn_Mid_jc.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_zz
        '
        Me.Uc_Btn_Mid_zz.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_zz.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_zz.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_zz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_zz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_zz.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_zz.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_zz.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_zz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_zz.Location = New System.Drawing.Point(186, 42)
        Me.Uc_Btn_Mid_zz.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_zz.Name = "Uc_Btn_Mid_zz"
        Me.Uc_Btn_Mid_zz.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_zz.TabIndex = 1
        Me.Uc_Btn_Mid_zz.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_fyzc
        '
        Me.Uc_Btn_Mid_fyzc.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_fyzc.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_fyzc.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_fyzc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_fyzc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_fyzc.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_fyzc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_fyzc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_fyzc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_fyzc.Location = New System.Drawing.Point(186, 174)
        Me.Uc_Btn_Mid_fyzc.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_fyzc.Name = "Uc_Btn_Mid_fyzc"
        Me.Uc_Btn_Mid_fyzc.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_fyzc.TabIndex = 3
        Me.Uc_Btn_Mid_fyzc.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_qtsr
        '
        Me.Uc_Btn_Mid_qtsr.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtsr.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_qtsr.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_qtsr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_qtsr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_qtsr.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_qtsr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtsr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtsr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_qtsr.Location = New System.Drawing.Point(62, 174)
        Me.Uc_Btn_Mid_qtsr.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_qtsr.Name = "Uc_Btn_Mid_qtsr"
        Me.Uc_Btn_Mid_qtsr.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_qtsr.TabIndex = 2
        Me.Uc_Btn_Mid_qtsr.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_hycz
        '
        Me.Uc_Btn_Mid_hycz.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_hycz.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_hycz.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_hycz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_hycz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_hycz.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_hycz.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_hycz.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_hycz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_hycz.Location = New System.Drawing.Point(62, 42)
        Me.Uc_Btn_Mid_hycz.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_hycz.Name = "Uc_Btn_Mid_hycz"
        Me.Uc_Btn_Mid_hycz.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_hycz.TabIndex = 0
        Me.Uc_Btn_Mid_hycz.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhcw5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhywy5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhhy5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhcg5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhgys5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhxs5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhkh5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhkc5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_report_zhcx5)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_base_zjset)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_base_fylb)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_base_ywdjbz)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_base_hyxx3)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_base_sllb)
        Me.Panel14.Controls.Add(Me.UC_Btn_Down_base_jsfs4)
        Me.Panel14.Controls.Add(Me.Label13)
        Me.Panel14.Controls.Add(Me.Label14)
        Me.Panel14.Controls.Add(Me.Panel15)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel14.Location = New System.Drawing.Point(0, 290)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(777, 120)
        Me.Panel14.TabIndex = 22
        '
        'UC_Btn_Down_report_zhcw5
        '
        Me.UC_Btn_Down_report_zhcw5.AutoSize = True
        Me.UC_Btn_Down_report_zhcw5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcw5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcw5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcw5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcw5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcw5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcw5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw5.Location = New System.Drawing.Point(535, 84)
        Me.UC_Btn_Down_report_zhcw5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcw5.Name = "UC_Btn_Down_report_zhcw5"
        Me.UC_Btn_Down_report_zhcw5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcw5.TabIndex = 104
        Me.UC_Btn_Down_report_zhcw5.Text = " 财务、运营"
        Me.UC_Btn_Down_report_zhcw5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcw5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhywy5
        '
        Me.UC_Btn_Down_report_zhywy5.AutoSize = True
        Me.UC_Btn_Down_report_zhywy5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhywy5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhywy5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhywy5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhywy5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhywy5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhywy5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy5.Location = New System.Drawing.Point(403, 84)
        Me.UC_Btn_Down_report_zhywy5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhywy5.Name = "UC_Btn_Down_report_zhywy5"
        Me.UC_Btn_Down_report_zhywy5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhywy5.TabIndex = 103
        Me.UC_Btn_Down_report_zhywy5.Text = " 业务员报表"
        Me.UC_Btn_Down_report_zhywy5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhywy5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhhy5
        '
        Me.UC_Btn_Down_report_zhhy5.AutoSize = True
        Me.UC_Btn_Down_report_zhhy5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhhy5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhhy5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhhy5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhhy5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhhy5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhhy5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy5.Location = New System.Drawing.Point(271, 84)
        Me.UC_Btn_Down_report_zhhy5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhhy5.Name = "UC_Btn_Down_report_zhhy5"
        Me.UC_Btn_Down_report_zhhy5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhhy5.TabIndex = 102
        Me.UC_Btn_Down_report_zhhy5.Text = " 会员报表"
        Me.UC_Btn_Down_report_zhhy5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhhy5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcg5
        '
        Me.UC_Btn_Down_report_zhcg5.AutoSize = True
        Me.UC_Btn_Down_report_zhcg5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcg5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcg5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcg5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcg5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcg5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcg5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg5.Location = New System.Drawing.Point(535, 54)
        Me.UC_Btn_Down_report_zhcg5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcg5.Name = "UC_Btn_Down_report_zhcg5"
        Me.UC_Btn_Down_report_zhcg5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcg5.TabIndex = 101
        Me.UC_Btn_Down_report_zhcg5.Text = " 采购报表"
        Me.UC_Btn_Down_report_zhcg5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcg5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhgys5
        '
        Me.UC_Btn_Down_report_zhgys5.AutoSize = True
        Me.UC_Btn_Down_report_zhgys5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhgys5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhgys5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhgys5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhgys5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhgys5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhgys5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys5.Location = New System.Drawing.Point(535, 26)
        Me.UC_Btn_Down_report_zhgys5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhgys5.Name = "UC_Btn_Down_report_zhgys5"
        Me.UC_Btn_Down_report_zhgys5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhgys5.TabIndex = 100
        Me.UC_Btn_Down_report_zhgys5.Text = " 供应商报表"
        Me.UC_Btn_Down_report_zhgys5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhgys5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhxs5
        '
        Me.UC_Btn_Down_report_zhxs5.AutoSize = True
        Me.UC_Btn_Down_report_zhxs5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhxs5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhxs5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhxs5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhxs5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhxs5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhxs5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs5.Location = New System.Drawing.Point(403, 54)
        Me.UC_Btn_Down_report_zhxs5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhxs5.Name = "UC_Btn_Down_report_zhxs5"
        Me.UC_Btn_Down_report_zhxs5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhxs5.TabIndex = 99
        Me.UC_Btn_Down_report_zhxs5.Text = " 销售报表"
        Me.UC_Btn_Down_report_zhxs5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhxs5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkh5
        '
        Me.UC_Btn_Down_report_zhkh5.AutoSize = True
        Me.UC_Btn_Down_report_zhkh5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkh5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkh5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkh5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkh5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkh5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkh5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh5.Location = New System.Drawing.Point(403, 26)
        Me.UC_Btn_Down_report_zhkh5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkh5.Name = "UC_Btn_Down_report_zhkh5"
        Me.UC_Btn_Down_report_zhkh5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhkh5.TabIndex = 98
        Me.UC_Btn_Down_report_zhkh5.Text = " 客户报表"
        Me.UC_Btn_Down_report_zhkh5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkh5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkc5
        '
        Me.UC_Btn_Down_report_zhkc5.AutoSize = True
        Me.UC_Btn_Down_report_zhkc5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkc5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkc5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkc5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkc5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkc5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkc5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc5.Location = New System.Drawing.Point(271, 54)
        Me.UC_Btn_Down_report_zhkc5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkc5.Name = "UC_Btn_Down_report_zhkc5"
        Me.UC_Btn_Down_report_zhkc5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhkc5.TabIndex = 97
        Me.UC_Btn_Down_report_zhkc5.Text = " 库存报表"
        Me.UC_Btn_Down_report_zhkc5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkc5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcx5
        '
        Me.UC_Btn_Down_report_zhcx5.AutoSize = True
        Me.UC_Btn_Down_report_zhcx5.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcx5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcx5.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcx5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcx5.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcx5.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcx5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx5.Location = New System.Drawing.Point(271, 26)
        Me.UC_Btn_Down_report_zhcx5.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcx5.Name = "UC_Btn_Down_report_zhcx5"
        Me.UC_Btn_Down_report_zhcx5.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcx5.TabIndex = 96
        Me.UC_Btn_Down_report_zhcx5.Text = " 综合查询"
        Me.UC_Btn_Down_report_zhcx5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcx5.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_zjset
        '
        Me.UC_Btn_Down_base_zjset.AutoSize = True
        Me.UC_Btn_Down_base_zjset.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_zjset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_zjset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_zjset.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_zjset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_zjset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_zjset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_zjset.Image = CType(resources.GetObject("UC_Btn_Down_base_zjset.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_zjset.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_zjset.Location = New System.Drawing.Point(140, 82)
        Me.UC_Btn_Down_base_zjset.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_zjset.Name = "UC_Btn_Down_base_zjset"
        Me.UC_Btn_Down_base_zjset.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_zjset.TabIndex = 55
        Me.UC_Btn_Down_base_zjset.Text = " 租金设置"
        Me.UC_Btn_Down_base_zjset.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_zjset.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_zjset.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_fylb
        '
        Me.UC_Btn_Down_base_fylb.AutoSize = True
        Me.UC_Btn_Down_base_fylb.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_fylb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_fylb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_fylb.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_fylb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_fylb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_fylb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_fylb.Image = CType(resources.GetObject("UC_Btn_Down_base_fylb.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_fylb.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_fylb.Location = New System.Drawing.Point(22, 82)
        Me.UC_Btn_Down_base_fylb.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_fylb.Name = "UC_Btn_Down_base_fylb"
        Me.UC_Btn_Down_base_fylb.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_fylb.TabIndex = 50
        Me.UC_Btn_Down_base_fylb.Text = " 费用类别"
        Me.UC_Btn_Down_base_fylb.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_fylb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_fylb.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_ywdjbz
        '
        Me.UC_Btn_Down_base_ywdjbz.AutoSize = True
        Me.UC_Btn_Down_base_ywdjbz.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_ywdjbz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_ywdjbz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_ywdjbz.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_ywdjbz.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_ywdjbz.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_ywdjbz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_ywdjbz.Image = CType(resources.GetObject("UC_Btn_Down_base_ywdjbz.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_ywdjbz.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_ywdjbz.Location = New System.Drawing.Point(140, 54)
        Me.UC_Btn_Down_base_ywdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_ywdjbz.Name = "UC_Btn_Down_base_ywdjbz"
        Me.UC_Btn_Down_base_ywdjbz.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_ywdjbz.TabIndex = 44
        Me.UC_Btn_Down_base_ywdjbz.Text = " 单据备注"
        Me.UC_Btn_Down_base_ywdjbz.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_ywdjbz.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_ywdjbz.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_hyxx3
        '
        Me.UC_Btn_Down_base_hyxx3.AutoSize = True
        Me.UC_Btn_Down_base_hyxx3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_hyxx3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_hyxx3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_hyxx3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_hyxx3.Image = CType(resources.GetObject("UC_Btn_Down_base_hyxx3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_hyxx3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_hyxx3.Location = New System.Drawing.Point(140, 26)
        Me.UC_Btn_Down_base_hyxx3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_hyxx3.Name = "UC_Btn_Down_base_hyxx3"
        Me.UC_Btn_Down_base_hyxx3.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_hyxx3.TabIndex = 43
        Me.UC_Btn_Down_base_hyxx3.Text = " 会员信息"
        Me.UC_Btn_Down_base_hyxx3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_hyxx3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_hyxx3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_sllb
        '
        Me.UC_Btn_Down_base_sllb.AutoSize = True
        Me.UC_Btn_Down_base_sllb.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_sllb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_sllb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_sllb.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_sllb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_sllb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_sllb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_sllb.Image = CType(resources.GetObject("UC_Btn_Down_base_sllb.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_sllb.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_sllb.Location = New System.Drawing.Point(22, 54)
        Me.UC_Btn_Down_base_sllb.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_sllb.Name = "UC_Btn_Down_base_sllb"
        Me.UC_Btn_Down_base_sllb.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_sllb.TabIndex = 42
        Me.UC_Btn_Down_base_sllb.Text = " 收入类别"
        Me.UC_Btn_Down_base_sllb.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_sllb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_sllb.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_jsfs4
        '
        Me.UC_Btn_Down_base_jsfs4.AutoSize = True
        Me.UC_Btn_Down_base_jsfs4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_jsfs4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_jsfs4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_jsfs4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_jsfs4.Image = CType(resources.GetObject("UC_Btn_Down_base_jsfs4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_jsfs4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs4.Location = New System.Drawing.Point(22, 26)
        Me.UC_Btn_Down_base_jsfs4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_jsfs4.Name = "UC_Btn_Down_base_jsfs4"
        Me.UC_Btn_Down_base_jsfs4.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_jsfs4.TabIndex = 40
        Me.UC_Btn_Down_base_jsfs4.Text = " 结算方式"
        Me.UC_Btn_Down_base_jsfs4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_jsfs4.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(22, 10)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 12)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "基础资料:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(268, 10)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 12)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "查询报表:"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel15.Location = New System.Drawing.Point(0, 0)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(777, 1)
        Me.Panel15.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.MistyRose
        Me.Label15.Location = New System.Drawing.Point(16, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "qtyw"
        Me.Label15.Visible = False
        '
        'PanMid_kcgl
        '
        Me.PanMid_kcgl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanMid_kcgl.Controls.Add(Me.Uc_Btn_Mid_db)
        Me.PanMid_kcgl.Controls.Add(Me.Uc_Btn_Mid_kczc)
        Me.PanMid_kcgl.Controls.Add(Me.Uc_Btn_Mid_kcbs)
        Me.PanMid_kcgl.Controls.Add(Me.Uc_Btn_Mid_kcby)
        Me.PanMid_kcgl.Controls.Add(Me.Uc_Btn_Mid_kcpd)
        Me.PanMid_kcgl.Controls.Add(Me.Panel11)
        Me.PanMid_kcgl.Controls.Add(Me.Label12)
        Me.PanMid_kcgl.Location = New System.Drawing.Point(241, 160)
        Me.PanMid_kcgl.Name = "PanMid_kcgl"
        Me.PanMid_kcgl.Size = New System.Drawing.Size(794, 543)
        Me.PanMid_kcgl.TabIndex = 20
        Me.PanMid_kcgl.Visible = False
        '
        'Uc_Btn_Mid_db
        '
        Me.Uc_Btn_Mid_db.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_db.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_db.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_db.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_db.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_db.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_db.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_db.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_db.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_db.Location = New System.Drawing.Point(214, 174)
    End Sub

End Class
