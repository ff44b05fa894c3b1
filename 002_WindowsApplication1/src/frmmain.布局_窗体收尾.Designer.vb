Partial Class frmmain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.UC_Btn_Down_report7.UseVisualStyleBackColor = False
        Me.UC_Btn_Down_report8.AutoSize = True
        Me.UC_Btn_Down_report8.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report8.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report8.Image = CType(resources.GetObject("UC_Btn_Down_report8.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report8.Location = New System.Drawing.Point(59, 178)
        Me.UC_Btn_Down_report8.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report8.Name = "UC_Btn_Down_report8"
        Me.UC_Btn_Down_report8.Size = New System.Drawing.Size(120, 25)
        Me.UC_Btn_Down_report8.TabIndex = 46
        Me.UC_Btn_Down_report8.Text = " 盘点单查询"
        Me.UC_Btn_Down_report8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report8.UseVisualStyleBackColor = False
        Me.UC_Btn_Down_report1.AutoSize = True
        Me.UC_Btn_Down_report1.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report1.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report1.Image = CType(resources.GetObject("UC_Btn_Down_report1.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report1.Location = New System.Drawing.Point(59, 149)
        Me.UC_Btn_Down_report1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report1.Name = "UC_Btn_Down_report1"
        Me.UC_Btn_Down_report1.Size = New System.Drawing.Size(127, 25)
        Me.UC_Btn_Down_report1.TabIndex = 45
        Me.UC_Btn_Down_report1.Text = " 采购进货单查询"
        Me.UC_Btn_Down_report1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report1.UseVisualStyleBackColor = False
        Me.UC_Btn_Down_report2.AutoSize = True
        Me.UC_Btn_Down_report2.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report2.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report2.Image = CType(resources.GetObject("UC_Btn_Down_report2.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report2.Location = New System.Drawing.Point(59, 120)
        Me.UC_Btn_Down_report2.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report2.Name = "UC_Btn_Down_report2"
        Me.UC_Btn_Down_report2.Size = New System.Drawing.Size(127, 25)
        Me.UC_Btn_Down_report2.TabIndex = 44
        Me.UC_Btn_Down_report2.Text = " 批发销售单查询"
        Me.UC_Btn_Down_report2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report2.UseVisualStyleBackColor = False
        Me.UC_Btn_Down_report3.AutoSize = True
        Me.UC_Btn_Down_report3.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report3.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report3.Image = CType(resources.GetObject("UC_Btn_Down_report3.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report3.Location = New System.Drawing.Point(59, 91)
        Me.UC_Btn_Down_report3.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report3.Name = "UC_Btn_Down_report3"
        Me.UC_Btn_Down_report3.Size = New System.Drawing.Size(120, 25)
        Me.UC_Btn_Down_report3.TabIndex = 43
        Me.UC_Btn_Down_report3.Text = " 出入金查询"
        Me.UC_Btn_Down_report3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report3.UseVisualStyleBackColor = False
        Me.UC_Btn_Down_report4.AutoSize = True
        Me.UC_Btn_Down_report4.BackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UC_Btn_Down_report4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UC_Btn_Down_report4.FlatAppearance.BorderSize = 0
        Me.UC_Btn_Down_report4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UC_Btn_Down_report4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UC_Btn_Down_report4.Image = CType(resources.GetObject("UC_Btn_Down_report4.Image"), System.Drawing.Image)
        Me.UC_Btn_Down_report4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report4.Location = New System.Drawing.Point(59, 62)
        Me.UC_Btn_Down_report4.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_Btn_Down_report4.Name = "UC_Btn_Down_report4"
        Me.UC_Btn_Down_report4.Size = New System.Drawing.Size(120, 25)
        Me.UC_Btn_Down_report4.TabIndex = 42
        Me.UC_Btn_Down_report4.Text = " 零售单查询"
        Me.UC_Btn_Down_report4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UC_Btn_Down_report4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UC_Btn_Down_report4.UseVisualStyleBackColor = False
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(39, 28)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 22)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "单据查询"
        Me.TimerAutoBak.Enabled = True
        Me.TimerAutoBak.Interval = 60000
        Me.TimerSoft_update.Interval = 1000
        Me.ContextMenuStrip_djj.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查询代金券ToolStripMenuItem1, Me.ToolStripMenuItem16, Me.新增代金券ToolStripMenuItem1, Me.零售自动赠券ToolStripMenuItem1})
        Me.ContextMenuStrip_djj.Name = "ContextMenuStrip_djj"
        Me.ContextMenuStrip_djj.Size = New System.Drawing.Size(209, 76)
        Me.查询代金券ToolStripMenuItem1.Name = "查询代金券ToolStripMenuItem1"
        Me.查询代金券ToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.查询代金券ToolStripMenuItem1.Text = "查询代金券"
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(205, 6)
        Me.新增代金券ToolStripMenuItem1.Name = "新增代金券ToolStripMenuItem1"
        Me.新增代金券ToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.新增代金券ToolStripMenuItem1.Text = "手工新增代金券"
        Me.零售自动赠券ToolStripMenuItem1.Name = "零售自动赠券ToolStripMenuItem1"
        Me.零售自动赠券ToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.零售自动赠券ToolStripMenuItem1.Text = "零售自动赠送代金券活动"
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(149, 6)
        Me.书单ToolStripMenuItem.Name = "书单ToolStripMenuItem"
        Me.书单ToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.书单ToolStripMenuItem.Text = "学校书单"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1020, 694)
        Me.Controls.Add(Me.PanMid_sale)
        Me.Controls.Add(Me.PanMid_kcgl)
        Me.Controls.Add(Me.PanMid_systool)
        Me.Controls.Add(Me.PanMid_base)
        Me.Controls.Add(Me.PanMid_qtyw)
        Me.Controls.Add(Me.PanMid_cgjh)
        Me.Controls.Add(Me.PanMid_exit)
        Me.Controls.Add(Me.PanMid_report)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Pan_Left)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "frmmain"
        Me.Text = "云帆图书销售管理系统"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Pan_Left.ResumeLayout(False)
        Me.Pan_Left.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanMid_base.ResumeLayout(False)
        Me.PanMid_base.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ContextMenu_kcgl.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanMid_sale.ResumeLayout(False)
        Me.PanMid_sale.PerformLayout()
        Me.PanMid_cgjh.ResumeLayout(False)
        Me.PanMid_cgjh.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.PanMid_qtyw.ResumeLayout(False)
        Me.PanMid_qtyw.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.PanMid_kcgl.ResumeLayout(False)
        Me.PanMid_kcgl.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.PanMid_systool.ResumeLayout(False)
        Me.PanMid_systool.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.ContextMenu_tool.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenu_ShortCuts_Key.ResumeLayout(False)
        Me.PanMid_report.ResumeLayout(False)
        Me.PanMid_report.PerformLayout()
        Me.ContextMenuStrip_djj.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
