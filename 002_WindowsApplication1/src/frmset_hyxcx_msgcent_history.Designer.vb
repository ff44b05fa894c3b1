<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_msgcent_history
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Pansplist = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panmain.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Pansplist.SuspendLayout()
        Me.SuspendLayout()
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
        Me.DGV.Location = New System.Drawing.Point(0, 156)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(662, 516)
        Me.DGV.TabIndex = 24
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(662, 35)
        Me.panmain.TabIndex = 23
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(178, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微商城--消息历史"
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(241, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 3
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(166, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 2
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(662, 44)
        Me.Pan_btn.TabIndex = 22
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(766, 40)
        Me.Panel2.TabIndex = 0
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(79, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 1
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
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
        'Pansplist
        '
        Me.Pansplist.Controls.Add(Me.Label10)
        Me.Pansplist.Controls.Add(Me.txthykh)
        Me.Pansplist.Controls.Add(Me.DTPrq2)
        Me.Pansplist.Controls.Add(Me.DTPrq1)
        Me.Pansplist.Controls.Add(Me.Label1)
        Me.Pansplist.Controls.Add(Me.Label29)
        Me.Pansplist.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pansplist.Location = New System.Drawing.Point(0, 79)
        Me.Pansplist.Name = "Pansplist"
        Me.Pansplist.Size = New System.Drawing.Size(662, 77)
        Me.Pansplist.TabIndex = 44
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(290, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 696
        Me.Label10.Text = "会员卡号:"
        '
        'txthykh
        '
        Me.txthykh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthykh.Location = New System.Drawing.Point(356, 15)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(134, 21)
        Me.txthykh.TabIndex = 693
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(87, 42)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq2.TabIndex = 692
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(87, 11)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq1.TabIndex = 691
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 695
        Me.Label1.Text = "终止日期:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(22, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 694
        Me.Label29.Text = "起始日期:"
        '
        'frmset_hyxcx_msgcent_history
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(662, 672)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pansplist)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Name = "frmset_hyxcx_msgcent_history"
        Me.Text = "微商城--消息历史"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pansplist.ResumeLayout(False)
        Me.Pansplist.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Pansplist As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
