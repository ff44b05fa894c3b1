<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_spinfo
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
        Me.lbname = New System.Windows.Forms.Label()
        Me.lbdw = New System.Windows.Forms.Label()
        Me.lbdj = New System.Windows.Forms.Label()
        Me.pic = New System.Windows.Forms.PictureBox()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbname
        '
        Me.lbname.AutoEllipsis = True
        Me.lbname.AutoSize = True
        Me.lbname.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbname.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbname.Location = New System.Drawing.Point(0, 0)
        Me.lbname.Name = "lbname"
        Me.lbname.Padding = New System.Windows.Forms.Padding(5, 8, 5, 5)
        Me.lbname.Size = New System.Drawing.Size(137, 27)
        Me.lbname.TabIndex = 0
        Me.lbname.Text = "这是一个苹果这是"
        Me.lbname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbdw
        '
        Me.lbdw.AutoSize = True
        Me.lbdw.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbdw.Location = New System.Drawing.Point(0, 33)
        Me.lbdw.Name = "lbdw"
        Me.lbdw.Padding = New System.Windows.Forms.Padding(5, 2, 5, 2)
        Me.lbdw.Size = New System.Drawing.Size(27, 16)
        Me.lbdw.TabIndex = 1
        Me.lbdw.Text = "个"
        Me.lbdw.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbdj
        '
        Me.lbdj.AutoSize = True
        Me.lbdj.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbdj.Location = New System.Drawing.Point(0, 49)
        Me.lbdj.Name = "lbdj"
        Me.lbdj.Padding = New System.Windows.Forms.Padding(5, 5, 5, 8)
        Me.lbdj.Size = New System.Drawing.Size(57, 25)
        Me.lbdj.TabIndex = 2
        Me.lbdj.Text = "￥20.50"
        Me.lbdj.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pic
        '
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.Image = My.Resources.主窗口中间_员工
        Me.pic.Location = New System.Drawing.Point(0, 52)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(21, 22)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic.TabIndex = 19
        Me.pic.TabStop = False
        '
        'uc_spinfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGreen
        Me.Controls.Add(Me.lbdw)
        Me.Controls.Add(Me.lbdj)
        Me.Controls.Add(Me.lbname)
        Me.Controls.Add(Me.pic)
        Me.Name = "uc_spinfo"
        Me.Size = New System.Drawing.Size(189, 74)
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbname As System.Windows.Forms.Label
    Friend WithEvents lbdw As System.Windows.Forms.Label
    Friend WithEvents lbdj As System.Windows.Forms.Label
    Friend WithEvents pic As System.Windows.Forms.PictureBox
End Class
