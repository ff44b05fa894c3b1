Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.Uc_Btn_Mid_db.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_db.Name = "Uc_Btn_Mid_db"
        Me.Uc_Btn_Mid_db.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_db.TabIndex = 4
        Me.Uc_Btn_Mid_db.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_kczc
        '
        Me.Uc_Btn_Mid_kczc.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kczc.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_kczc.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_kczc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_kczc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_kczc.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_kczc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kczc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kczc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_kczc.Location = New System.Drawing.Point(62, 174)
        Me.Uc_Btn_Mid_kczc.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_kczc.Name = "Uc_Btn_Mid_kczc"
        Me.Uc_Btn_Mid_kczc.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_kczc.TabIndex = 3
        Me.Uc_Btn_Mid_kczc.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_kcbs
        '
        Me.Uc_Btn_Mid_kcbs.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcbs.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_kcbs.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_kcbs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_kcbs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_kcbs.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_kcbs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcbs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcbs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_kcbs.Location = New System.Drawing.Point(359, 42)
        Me.Uc_Btn_Mid_kcbs.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_kcbs.Name = "Uc_Btn_Mid_kcbs"
        Me.Uc_Btn_Mid_kcbs.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_kcbs.TabIndex = 2
        Me.Uc_Btn_Mid_kcbs.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_kcby
        '
        Me.Uc_Btn_Mid_kcby.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcby.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_kcby.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_kcby.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_kcby.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_kcby.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_kcby.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcby.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcby.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_kcby.Location = New System.Drawing.Point(214, 42)
        Me.Uc_Btn_Mid_kcby.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_kcby.Name = "Uc_Btn_Mid_kcby"
        Me.Uc_Btn_Mid_kcby.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_kcby.TabIndex = 1
        Me.Uc_Btn_Mid_kcby.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_kcpd
        '
        Me.Uc_Btn_Mid_kcpd.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcpd.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_kcpd.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_kcpd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_kcpd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_kcpd.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_kcpd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcpd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_kcpd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_kcpd.Location = New System.Drawing.Point(62, 42)
        Me.Uc_Btn_Mid_kcpd.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_kcpd.Name = "Uc_Btn_Mid_kcpd"
        Me.Uc_Btn_Mid_kcpd.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_kcpd.TabIndex = 0
        Me.Uc_Btn_Mid_kcpd.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhcw4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhywy4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhhy4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhcg4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhgys4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhxs4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhkh4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhkc4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_report_zhcx4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_base_ywdjbz2)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_base_storename4)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_base_splb2)
        Me.Panel11.Controls.Add(Me.UC_Btn_Down_base_frmdoc4)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Label11)
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel11.Location = New System.Drawing.Point(0, 423)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(794, 120)
        Me.Panel11.TabIndex = 22
        '
        'UC_Btn_Down_report_zhcw4
        '
        Me.UC_Btn_Down_report_zhcw4.AutoSize = True
        Me.UC_Btn_Down_report_zhcw4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcw4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcw4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcw4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcw4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcw4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcw4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw4.Location = New System.Drawing.Point(535, 84)
        Me.UC_Btn_Down_report_zhcw4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcw4.Name = "UC_Btn_Down_report_zhcw4"
        Me.UC_Btn_Down_report_zhcw4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcw4.TabIndex = 86
        Me.UC_Btn_Down_report_zhcw4.Text = " 财务、运营"
        Me.UC_Btn_Down_report_zhcw4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcw4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhywy4
        '
        Me.UC_Btn_Down_report_zhywy4.AutoSize = True
        Me.UC_Btn_Down_report_zhywy4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhywy4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhywy4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhywy4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhywy4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhywy4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhywy4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy4.Location = New System.Drawing.Point(403, 84)
        Me.UC_Btn_Down_report_zhywy4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhywy4.Name = "UC_Btn_Down_report_zhywy4"
        Me.UC_Btn_Down_report_zhywy4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhywy4.TabIndex = 85
        Me.UC_Btn_Down_report_zhywy4.Text = " 业务员报表"
        Me.UC_Btn_Down_report_zhywy4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhywy4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhhy4
        '
        Me.UC_Btn_Down_report_zhhy4.AutoSize = True
        Me.UC_Btn_Down_report_zhhy4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhhy4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhhy4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhhy4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhhy4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhhy4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhhy4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy4.Location = New System.Drawing.Point(271, 84)
        Me.UC_Btn_Down_report_zhhy4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhhy4.Name = "UC_Btn_Down_report_zhhy4"
        Me.UC_Btn_Down_report_zhhy4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhhy4.TabIndex = 84
        Me.UC_Btn_Down_report_zhhy4.Text = " 会员报表"
        Me.UC_Btn_Down_report_zhhy4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhhy4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcg4
        '
        Me.UC_Btn_Down_report_zhcg4.AutoSize = True
        Me.UC_Btn_Down_report_zhcg4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcg4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcg4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcg4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcg4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcg4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcg4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg4.Location = New System.Drawing.Point(535, 54)
        Me.UC_Btn_Down_report_zhcg4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcg4.Name = "UC_Btn_Down_report_zhcg4"
        Me.UC_Btn_Down_report_zhcg4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcg4.TabIndex = 83
        Me.UC_Btn_Down_report_zhcg4.Text = " 采购报表"
        Me.UC_Btn_Down_report_zhcg4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcg4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhgys4
        '
        Me.UC_Btn_Down_report_zhgys4.AutoSize = True
        Me.UC_Btn_Down_report_zhgys4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhgys4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhgys4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhgys4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhgys4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhgys4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhgys4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys4.Location = New System.Drawing.Point(535, 26)
        Me.UC_Btn_Down_report_zhgys4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhgys4.Name = "UC_Btn_Down_report_zhgys4"
        Me.UC_Btn_Down_report_zhgys4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhgys4.TabIndex = 82
        Me.UC_Btn_Down_report_zhgys4.Text = " 供应商报表"
        Me.UC_Btn_Down_report_zhgys4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhgys4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhxs4
        '
        Me.UC_Btn_Down_report_zhxs4.AutoSize = True
        Me.UC_Btn_Down_report_zhxs4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhxs4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhxs4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhxs4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhxs4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhxs4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhxs4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs4.Location = New System.Drawing.Point(403, 54)
        Me.UC_Btn_Down_report_zhxs4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhxs4.Name = "UC_Btn_Down_report_zhxs4"
        Me.UC_Btn_Down_report_zhxs4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhxs4.TabIndex = 81
        Me.UC_Btn_Down_report_zhxs4.Text = " 销售报表"
        Me.UC_Btn_Down_report_zhxs4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhxs4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhxs4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkh4
        '
        Me.UC_Btn_Down_report_zhkh4.AutoSize = True
        Me.UC_Btn_Down_report_zhkh4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkh4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkh4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkh4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkh4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkh4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkh4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkh4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh4.Location = New System.Drawing.Point(403, 26)
        Me.UC_Btn_Down_report_zhkh4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkh4.Name = "UC_Btn_Down_report_zhkh4"
        Me.UC_Btn_Down_report_zhkh4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhkh4.TabIndex = 80
        Me.UC_Btn_Down_report_zhkh4.Text = " 客户报表"
        Me.UC_Btn_Down_report_zhkh4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkh4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkh4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhkc4
        '
        Me.UC_Btn_Down_report_zhkc4.AutoSize = True
        Me.UC_Btn_Down_report_zhkc4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhkc4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhkc4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhkc4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhkc4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhkc4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhkc4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhkc4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc4.Location = New System.Drawing.Point(271, 54)
        Me.UC_Btn_Down_report_zhkc4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhkc4.Name = "UC_Btn_Down_report_zhkc4"
        Me.UC_Btn_Down_report_zhkc4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhkc4.TabIndex = 79
        Me.UC_Btn_Down_report_zhkc4.Text = " 库存报表"
        Me.UC_Btn_Down_report_zhkc4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhkc4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhkc4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcx4
        '
        Me.UC_Btn_Down_report_zhcx4.AutoSize = True
        Me.UC_Btn_Down_report_zhcx4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcx4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcx4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcx4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcx4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcx4.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcx4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcx4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx4.Location = New System.Drawing.Point(271, 26)
        Me.UC_Btn_Down_report_zhcx4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcx4.Name = "UC_Btn_Down_report_zhcx4"
        Me.UC_Btn_Down_report_zhcx4.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcx4.TabIndex = 78
        Me.UC_Btn_Down_report_zhcx4.Text = " 综合查询"
        Me.UC_Btn_Down_report_zhcx4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcx4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcx4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_ywdjbz2
        '
        Me.UC_Btn_Down_base_ywdjbz2.AutoSize = True
        Me.UC_Btn_Down_base_ywdjbz2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_ywdjbz2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_ywdjbz2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_ywdjbz2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_ywdjbz2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_ywdjbz2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_ywdjbz2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_ywdjbz2.Image = CType(resources.GetObject("UC_Btn_Down_base_ywdjbz2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_ywdjbz2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_ywdjbz2.Location = New System.Drawing.Point(140, 54)
        Me.UC_Btn_Down_base_ywdjbz2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_ywdjbz2.Name = "UC_Btn_Down_base_ywdjbz2"
        Me.UC_Btn_Down_base_ywdjbz2.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_ywdjbz2.TabIndex = 44
        Me.UC_Btn_Down_base_ywdjbz2.Text = " 单据备注"
        Me.UC_Btn_Down_base_ywdjbz2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_ywdjbz2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_ywdjbz2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_storename4
        '
        Me.UC_Btn_Down_base_storename4.AutoSize = True
        Me.UC_Btn_Down_base_storename4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_storename4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_storename4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_storename4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_storename4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_storename4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_storename4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_storename4.Image = CType(resources.GetObject("UC_Btn_Down_base_storename4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_storename4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_storename4.Location = New System.Drawing.Point(140, 26)
        Me.UC_Btn_Down_base_storename4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_storename4.Name = "UC_Btn_Down_base_storename4"
        Me.UC_Btn_Down_base_storename4.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_storename4.TabIndex = 43
        Me.UC_Btn_Down_base_storename4.Text = "门店信息"
        Me.UC_Btn_Down_base_storename4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_storename4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_storename4.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_splb2
        '
        Me.UC_Btn_Down_base_splb2.AutoSize = True
        Me.UC_Btn_Down_base_splb2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_splb2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_splb2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_splb2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_splb2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_splb2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_splb2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_splb2.Image = CType(resources.GetObject("UC_Btn_Down_base_splb2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_splb2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_splb2.Location = New System.Drawing.Point(22, 54)
        Me.UC_Btn_Down_base_splb2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_splb2.Name = "UC_Btn_Down_base_splb2"
        Me.UC_Btn_Down_base_splb2.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_splb2.TabIndex = 42
        Me.UC_Btn_Down_base_splb2.Text = " 商品类别"
        Me.UC_Btn_Down_base_splb2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_splb2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_splb2.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_base_frmdoc4
        '
        Me.UC_Btn_Down_base_frmdoc4.AutoSize = True
        Me.UC_Btn_Down_base_frmdoc4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_base_frmdoc4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_base_frmdoc4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_base_frmdoc4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_base_frmdoc4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_base_frmdoc4.Image = CType(resources.GetObject("UC_Btn_Down_base_frmdoc4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_base_frmdoc4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc4.Location = New System.Drawing.Point(22, 26)
        Me.UC_Btn_Down_base_frmdoc4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_base_frmdoc4.Name = "UC_Btn_Down_base_frmdoc4"
        Me.UC_Btn_Down_base_frmdoc4.Size = New System.Drawing.Size(107, 24)
        Me.UC_Btn_Down_base_frmdoc4.TabIndex = 40
        Me.UC_Btn_Down_base_frmdoc4.Text = " 商品档案"
        Me.UC_Btn_Down_base_frmdoc4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_base_frmdoc4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_base_frmdoc4.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(22, 10)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 12)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "基础资料:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(268, 10)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 12)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "查询报表:"
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(794, 1)
        Me.Panel12.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.MistyRose
        Me.Label12.Location = New System.Drawing.Point(16, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "kcgl"
        Me.Label12.Visible = False
        '
        'PanMid_systool
        '
        Me.PanMid_systool.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_gsxx)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_ygxx)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_prnset)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_alltool)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_jz)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_sysset)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_printbq)
        Me.PanMid_systool.Controls.Add(Me.Uc_Btn_Mid_chgyg)
        Me.PanMid_systool.Controls.Add(Me.Panel10)
        Me.PanMid_systool.Controls.Add(Me.Label18)
        Me.PanMid_systool.Location = New System.Drawing.Point(411, 122)
        Me.PanMid_systool.Name = "PanMid_systool"
        Me.PanMid_systool.Size = New System.Drawing.Size(794, 410)
        Me.PanMid_systool.TabIndex = 22
        Me.PanMid_systool.Visible = False
        '
        'Uc_Btn_Mid_gsxx
        '
        Me.Uc_Btn_Mid_gsxx.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_gsxx.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_gsxx.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_gsxx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_gsxx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_gsxx.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_gsxx.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_gsxx.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_gsxx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_gsxx.Location = New System.Drawing.Point(293, 39)
        Me.Uc_Btn_Mid_gsxx.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_gsxx.Name = "Uc_Btn_Mid_gsxx"
        Me.Uc_Btn_Mid_gsxx.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_gsxx.TabIndex = 2
        Me.Uc_Btn_Mid_gsxx.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_ygxx
        '
        Me.Uc_Btn_Mid_ygxx.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_ygxx.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_ygxx.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_ygxx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_ygxx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_ygxx.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_ygxx.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_ygxx.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_ygxx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_ygxx.Location = New System.Drawing.Point(62, 39)
        Me.Uc_Btn_Mid_ygxx.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_ygxx.Name = "Uc_Btn_Mid_ygxx"
        Me.Uc_Btn_Mid_ygxx.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_ygxx.TabIndex = 0
        Me.Uc_Btn_Mid_ygxx.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_prnset
        '
        Me.Uc_Btn_Mid_prnset.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_prnset.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_prnset.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_prnset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_prnset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_prnset.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_prnset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_prnset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_prnset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_prnset.Location = New System.Drawing.Point(293, 175)
        Me.Uc_Btn_Mid_prnset.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_prnset.Name = "Uc_Btn_Mid_prnset"
        Me.Uc_Btn_Mid_prnset.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_prnset.TabIndex = 6
        Me.Uc_Btn_Mid_prnset.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_alltool
        '
        Me.Uc_Btn_Mid_alltool.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_alltool.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_alltool.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_alltool.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_alltool.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_alltool.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_alltool.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_alltool.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_alltool.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_alltool.Location = New System.Drawing.Point(409, 175)
        Me.Uc_Btn_Mid_alltool.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_alltool.Name = "Uc_Btn_Mid_alltool"
        Me.Uc_Btn_Mid_alltool.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_alltool.TabIndex = 7
        Me.Uc_Btn_Mid_alltool.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_jz
        '
        Me.Uc_Btn_Mid_jz.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jz.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_jz.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_jz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_jz.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_jz.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_jz.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jz.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_jz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_jz.Location = New System.Drawing.Point(409, 39)
        Me.Uc_Btn_Mid_jz.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_jz.Name = "Uc_Btn_Mid_jz"
        Me.Uc_Btn_Mid_jz.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_jz.TabIndex = 3
        Me.Uc_Btn_Mid_jz.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_sysset
        '
        Me.Uc_Btn_Mid_sysset.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_sysset.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_sysset.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_sysset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_sysset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_sysset.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_sysset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_sysset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_sysset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_sysset.Location = New System.Drawing.Point(178, 39)
        Me.Uc_Btn_Mid_sysset.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_sysset.Name = "Uc_Btn_Mid_sysset"
        Me.Uc_Btn_Mid_sysset.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_sysset.TabIndex = 1
        Me.Uc_Btn_Mid_sysset.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_printbq
        '
        Me.Uc_Btn_Mid_printbq.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_printbq.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_printbq.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_printbq.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_printbq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_printbq.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_printbq.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_printbq.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_printbq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_printbq.Location = New System.Drawing.Point(178, 175)
        Me.Uc_Btn_Mid_printbq.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_printbq.Name = "Uc_Btn_Mid_printbq"
        Me.Uc_Btn_Mid_printbq.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_printbq.TabIndex = 5
        Me.Uc_Btn_Mid_printbq.UseVisualStyleBackColor = False
        '
        'Uc_Btn_Mid_chgyg
        '
        Me.Uc_Btn_Mid_chgyg.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_chgyg.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_chgyg.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_chgyg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_chgyg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_chgyg.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_chgyg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_chgyg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_chgyg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Uc_Btn_Mid_chgyg.Location = New System.Drawing.Point(62, 175)
        Me.Uc_Btn_Mid_chgyg.Margin = New System.Windows.Forms.Padding(2)
        Me.Uc_Btn_Mid_chgyg.Name = "Uc_Btn_Mid_chgyg"
        Me.Uc_Btn_Mid_chgyg.Size = New System.Drawing.Size(90, 95)
        Me.Uc_Btn_Mid_chgyg.TabIndex = 4
        Me.Uc_Btn_Mid_chgyg.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhcw6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhywy6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhhy6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhcg6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhgys6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhxs6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhkh6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhkc6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_report_zhcx6)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_base_about)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_base_ygxx)
        Me.Panel10.Controls.Add(Me.UC_Btn_Down_base_gsxx)
        Me.Panel10.Controls.Add(Me.Label16)
        Me.Panel10.Controls.Add(Me.Label17)
        Me.Panel10.Controls.Add(Me.Panel13)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 290)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(794, 120)
        Me.Panel10.TabIndex = 22
        '
        'UC_Btn_Down_report_zhcw6
        '
        Me.UC_Btn_Down_report_zhcw6.AutoSize = True
        Me.UC_Btn_Down_report_zhcw6.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcw6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcw6.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcw6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcw6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcw6.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcw6.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcw6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw6.Location = New System.Drawing.Point(535, 84)
        Me.UC_Btn_Down_report_zhcw6.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcw6.Name = "UC_Btn_Down_report_zhcw6"
        Me.UC_Btn_Down_report_zhcw6.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcw6.TabIndex = 77
        Me.UC_Btn_Down_report_zhcw6.Text = " 财务、运营"
        Me.UC_Btn_Down_report_zhcw6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcw6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcw6.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhywy6
        '
        Me.UC_Btn_Down_report_zhywy6.AutoSize = True
        Me.UC_Btn_Down_report_zhywy6.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhywy6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhywy6.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhywy6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhywy6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhywy6.Image = CType(resources.GetObject("UC_Btn_Down_report_zhywy6.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhywy6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy6.Location = New System.Drawing.Point(403, 84)
        Me.UC_Btn_Down_report_zhywy6.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhywy6.Name = "UC_Btn_Down_report_zhywy6"
        Me.UC_Btn_Down_report_zhywy6.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhywy6.TabIndex = 76
        Me.UC_Btn_Down_report_zhywy6.Text = " 业务员报表"
        Me.UC_Btn_Down_report_zhywy6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhywy6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhywy6.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhhy6
        '
        Me.UC_Btn_Down_report_zhhy6.AutoSize = True
        Me.UC_Btn_Down_report_zhhy6.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhhy6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhhy6.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhhy6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhhy6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhhy6.Image = CType(resources.GetObject("UC_Btn_Down_report_zhhy6.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhhy6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy6.Location = New System.Drawing.Point(271, 84)
        Me.UC_Btn_Down_report_zhhy6.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhhy6.Name = "UC_Btn_Down_report_zhhy6"
        Me.UC_Btn_Down_report_zhhy6.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhhy6.TabIndex = 75
        Me.UC_Btn_Down_report_zhhy6.Text = " 会员报表"
        Me.UC_Btn_Down_report_zhhy6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhhy6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhhy6.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhcg6
        '
        Me.UC_Btn_Down_report_zhcg6.AutoSize = True
        Me.UC_Btn_Down_report_zhcg6.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhcg6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhcg6.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhcg6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhcg6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhcg6.Image = CType(resources.GetObject("UC_Btn_Down_report_zhcg6.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhcg6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg6.Location = New System.Drawing.Point(535, 54)
        Me.UC_Btn_Down_report_zhcg6.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhcg6.Name = "UC_Btn_Down_report_zhcg6"
        Me.UC_Btn_Down_report_zhcg6.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhcg6.TabIndex = 74
        Me.UC_Btn_Down_report_zhcg6.Text = " 采购报表"
        Me.UC_Btn_Down_report_zhcg6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhcg6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhcg6.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhgys6
        '
        Me.UC_Btn_Down_report_zhgys6.AutoSize = True
        Me.UC_Btn_Down_report_zhgys6.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhgys6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhgys6.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhgys6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhgys6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report_zhgys6.Image = CType(resources.GetObject("UC_Btn_Down_report_zhgys6.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report_zhgys6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys6.Location = New System.Drawing.Point(535, 26)
        Me.UC_Btn_Down_report_zhgys6.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report_zhgys6.Name = "UC_Btn_Down_report_zhgys6"
        Me.UC_Btn_Down_report_zhgys6.Size = New System.Drawing.Size(120, 23)
        Me.UC_Btn_Down_report_zhgys6.TabIndex = 73
        Me.UC_Btn_Down_report_zhgys6.Text = " 供应商报表"
        Me.UC_Btn_Down_report_zhgys6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.UC_Btn_Down_report_zhgys6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report_zhgys6.UseVisualStyleBackColor = False
        '
        'UC_Btn_Down_report_zhxs6
        '
        Me.UC_Btn_Down_report_zhxs6.AutoSize = True
        Me.UC_Btn_Down_report_zhxs6.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report_zhxs6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report_zhxs6.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report_zhxs6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report_zhxs6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
