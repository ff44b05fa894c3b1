<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_msgcent_list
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmset_hyxcx_msgcent_list))
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btntalk = New System.Windows.Forms.Button()
        Me.btnorder_list = New System.Windows.Forms.Button()
        Me.btnhistory = New System.Windows.Forms.Button()
        Me.btnsend_msg = New System.Windows.Forms.Button()
        Me.btnread_all = New System.Windows.Forms.Button()
        Me.btnread_simp = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.nudauto = New System.Windows.Forms.NumericUpDown()
        Me.chkauto = New System.Windows.Forms.CheckBox()
        Me.ChkAuto_Open_msgcent = New System.Windows.Forms.CheckBox()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panmain.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.nudauto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(918, 44)
        Me.Pan_btn.TabIndex = 19
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btntalk)
        Me.Panel2.Controls.Add(Me.btnorder_list)
        Me.Panel2.Controls.Add(Me.btnhistory)
        Me.Panel2.Controls.Add(Me.btnsend_msg)
        Me.Panel2.Controls.Add(Me.btnread_all)
        Me.Panel2.Controls.Add(Me.btnread_simp)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(920, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(797, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 9
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(722, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 8
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(635, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 7
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btntalk
        '
        Me.btntalk.AutoSize = True
        Me.btntalk.Dock = System.Windows.Forms.DockStyle.Left
        Me.btntalk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntalk.Location = New System.Drawing.Point(560, 5)
        Me.btntalk.Name = "btntalk"
        Me.btntalk.Size = New System.Drawing.Size(75, 30)
        Me.btntalk.TabIndex = 6
        Me.btntalk.Text = "客服"
        Me.btntalk.UseVisualStyleBackColor = True
        '
        'btnorder_list
        '
        Me.btnorder_list.AutoSize = True
        Me.btnorder_list.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnorder_list.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnorder_list.Location = New System.Drawing.Point(485, 5)
        Me.btnorder_list.Name = "btnorder_list"
        Me.btnorder_list.Size = New System.Drawing.Size(75, 30)
        Me.btnorder_list.TabIndex = 5
        Me.btnorder_list.Text = "订单列表"
        Me.btnorder_list.UseVisualStyleBackColor = True
        '
        'btnhistory
        '
        Me.btnhistory.AutoSize = True
        Me.btnhistory.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnhistory.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhistory.Location = New System.Drawing.Point(386, 5)
        Me.btnhistory.Name = "btnhistory"
        Me.btnhistory.Size = New System.Drawing.Size(99, 30)
        Me.btnhistory.TabIndex = 4
        Me.btnhistory.Text = "&T 查看消息历史"
        Me.btnhistory.UseVisualStyleBackColor = True
        '
        'btnsend_msg
        '
        Me.btnsend_msg.AutoSize = True
        Me.btnsend_msg.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsend_msg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsend_msg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsend_msg.Location = New System.Drawing.Point(266, 5)
        Me.btnsend_msg.Name = "btnsend_msg"
        Me.btnsend_msg.Size = New System.Drawing.Size(120, 30)
        Me.btnsend_msg.TabIndex = 3
        Me.btnsend_msg.Text = "&S 向客户发送消息"
        Me.btnsend_msg.UseVisualStyleBackColor = True
        '
        'btnread_all
        '
        Me.btnread_all.AutoSize = True
        Me.btnread_all.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnread_all.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnread_all.Location = New System.Drawing.Point(155, 5)
        Me.btnread_all.Name = "btnread_all"
        Me.btnread_all.Size = New System.Drawing.Size(111, 30)
        Me.btnread_all.TabIndex = 2
        Me.btnread_all.Text = "置所有消息为已读"
        Me.btnread_all.UseVisualStyleBackColor = True
        '
        'btnread_simp
        '
        Me.btnread_simp.AutoSize = True
        Me.btnread_simp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnread_simp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnread_simp.Location = New System.Drawing.Point(79, 5)
        Me.btnread_simp.Name = "btnread_simp"
        Me.btnread_simp.Size = New System.Drawing.Size(76, 30)
        Me.btnread_simp.TabIndex = 1
        Me.btnread_simp.Text = "查看消息"
        Me.btnread_simp.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 刷新"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.Panel9)
        Me.panmain.Controls.Add(Me.ChkAuto_Open_msgcent)
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(918, 35)
        Me.panmain.TabIndex = 20
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.nudauto)
        Me.Panel9.Controls.Add(Me.chkauto)
        Me.Panel9.Location = New System.Drawing.Point(323, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(235, 27)
        Me.Panel9.TabIndex = 720
        '
        'nudauto
        '
        Me.nudauto.Location = New System.Drawing.Point(149, 3)
        Me.nudauto.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudauto.Name = "nudauto"
        Me.nudauto.Size = New System.Drawing.Size(65, 21)
        Me.nudauto.TabIndex = 1
        Me.nudauto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudauto.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'chkauto
        '
        Me.chkauto.AutoSize = True
        Me.chkauto.Checked = True
        Me.chkauto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkauto.ForeColor = System.Drawing.Color.White
        Me.chkauto.Location = New System.Drawing.Point(17, 8)
        Me.chkauto.Name = "chkauto"
        Me.chkauto.Size = New System.Drawing.Size(126, 16)
        Me.chkauto.TabIndex = 0
        Me.chkauto.Text = "自动刷新,频率(秒)"
        Me.chkauto.UseVisualStyleBackColor = True
        '
        'ChkAuto_Open_msgcent
        '
        Me.ChkAuto_Open_msgcent.AutoSize = True
        Me.ChkAuto_Open_msgcent.ForeColor = System.Drawing.Color.White
        Me.ChkAuto_Open_msgcent.Location = New System.Drawing.Point(222, 13)
        Me.ChkAuto_Open_msgcent.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkAuto_Open_msgcent.Name = "ChkAuto_Open_msgcent"
        Me.ChkAuto_Open_msgcent.Size = New System.Drawing.Size(96, 16)
        Me.ChkAuto_Open_msgcent.TabIndex = 719
        Me.ChkAuto_Open_msgcent.Text = "开机自动打开"
        Me.ChkAuto_Open_msgcent.UseVisualStyleBackColor = True
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(178, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微商城--消息中心"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 11.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 11.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 79)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(918, 463)
        Me.DGV.TabIndex = 21
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 200000
        '
        'frmset_hyxcx_msgcent_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(918, 542)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmset_hyxcx_msgcent_list"
        Me.Text = "微商城--消息中心"
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.nudauto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnhistory As System.Windows.Forms.Button
    Friend WithEvents btnread_all As System.Windows.Forms.Button
    Friend WithEvents btnread_simp As System.Windows.Forms.Button
    Friend WithEvents btnsend_msg As System.Windows.Forms.Button
    Friend WithEvents ChkAuto_Open_msgcent As System.Windows.Forms.CheckBox
    Friend WithEvents btntalk As System.Windows.Forms.Button
    Friend WithEvents btnorder_list As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents nudauto As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkauto As System.Windows.Forms.CheckBox
End Class
