<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdjj_ljhd_find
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.btnchg = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DTPyxq_end2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPyxq_end1 = New System.Windows.Forms.DateTimePicker()
        Me.chkzs_end = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txthdmc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPyxq_start2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPyxq_start1 = New System.Windows.Forms.DateTimePicker()
        Me.chkzs_start = New System.Windows.Forms.CheckBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.btnselect_simp = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.BtnDel)
        Me.Panel2.Controls.Add(Me.btnchg)
        Me.Panel2.Controls.Add(Me.BtnAdd)
        Me.Panel2.Controls.Add(Me.btnselect_simp)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(904, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(567, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(68, 30)
        Me.Btnclose.TabIndex = 7
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(499, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(68, 30)
        Me.BtnHelp.TabIndex = 6
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(431, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(68, 30)
        Me.BtnDgvSet.TabIndex = 5
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(344, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 4
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'BtnDel
        '
        Me.BtnDel.AutoSize = True
        Me.BtnDel.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.Location = New System.Drawing.Point(276, 5)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(68, 30)
        Me.BtnDel.TabIndex = 3
        Me.BtnDel.Text = "&D 删除"
        Me.BtnDel.UseVisualStyleBackColor = True
        '
        'btnchg
        '
        Me.btnchg.AutoSize = True
        Me.btnchg.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchg.Location = New System.Drawing.Point(208, 5)
        Me.btnchg.Name = "btnchg"
        Me.btnchg.Size = New System.Drawing.Size(68, 30)
        Me.btnchg.TabIndex = 2
        Me.btnchg.Text = "&G 更改"
        Me.btnchg.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.AutoSize = True
        Me.BtnAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(140, 5)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(68, 30)
        Me.BtnAdd.TabIndex = 1
        Me.BtnAdd.Text = "&A 增加"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(68, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 查询"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(908, 35)
        Me.Panel1.TabIndex = 22
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(156, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微商城领券活动"
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.Label4)
        Me.Pan_find.Controls.Add(Me.DTPyxq_end2)
        Me.Pan_find.Controls.Add(Me.DTPyxq_end1)
        Me.Pan_find.Controls.Add(Me.chkzs_end)
        Me.Pan_find.Controls.Add(Me.Label5)
        Me.Pan_find.Controls.Add(Me.txthdmc)
        Me.Pan_find.Controls.Add(Me.Label2)
        Me.Pan_find.Controls.Add(Me.DTPyxq_start2)
        Me.Pan_find.Controls.Add(Me.DTPyxq_start1)
        Me.Pan_find.Controls.Add(Me.chkzs_start)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(908, 109)
        Me.Pan_find.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(326, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 765
        Me.Label4.Text = "到"
        '
        'DTPyxq_end2
        '
        Me.DTPyxq_end2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_end2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_end2.Location = New System.Drawing.Point(353, 74)
        Me.DTPyxq_end2.Name = "DTPyxq_end2"
        Me.DTPyxq_end2.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_end2.TabIndex = 11
        '
        'DTPyxq_end1
        '
        Me.DTPyxq_end1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_end1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_end1.Location = New System.Drawing.Point(162, 74)
        Me.DTPyxq_end1.Name = "DTPyxq_end1"
        Me.DTPyxq_end1.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_end1.TabIndex = 10
        '
        'chkzs_end
        '
        Me.chkzs_end.AutoSize = True
        Me.chkzs_end.Location = New System.Drawing.Point(24, 79)
        Me.chkzs_end.Name = "chkzs_end"
        Me.chkzs_end.Size = New System.Drawing.Size(132, 16)
        Me.chkzs_end.TabIndex = 9
        Me.chkzs_end.Text = "领券时间范围_终止:"
        Me.chkzs_end.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 756
        Me.Label5.Text = "活动名称:"
        '
        'txthdmc
        '
        Me.txthdmc.Location = New System.Drawing.Point(89, 10)
        Me.txthdmc.Name = "txthdmc"
        Me.txthdmc.Size = New System.Drawing.Size(229, 21)
        Me.txthdmc.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(326, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 725
        Me.Label2.Text = "到"
        '
        'DTPyxq_start2
        '
        Me.DTPyxq_start2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_start2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_start2.Location = New System.Drawing.Point(353, 45)
        Me.DTPyxq_start2.Name = "DTPyxq_start2"
        Me.DTPyxq_start2.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_start2.TabIndex = 8
        '
        'DTPyxq_start1
        '
        Me.DTPyxq_start1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_start1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_start1.Location = New System.Drawing.Point(162, 45)
        Me.DTPyxq_start1.Name = "DTPyxq_start1"
        Me.DTPyxq_start1.Size = New System.Drawing.Size(156, 21)
        Me.DTPyxq_start1.TabIndex = 7
        '
        'chkzs_start
        '
        Me.chkzs_start.AutoSize = True
        Me.chkzs_start.Location = New System.Drawing.Point(24, 50)
        Me.chkzs_start.Name = "chkzs_start"
        Me.chkzs_start.Size = New System.Drawing.Size(132, 16)
        Me.chkzs_start.TabIndex = 6
        Me.chkzs_start.Text = "领券时间范围_起始:"
        Me.chkzs_start.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(0, 188)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(908, 487)
        Me.DGV.TabIndex = 19
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(908, 44)
        Me.Pan_btn.TabIndex = 21
        '
        'btnselect_simp
        '
        Me.btnselect_simp.AutoSize = True
        Me.btnselect_simp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnselect_simp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnselect_simp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect_simp.Location = New System.Drawing.Point(72, 5)
        Me.btnselect_simp.Name = "btnselect_simp"
        Me.btnselect_simp.Size = New System.Drawing.Size(68, 30)
        Me.btnselect_simp.TabIndex = 11
        Me.btnselect_simp.Text = "选取"
        Me.btnselect_simp.UseVisualStyleBackColor = True
        Me.btnselect_simp.Visible = False
        '
        'frmdjj_ljhd_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 675)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmdjj_ljhd_find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "微商城领券活动"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents btnchg As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPyxq_end2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPyxq_end1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkzs_end As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txthdmc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPyxq_start2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPyxq_start1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkzs_start As System.Windows.Forms.CheckBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents btnselect_simp As System.Windows.Forms.Button

End Class
