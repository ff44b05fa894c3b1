<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_imglist
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.Panbtn = New System.Windows.Forms.Panel()
        Me.btndown = New System.Windows.Forms.Button()
        Me.btnup = New System.Windows.Forms.Button()
        Me.btncls = New System.Windows.Forms.Button()
        Me.btndel = New System.Windows.Forms.Button()
        Me.btnlook = New System.Windows.Forms.Button()
        Me.btnpastefile = New System.Windows.Forms.Button()
        Me.btnpaste = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.pic = New System.Windows.Forms.PictureBox()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panbtn.SuspendLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(564, 222)
        Me.DGV.TabIndex = 5
        '
        'Panbtn
        '
        Me.Panbtn.Controls.Add(Me.pic)
        Me.Panbtn.Controls.Add(Me.btndown)
        Me.Panbtn.Controls.Add(Me.btnup)
        Me.Panbtn.Controls.Add(Me.btncls)
        Me.Panbtn.Controls.Add(Me.btndel)
        Me.Panbtn.Controls.Add(Me.btnlook)
        Me.Panbtn.Controls.Add(Me.btnpastefile)
        Me.Panbtn.Controls.Add(Me.btnpaste)
        Me.Panbtn.Controls.Add(Me.btnadd)
        Me.Panbtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panbtn.Location = New System.Drawing.Point(0, 222)
        Me.Panbtn.Name = "Panbtn"
        Me.Panbtn.Size = New System.Drawing.Size(564, 40)
        Me.Panbtn.TabIndex = 6
        '
        'btndown
        '
        Me.btndown.AutoSize = True
        Me.btndown.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndown.Location = New System.Drawing.Point(493, 0)
        Me.btndown.Name = "btndown"
        Me.btndown.Size = New System.Drawing.Size(55, 40)
        Me.btndown.TabIndex = 7
        Me.btndown.Text = "下移↓"
        Me.btndown.UseVisualStyleBackColor = True
        '
        'btnup
        '
        Me.btnup.AutoSize = True
        Me.btnup.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnup.Location = New System.Drawing.Point(438, 0)
        Me.btnup.Name = "btnup"
        Me.btnup.Size = New System.Drawing.Size(55, 40)
        Me.btnup.TabIndex = 6
        Me.btnup.Text = "上移↑"
        Me.btnup.UseVisualStyleBackColor = True
        '
        'btncls
        '
        Me.btncls.AutoSize = True
        Me.btncls.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncls.Location = New System.Drawing.Point(383, 0)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(55, 40)
        Me.btncls.TabIndex = 5
        Me.btncls.Text = "清空"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.AutoSize = True
        Me.btndel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndel.Location = New System.Drawing.Point(328, 0)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(55, 40)
        Me.btndel.TabIndex = 4
        Me.btndel.Text = "删除"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'btnlook
        '
        Me.btnlook.AutoSize = True
        Me.btnlook.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook.Location = New System.Drawing.Point(273, 0)
        Me.btnlook.Name = "btnlook"
        Me.btnlook.Size = New System.Drawing.Size(55, 40)
        Me.btnlook.TabIndex = 3
        Me.btnlook.Text = "查看"
        Me.btnlook.UseVisualStyleBackColor = True
        '
        'btnpastefile
        '
        Me.btnpastefile.AutoSize = True
        Me.btnpastefile.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnpastefile.Location = New System.Drawing.Point(174, 0)
        Me.btnpastefile.Name = "btnpastefile"
        Me.btnpastefile.Size = New System.Drawing.Size(99, 40)
        Me.btnpastefile.TabIndex = 2
        Me.btnpastefile.Text = "从复制文件导入"
        Me.btnpastefile.UseVisualStyleBackColor = True
        '
        'btnpaste
        '
        Me.btnpaste.AutoSize = True
        Me.btnpaste.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnpaste.Location = New System.Drawing.Point(87, 0)
        Me.btnpaste.Name = "btnpaste"
        Me.btnpaste.Size = New System.Drawing.Size(87, 40)
        Me.btnpaste.TabIndex = 1
        Me.btnpaste.Text = "从截图导入"
        Me.btnpaste.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.AutoSize = True
        Me.btnadd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnadd.Location = New System.Drawing.Point(0, 0)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(87, 40)
        Me.btnadd.TabIndex = 0
        Me.btnadd.Text = "选择图片文件"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'pic
        '
        Me.pic.Location = New System.Drawing.Point(552, 23)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(8, 13)
        Me.pic.TabIndex = 9
        Me.pic.TabStop = False
        '
        'UC_imglist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panbtn)
        Me.Name = "UC_imglist"
        Me.Size = New System.Drawing.Size(564, 262)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panbtn.ResumeLayout(False)
        Me.Panbtn.PerformLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panbtn As System.Windows.Forms.Panel
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents btnlook As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btndown As System.Windows.Forms.Button
    Friend WithEvents btnup As System.Windows.Forms.Button
    Friend WithEvents btnpaste As System.Windows.Forms.Button
    Friend WithEvents btnpastefile As System.Windows.Forms.Button
    Friend WithEvents pic As System.Windows.Forms.PictureBox

End Class
