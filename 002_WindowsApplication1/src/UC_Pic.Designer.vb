<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_Pic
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnPic_window = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cmbsizemode = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btncls = New System.Windows.Forms.Button()
        Me.TxtPic_Path_Filename = New System.Windows.Forms.TextBox()
        Me.BtnPic_select_filename = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(388, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(356, 175)
        Me.PictureBox1.TabIndex = 103
        Me.PictureBox1.TabStop = False
        '
        'BtnPic_window
        '
        Me.BtnPic_window.Location = New System.Drawing.Point(5, 82)
        Me.BtnPic_window.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPic_window.Name = "BtnPic_window"
        Me.BtnPic_window.Size = New System.Drawing.Size(113, 36)
        Me.BtnPic_window.TabIndex = 3
        Me.BtnPic_window.Text = "全屏查看"
        Me.BtnPic_window.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel8.Controls.Add(Me.cmbsizemode)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.btncls)
        Me.Panel8.Controls.Add(Me.TxtPic_Path_Filename)
        Me.Panel8.Controls.Add(Me.BtnPic_window)
        Me.Panel8.Controls.Add(Me.BtnPic_select_filename)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(388, 175)
        Me.Panel8.TabIndex = 104
        '
        'cmbsizemode
        '
        Me.cmbsizemode.FormattingEnabled = True
        Me.cmbsizemode.Location = New System.Drawing.Point(91, 132)
        Me.cmbsizemode.Name = "cmbsizemode"
        Me.cmbsizemode.Size = New System.Drawing.Size(252, 23)
        Me.cmbsizemode.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "显示方式:"
        '
        'btncls
        '
        Me.btncls.Location = New System.Drawing.Point(138, 38)
        Me.btncls.Margin = New System.Windows.Forms.Padding(4)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(113, 36)
        Me.btncls.TabIndex = 2
        Me.btncls.Text = "清除图片"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'TxtPic_Path_Filename
        '
        Me.TxtPic_Path_Filename.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPic_Path_Filename.Location = New System.Drawing.Point(5, 4)
        Me.TxtPic_Path_Filename.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtPic_Path_Filename.Name = "TxtPic_Path_Filename"
        Me.TxtPic_Path_Filename.Size = New System.Drawing.Size(379, 25)
        Me.TxtPic_Path_Filename.TabIndex = 0
        '
        'BtnPic_select_filename
        '
        Me.BtnPic_select_filename.Location = New System.Drawing.Point(5, 38)
        Me.BtnPic_select_filename.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPic_select_filename.Name = "BtnPic_select_filename"
        Me.BtnPic_select_filename.Size = New System.Drawing.Size(113, 36)
        Me.BtnPic_select_filename.TabIndex = 1
        Me.BtnPic_select_filename.Text = "选择图片"
        Me.BtnPic_select_filename.UseVisualStyleBackColor = True
        '
        'UC_Pic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel8)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "UC_Pic"
        Me.Size = New System.Drawing.Size(744, 175)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnPic_window As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents TxtPic_Path_Filename As System.Windows.Forms.TextBox
    Friend WithEvents BtnPic_select_filename As System.Windows.Forms.Button
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents cmbsizemode As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
