<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmexitsystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmexitsystem))
        Me.Btnclose = New System.Windows.Forms.Button
        Me.btnexit = New System.Windows.Forms.Button
        Me.btnbak = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnabout = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(210, 172)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(155, 49)
        Me.Btnclose.TabIndex = 3
        Me.Btnclose.Text = "返回软件"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnexit
        '
        Me.btnexit.AutoSize = True
        Me.btnexit.Location = New System.Drawing.Point(210, 114)
        Me.btnexit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(155, 49)
        Me.btnexit.TabIndex = 1
        Me.btnexit.Text = "直接退出"
        Me.btnexit.UseVisualStyleBackColor = True
        '
        'btnbak
        '
        Me.btnbak.AutoSize = True
        Me.btnbak.Location = New System.Drawing.Point(47, 114)
        Me.btnbak.Margin = New System.Windows.Forms.Padding(4)
        Me.btnbak.Name = "btnbak"
        Me.btnbak.Size = New System.Drawing.Size(155, 49)
        Me.btnbak.TabIndex = 0
        Me.btnbak.Text = "备份退出"
        Me.btnbak.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(412, 82)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'btnabout
        '
        Me.btnabout.AutoSize = True
        Me.btnabout.Location = New System.Drawing.Point(47, 172)
        Me.btnabout.Margin = New System.Windows.Forms.Padding(4)
        Me.btnabout.Name = "btnabout"
        Me.btnabout.Size = New System.Drawing.Size(155, 49)
        Me.btnabout.TabIndex = 2
        Me.btnabout.Text = "关于系统"
        Me.btnabout.UseVisualStyleBackColor = True
        '
        'frmexitsystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(412, 258)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnabout)
        Me.Controls.Add(Me.Btnclose)
        Me.Controls.Add(Me.btnexit)
        Me.Controls.Add(Me.btnbak)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmexitsystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "大洋图书销售管理系统 [退出系统]"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents btnbak As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnabout As System.Windows.Forms.Button
End Class
