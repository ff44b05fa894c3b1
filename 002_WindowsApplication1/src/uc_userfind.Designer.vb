<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_userfind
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
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.txtjg = New System.Windows.Forms.TextBox()
        Me.txtmc = New System.Windows.Forms.TextBox()
        Me.UC_imglist1 = New WindowsApplication1.UC_imglist()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic
        '
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic.Image = My.Resources.Resources.主窗口中间_员工
        Me.pic.Location = New System.Drawing.Point(0, 0)
        Me.pic.Margin = New System.Windows.Forms.Padding(2)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(187, 136)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic.TabIndex = 18
        Me.pic.TabStop = False
        '
        'txtjg
        '
        Me.txtjg.BackColor = System.Drawing.Color.White
        Me.txtjg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtjg.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtjg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtjg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtjg.Location = New System.Drawing.Point(0, 162)
        Me.txtjg.Margin = New System.Windows.Forms.Padding(2)
        Me.txtjg.Name = "txtjg"
        Me.txtjg.ReadOnly = True
        Me.txtjg.Size = New System.Drawing.Size(187, 14)
        Me.txtjg.TabIndex = 19
        Me.txtjg.Text = "定价: 120.00  折后价:123.25"
        '
        'txtmc
        '
        Me.txtmc.BackColor = System.Drawing.Color.White
        Me.txtmc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtmc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtmc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtmc.ForeColor = System.Drawing.Color.DimGray
        Me.txtmc.Location = New System.Drawing.Point(0, 136)
        Me.txtmc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtmc.Multiline = True
        Me.txtmc.Name = "txtmc"
        Me.txtmc.ReadOnly = True
        Me.txtmc.Size = New System.Drawing.Size(187, 26)
        Me.txtmc.TabIndex = 20
        Me.txtmc.Text = "品名"
        '
        'UC_imglist1
        '
        Me.UC_imglist1.Location = New System.Drawing.Point(156, 136)
        Me.UC_imglist1.Max_pic_num = 1
        Me.UC_imglist1.Name = "UC_imglist1"
        Me.UC_imglist1.Only_look_flag = False
        Me.UC_imglist1.Size = New System.Drawing.Size(1, 1)
        Me.UC_imglist1.TabIndex = 22
        Me.UC_imglist1.Visible = False
        '
        'uc_userfind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.UC_imglist1)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.txtmc)
        Me.Controls.Add(Me.txtjg)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "uc_userfind"
        Me.Size = New System.Drawing.Size(187, 176)
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents txtjg As System.Windows.Forms.TextBox
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents UC_imglist1 As WindowsApplication1.UC_imglist

End Class
