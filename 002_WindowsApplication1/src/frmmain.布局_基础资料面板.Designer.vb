Partial Class frmmain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.Uc_Btn_Mid_pfxs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_pfxs.Location = New System.Drawing.Point(364, 172)
        Me.Uc_Btn_Mid_pfxs.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_pfxs.Name = "Uc_Btn_Mid_pfxs"
        Me.Uc_Btn_Mid_pfxs.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_pfxs.TabIndex = 3
        Me.Uc_Btn_Mid_pfxs.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_kcgl
        '
        Me.Uc_Btn_Mid_kcgl.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcgl.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_kcgl.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_kcgl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_kcgl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_kcgl.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_kcgl.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcgl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcgl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_kcgl.Location = New System.Drawing.Point(210, 108)
        Me.Uc_Btn_Mid_kcgl.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_kcgl.Name = "Uc_Btn_Mid_kcgl"
        Me.Uc_Btn_Mid_kcgl.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_kcgl.TabIndex = 1
        Me.Uc_Btn_Mid_kcgl.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_qtls
        '
        Me.Uc_Btn_Mid_qtls.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtls.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_qtls.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_qtls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_qtls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_qtls.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_qtls.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtls.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_qtls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_qtls.Location = New System.Drawing.Point(364, 44)
        Me.Uc_Btn_Mid_qtls.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_qtls.Name = "Uc_Btn_Mid_qtls"
        Me.Uc_Btn_Mid_qtls.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_qtls.TabIndex = 2
        Me.Uc_Btn_Mid_qtls.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_cgjh
        '
        Me.Uc_Btn_Mid_cgjh.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgjh.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_cgjh.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_cgjh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_cgjh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_cgjh.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_cgjh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgjh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_cgjh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_cgjh.Location = New System.Drawing.Point(66, 108)
        Me.Uc_Btn_Mid_cgjh.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_cgjh.Name = "Uc_Btn_Mid_cgjh"
        Me.Uc_Btn_Mid_cgjh.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_cgjh.TabIndex = 0
        Me.Uc_Btn_Mid_cgjh.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_jybb2)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhcw1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhywy1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhhy1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhcg1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhgys1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhxs1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhkh1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhkc1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_report_zhcx1)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_base_jsfs2)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_base_frmdoc)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_base_gysxx)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_base_khxx)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_base_hyxx)
        Me.Panel6.Controls.Add(Me.UC_Btn_Down_base_docfind)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 347)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(794, 120)
        Me.Panel6.TabIndex = 22
        '
        'UC_Btn_Down_report_jybb2
        '
        Me.UC_Btn_Down_report_jybb2.AutoSize = True
        Me.UC_Btn_Down_report_jybb2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_jybb2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_jybb2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_jybb2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_jybb2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_jybb2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_jybb2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_jybb2.Image = CType(resources.GetObject("UC_Btn_Down_report_jybb2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_jybb2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_jybb2.Location = New System.Drawing.Point(613, 26)
        Me.UC_Btn_Down_report_jybb2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_jybb2.Name = "UC_Btn_Down_report_jybb2"
        Me.UC_Btn_Down_report_jybb2.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_jybb2.TabIndex = 69
        Me.UC_Btn_Down_report_jybb2.Text = " 经营报表"
        Me.UC_Btn_Down_report_jybb2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_jybb2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_jybb2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcw1
        '
        Me.UC_Btn_Down_report_zhcw1.AutoSize = True
        Me.UC_Btn_Down_report_zhcw1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcw1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcw1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcw1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcw1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcw1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcw1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw1.Location = New System.Drawing.Point(497, 84)
        Me.UC_Btn_Down_report_zhcw1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcw1.Name = "UC_Btn_Down_report_zhcw1"
        Me.UC_Btn_Down_report_zhcw1.Size = New System.Drawing.Size(103, 23)
        Me.UC_Btn_Down_report_zhcw1.TabIndex = 68
        Me.UC_Btn_Down_report_zhcw1.Text = " 财务、运营"
        Me.UC_Btn_Down_report_zhcw1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcw1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhywy1
        '
        Me.UC_Btn_Down_report_zhywy1.AutoSize = True
        Me.UC_Btn_Down_report_zhywy1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhywy1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhywy1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhywy1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhywy1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhywy1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhywy1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy1.Location = New System.Drawing.Point(384, 84)
        Me.UC_Btn_Down_report_zhywy1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhywy1.Name = "UC_Btn_Down_report_zhywy1"
        Me.UC_Btn_Down_report_zhywy1.Size = New System.Drawing.Size(103, 23)
        Me.UC_Btn_Down_report_zhywy1.TabIndex = 67
        Me.UC_Btn_Down_report_zhywy1.Text = " 业务员报表"
        Me.UC_Btn_Down_report_zhywy1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhywy1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhhy1
        '
        Me.UC_Btn_Down_report_zhhy1.AutoSize = True
        Me.UC_Btn_Down_report_zhhy1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhhy1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhhy1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhhy1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhhy1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhhy1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhhy1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy1.Location = New System.Drawing.Point(271, 84)
        Me.UC_Btn_Down_report_zhhy1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhhy1.Name = "UC_Btn_Down_report_zhhy1"
        Me.UC_Btn_Down_report_zhhy1.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhhy1.TabIndex = 66
        Me.UC_Btn_Down_report_zhhy1.Text = " 会员报表"
        Me.UC_Btn_Down_report_zhhy1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhhy1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcg1
        '
        Me.UC_Btn_Down_report_zhcg1.AutoSize = True
        Me.UC_Btn_Down_report_zhcg1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcg1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcg1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcg1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcg1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcg1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcg1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg1.Location = New System.Drawing.Point(497, 54)
        Me.UC_Btn_Down_report_zhcg1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcg1.Name = "UC_Btn_Down_report_zhcg1"
        Me.UC_Btn_Down_report_zhcg1.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhcg1.TabIndex = 65
        Me.UC_Btn_Down_report_zhcg1.Text = " 采购报表"
        Me.UC_Btn_Down_report_zhcg1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcg1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhgys1
        '
        Me.UC_Btn_Down_report_zhgys1.AutoSize = True
        Me.UC_Btn_Down_report_zhgys1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhgys1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhgys1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhgys1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhgys1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhgys1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhgys1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys1.Location = New System.Drawing.Point(497, 26)
        Me.UC_Btn_Down_report_zhgys1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhgys1.Name = "UC_Btn_Down_report_zhgys1"
        Me.UC_Btn_Down_report_zhgys1.Size = New System.Drawing.Size(103, 23)
        Me.UC_Btn_Down_report_zhgys1.TabIndex = 64
        Me.UC_Btn_Down_report_zhgys1.Text = " 供应商报表"
        Me.UC_Btn_Down_report_zhgys1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhgys1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhxs1
        '
        Me.UC_Btn_Down_report_zhxs1.AutoSize = True
        Me.UC_Btn_Down_report_zhxs1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhxs1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhxs1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhxs1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhxs1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhxs1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhxs1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs1.Location = New System.Drawing.Point(384, 54)
        Me.UC_Btn_Down_report_zhxs1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhxs1.Name = "UC_Btn_Down_report_zhxs1"
        Me.UC_Btn_Down_report_zhxs1.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhxs1.TabIndex = 63
        Me.UC_Btn_Down_report_zhxs1.Text = " 销售报表"
        Me.UC_Btn_Down_report_zhxs1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhxs1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkh1
        '
        Me.UC_Btn_Down_report_zhkh1.AutoSize = True
        Me.UC_Btn_Down_report_zhkh1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkh1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkh1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkh1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkh1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkh1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkh1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh1.Location = New System.Drawing.Point(384, 26)
        Me.UC_Btn_Down_report_zhkh1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkh1.Name = "UC_Btn_Down_report_zhkh1"
        Me.UC_Btn_Down_report_zhkh1.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhkh1.TabIndex = 62
        Me.UC_Btn_Down_report_zhkh1.Text = " 客户报表"
        Me.UC_Btn_Down_report_zhkh1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkh1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkc1
        '
        Me.UC_Btn_Down_report_zhkc1.AutoSize = True
        Me.UC_Btn_Down_report_zhkc1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkc1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkc1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkc1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkc1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkc1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkc1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc1.Location = New System.Drawing.Point(271, 54)
        Me.UC_Btn_Down_report_zhkc1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkc1.Name = "UC_Btn_Down_report_zhkc1"
        Me.UC_Btn_Down_report_zhkc1.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhkc1.TabIndex = 61
        Me.UC_Btn_Down_report_zhkc1.Text = " 库存报表"
        Me.UC_Btn_Down_report_zhkc1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkc1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcx1
        '
        Me.UC_Btn_Down_report_zhcx1.AutoSize = True
        Me.UC_Btn_Down_report_zhcx1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcx1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcx1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcx1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcx1.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcx1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcx1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx1.Location = New System.Drawing.Point(271, 26)
        Me.UC_Btn_Down_report_zhcx1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcx1.Name = "UC_Btn_Down_report_zhcx1"
        Me.UC_Btn_Down_report_zhcx1.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhcx1.TabIndex = 60
        Me.UC_Btn_Down_report_zhcx1.Text = " 综合查询"
        Me.UC_Btn_Down_report_zhcx1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcx1.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_jsfs2
        '
        Me.UC_Btn_Down_base_jsfs2.AutoSize = True
        Me.UC_Btn_Down_base_jsfs2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_jsfs2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_jsfs2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_jsfs2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_jsfs2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_jsfs2.Image = CType(resources.GetObject("UC_Btn_Down_base_jsfs2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_jsfs2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs2.Location = New System.Drawing.Point(140, 84)
        Me.UC_Btn_Down_base_jsfs2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_jsfs2.Name = "UC_Btn_Down_base_jsfs2"
        Me.UC_Btn_Down_base_jsfs2.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_jsfs2.TabIndex = 56
        Me.UC_Btn_Down_base_jsfs2.Text = " 结算方式"
        Me.UC_Btn_Down_base_jsfs2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_jsfs2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_jsfs2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_frmdoc
        '
        Me.UC_Btn_Down_base_frmdoc.AutoSize = True
        Me.UC_Btn_Down_base_frmdoc.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_frmdoc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_frmdoc.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_frmdoc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_frmdoc.Image = CType(resources.GetObject("UC_Btn_Down_base_frmdoc.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_frmdoc.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc.Location = New System.Drawing.Point(22, 26)
        Me.UC_Btn_Down_base_frmdoc.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_frmdoc.Name = "UC_Btn_Down_base_frmdoc"
        Me.UC_Btn_Down_base_frmdoc.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_frmdoc.TabIndex = 55
        Me.UC_Btn_Down_base_frmdoc.Text = " 商品档案"
        Me.UC_Btn_Down_base_frmdoc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_frmdoc.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_gysxx
        '
        Me.UC_Btn_Down_base_gysxx.AutoSize = True
        Me.UC_Btn_Down_base_gysxx.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gysxx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_gysxx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_gysxx.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_gysxx.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gysxx.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_gysxx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_gysxx.Image = CType(resources.GetObject("UC_Btn_Down_base_gysxx.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_gysxx.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_gysxx.Location = New System.Drawing.Point(140, 54)
        Me.UC_Btn_Down_base_gysxx.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_gysxx.Name = "UC_Btn_Down_base_gysxx"
        Me.UC_Btn_Down_base_gysxx.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_gysxx.TabIndex = 44
        Me.UC_Btn_Down_base_gysxx.Text = " 供应商信息"
        Me.UC_Btn_Down_base_gysxx.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_gysxx.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_gysxx.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_khxx
        '
        Me.UC_Btn_Down_base_khxx.AutoSize = True
        Me.UC_Btn_Down_base_khxx.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_khxx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_khxx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_khxx.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_khxx.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_khxx.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_khxx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_khxx.Image = CType(resources.GetObject("UC_Btn_Down_base_khxx.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_khxx.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_khxx.Location = New System.Drawing.Point(140, 26)
        Me.UC_Btn_Down_base_khxx.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_khxx.Name = "UC_Btn_Down_base_khxx"
        Me.UC_Btn_Down_base_khxx.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_khxx.TabIndex = 43
        Me.UC_Btn_Down_base_khxx.Text = " 客户信息"
        Me.UC_Btn_Down_base_khxx.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_khxx.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_khxx.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_hyxx
        '
        Me.UC_Btn_Down_base_hyxx.AutoSize = True
        Me.UC_Btn_Down_base_hyxx.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_hyxx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_hyxx.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_hyxx.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_hyxx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_hyxx.Image = CType(resources.GetObject("UC_Btn_Down_base_hyxx.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_hyxx.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_hyxx.Location = New System.Drawing.Point(22, 84)
        Me.UC_Btn_Down_base_hyxx.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_hyxx.Name = "UC_Btn_Down_base_hyxx"
        Me.UC_Btn_Down_base_hyxx.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_hyxx.TabIndex = 42
        Me.UC_Btn_Down_base_hyxx.Text = " 会员信息"
        Me.UC_Btn_Down_base_hyxx.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_hyxx.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_hyxx.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_docfind
        '
        Me.UC_Btn_Down_base_docfind.AutoSize = True
        Me.UC_Btn_Down_base_docfind.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_docfind.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_docfind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_docfind.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_docfind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_docfind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_docfind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_docfind.Image = CType(resources.GetObject("UC_Btn_Down_base_docfind.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_docfind.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_docfind.Location = New System.Drawing.Point(22, 54)
        Me.UC_Btn_Down_base_docfind.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_docfind.Name = "UC_Btn_Down_base_docfind"
        Me.UC_Btn_Down_base_docfind.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_docfind.TabIndex = 40
        Me.UC_Btn_Down_base_docfind.Text = " 商品查询"
        Me.UC_Btn_Down_base_docfind.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_docfind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_docfind.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(22, 10)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 12)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "基础资料:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(268, 10)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "查询报表:"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(794, 1)
        Me.Panel7.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.MistyRose
        Me.Label7.Location = New System.Drawing.Point(16, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "base"
        Me.Label7.Visible = False
        '
        'ContextMenu_kcgl
        '
        Me.ContextMenu_kcgl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.库存盘点ToolStripMenuItem1, Me.库存转仓ToolStripMenuItem1, Me.库存报损ToolStripMenuItem1, Me.库存报溢ToolStripMenuItem1, Me.ToolStripMenuItem42, Me.调拨单ToolStripMenuItem1, Me.ToolStripMenuItem10, Me.商品分发给客户ToolStripMenuItem1, Me.商品分发给门店仓库ToolStripMenuItem1})
        Me.ContextMenu_kcgl.Name = "ContextMenu_kcgl"
        Me.ContextMenu_kcgl.Size = New System.Drawing.Size(185, 170)
        '
        '库存盘点ToolStripMenuItem1
        '
        Me.库存盘点ToolStripMenuItem1.Name = "库存盘点ToolStripMenuItem1"
        Me.库存盘点ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.库存盘点ToolStripMenuItem1.Text = "库存盘点"
        '
        '库存转仓ToolStripMenuItem1
        '
        Me.库存转仓ToolStripMenuItem1.Name = "库存转仓ToolStripMenuItem1"
        Me.库存转仓ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.库存转仓ToolStripMenuItem1.Text = "库存转仓"
        '
        '库存报损ToolStripMenuItem1
        '
        Me.库存报损ToolStripMenuItem1.Name = "库存报损ToolStripMenuItem1"
        Me.库存报损ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.库存报损ToolStripMenuItem1.Text = "库存报损"
        '
        '库存报溢ToolStripMenuItem1
        '
        Me.库存报溢ToolStripMenuItem1.Name = "库存报溢ToolStripMenuItem1"
        Me.库存报溢ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.库存报溢ToolStripMenuItem1.Text = "库存报溢"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(181, 6)
        '
        '调拨单ToolStripMenuItem1
        '
        Me.调拨单ToolStripMenuItem1.Name = "调拨单ToolStripMenuItem1"
        Me.调拨单ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.调拨单ToolStripMenuItem1.Text = "调拨单"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(181, 6)
        '
        '商品分发给客户ToolStripMenuItem1
        '
        Me.商品分发给客户ToolStripMenuItem1.Name = "商品分发给客户ToolStripMenuItem1"
        Me.商品分发给客户ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.商品分发给客户ToolStripMenuItem1.Text = "商品分发给客户"
        '
        '商品分发给门店仓库ToolStripMenuItem1
        '
        Me.商品分发给门店仓库ToolStripMenuItem1.Name = "商品分发给门店仓库ToolStripMenuItem1"
        Me.商品分发给门店仓库ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.商品分发给门店仓库ToolStripMenuItem1.Text = "商品分发给门店仓库"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.MistyRose
        Me.Label2.Location = New System.Drawing.Point(16, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "sale"
        Me.Label2.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_base_djj)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_jybb3)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhcw2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhywy2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhhy2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhcg2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhgys2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhxs2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhkh2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhkc2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_report_zhcx2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_base_lshd)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_base_jsfs)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_base_khxx2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_base_hyxx2)
        Me.Panel4.Controls.Add(Me.UC_Btn_Down_base_frmdoc2)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 423)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(794, 120)
        Me.Panel4.TabIndex = 22
        '
        'UC_Btn_Down_base_djj
        '
        Me.UC_Btn_Down_base_djj.AutoSize = True
        Me.UC_Btn_Down_base_djj.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_djj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_djj.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_djj.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_djj.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_djj.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_djj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_djj.Image = CType(resources.GetObject("UC_Btn_Down_base_djj.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_djj.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_djj.Location = New System.Drawing.Point(140, 54)
        Me.UC_Btn_Down_base_djj.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_djj.Name = "UC_Btn_Down_base_djj"
        Me.UC_Btn_Down_base_djj.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_djj.TabIndex = 97
        Me.UC_Btn_Down_base_djj.Text = " 代金券管理"
        Me.UC_Btn_Down_base_djj.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_djj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_djj.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_jybb3
        '
        Me.UC_Btn_Down_report_jybb3.AutoSize = True
        Me.UC_Btn_Down_report_jybb3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_jybb3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_jybb3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_jybb3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_jybb3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_jybb3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_jybb3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_jybb3.Image = CType(resources.GetObject("UC_Btn_Down_report_jybb3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_jybb3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_jybb3.Location = New System.Drawing.Point(611, 27)
        Me.UC_Btn_Down_report_jybb3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_jybb3.Name = "UC_Btn_Down_report_jybb3"
        Me.UC_Btn_Down_report_jybb3.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_jybb3.TabIndex = 96
        Me.UC_Btn_Down_report_jybb3.Text = " 经营报表"
        Me.UC_Btn_Down_report_jybb3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_jybb3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_jybb3.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcw2
        '
        Me.UC_Btn_Down_report_zhcw2.AutoSize = True
        Me.UC_Btn_Down_report_zhcw2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcw2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcw2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcw2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcw2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcw2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcw2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw2.Location = New System.Drawing.Point(497, 84)
        Me.UC_Btn_Down_report_zhcw2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcw2.Name = "UC_Btn_Down_report_zhcw2"
        Me.UC_Btn_Down_report_zhcw2.Size = New System.Drawing.Size(103, 23)
        Me.UC_Btn_Down_report_zhcw2.TabIndex = 95
        Me.UC_Btn_Down_report_zhcw2.Text = " 财务、运营"
        Me.UC_Btn_Down_report_zhcw2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcw2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhywy2
        '
        Me.UC_Btn_Down_report_zhywy2.AutoSize = True
        Me.UC_Btn_Down_report_zhywy2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhywy2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhywy2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhywy2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhywy2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhywy2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhywy2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy2.Location = New System.Drawing.Point(384, 84)
        Me.UC_Btn_Down_report_zhywy2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhywy2.Name = "UC_Btn_Down_report_zhywy2"
        Me.UC_Btn_Down_report_zhywy2.Size = New System.Drawing.Size(103, 23)
        Me.UC_Btn_Down_report_zhywy2.TabIndex = 94
        Me.UC_Btn_Down_report_zhywy2.Text = " 业务员报表"
        Me.UC_Btn_Down_report_zhywy2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhywy2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhhy2
        '
        Me.UC_Btn_Down_report_zhhy2.AutoSize = True
        Me.UC_Btn_Down_report_zhhy2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhhy2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhhy2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhhy2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhhy2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhhy2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhhy2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy2.Location = New System.Drawing.Point(271, 84)
        Me.UC_Btn_Down_report_zhhy2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhhy2.Name = "UC_Btn_Down_report_zhhy2"
        Me.UC_Btn_Down_report_zhhy2.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhhy2.TabIndex = 93
        Me.UC_Btn_Down_report_zhhy2.Text = " 会员报表"
        Me.UC_Btn_Down_report_zhhy2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhhy2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcg2
        '
        Me.UC_Btn_Down_report_zhcg2.AutoSize = True
        Me.UC_Btn_Down_report_zhcg2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcg2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcg2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcg2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcg2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcg2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcg2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg2.Location = New System.Drawing.Point(497, 54)
        Me.UC_Btn_Down_report_zhcg2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcg2.Name = "UC_Btn_Down_report_zhcg2"
        Me.UC_Btn_Down_report_zhcg2.Size = New System.Drawing.Size(101, 23)
        Me.UC_Btn_Down_report_zhcg2.TabIndex = 92
        Me.UC_Btn_Down_report_zhcg2.Text = " 采购报表"
        Me.UC_Btn_Down_report_zhcg2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcg2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhgys2
        '
        Me.UC_Btn_Down_report_zhgys2.AutoSize = True
        Me.UC_Btn_Down_report_zhgys2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhgys2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhgys2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhgys2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhgys2.Image = CType(resources.GetObject("UC_Btn_Down_report_zhgys2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhgys2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys2.Location = New System.Drawing.Point(497, 26)
        Me.UC_Btn_Down_report_zhgys2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhgys2.Name = "UC_Btn_Down_report_zhgys2"
        Me.UC_Btn_Down_report_zhgys2.Size = New System.Drawing.Size(103, 23)
        Me.UC_Btn_Down_report_zhgys2.TabIndex = 91
        Me.UC_Btn_Down_report_zhgys2.Text = " 供应商报表"
        Me.UC_Btn_Down_report_zhgys2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhgys2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhxs2
        '
        Me.UC_Btn_Down_report_zhxs2.AutoSize = True
        Me.UC_Btn_Down_report_zhxs2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhxs2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhxs2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhxs2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
