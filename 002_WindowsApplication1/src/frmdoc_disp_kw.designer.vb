<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdoc_disp_kw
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnqrcode_kw = New System.Windows.Forms.Button()
        Me.btnkw_del = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.btnkw_add = New System.Windows.Forms.Button()
        Me.btnkwgl = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(552, 399)
        Me.DGV.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnqrcode_kw)
        Me.Panel1.Controls.Add(Me.btnkwgl)
        Me.Panel1.Controls.Add(Me.btnkw_del)
        Me.Panel1.Controls.Add(Me.BtnPrn)
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.btnkw_add)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 399)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(552, 40)
        Me.Panel1.TabIndex = 2
        '
        'btnqrcode_kw
        '
        Me.btnqrcode_kw.AutoSize = True
        Me.btnqrcode_kw.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnqrcode_kw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnqrcode_kw.Location = New System.Drawing.Point(214, 2)
        Me.btnqrcode_kw.Name = "btnqrcode_kw"
        Me.btnqrcode_kw.Size = New System.Drawing.Size(93, 36)
        Me.btnqrcode_kw.TabIndex = 16
        Me.btnqrcode_kw.Text = "库位二维码"
        Me.btnqrcode_kw.UseVisualStyleBackColor = True
        '
        'btnkw_del
        '
        Me.btnkw_del.AutoSize = True
        Me.btnkw_del.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkw_del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkw_del.Location = New System.Drawing.Point(77, 2)
        Me.btnkw_del.Name = "btnkw_del"
        Me.btnkw_del.Size = New System.Drawing.Size(75, 36)
        Me.btnkw_del.TabIndex = 15
        Me.btnkw_del.Text = "删除库位"
        Me.btnkw_del.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(400, 2)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(75, 36)
        Me.BtnPrn.TabIndex = 12
        Me.BtnPrn.Text = "&P 打印输出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(475, 2)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 36)
        Me.Btnclose.TabIndex = 13
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnkw_add
        '
        Me.btnkw_add.AutoSize = True
        Me.btnkw_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnkw_add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkw_add.Location = New System.Drawing.Point(2, 2)
        Me.btnkw_add.Name = "btnkw_add"
        Me.btnkw_add.Size = New System.Drawing.Size(75, 36)
        Me.btnkw_add.TabIndex = 14
        Me.btnkw_add.Text = "添加库位"
        Me.btnkw_add.UseVisualStyleBackColor = True
        '
        'btnkwgl
        '
        Me.btnkwgl.AutoSize = True
        Me.btnkwgl.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnkwgl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkwgl.Location = New System.Drawing.Point(307, 2)
        Me.btnkwgl.Name = "btnkwgl"
        Me.btnkwgl.Size = New System.Drawing.Size(93, 36)
        Me.btnkwgl.TabIndex = 17
        Me.btnkwgl.Text = "库位信息维护"
        Me.btnkwgl.UseVisualStyleBackColor = True
        '
        'frmdoc_disp_kw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(552, 439)
        Me.ControlBox = False
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmdoc_disp_kw"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品库位分布"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents btnkw_del As System.Windows.Forms.Button
    Friend WithEvents btnkw_add As System.Windows.Forms.Button
    Friend WithEvents btnqrcode_kw As System.Windows.Forms.Button
    Friend WithEvents btnkwgl As System.Windows.Forms.Button
End Class
