<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsystem_prompt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmsystem_prompt))
        Me.txtinfo = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Btnupsoft = New System.Windows.Forms.Button
        Me.Btnclose_No_prompt = New System.Windows.Forms.Button
        Me.Btnclose = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lbver = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbhttp = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbreg = New System.Windows.Forms.Label
        Me.ApplicationTitle = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtinfo
        '
        Me.txtinfo.BackColor = System.Drawing.Color.White
        Me.txtinfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtinfo.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtinfo.Location = New System.Drawing.Point(0, 89)
        Me.txtinfo.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtinfo.Multiline = True
        Me.txtinfo.Name = "txtinfo"
        Me.txtinfo.ReadOnly = True
        Me.txtinfo.Size = New System.Drawing.Size(434, 157)
        Me.txtinfo.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnupsoft)
        Me.Panel1.Controls.Add(Me.Btnclose_No_prompt)
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 254)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 38)
        Me.Panel1.TabIndex = 0
        '
        'Btnupsoft
        '
        Me.Btnupsoft.AutoSize = True
        Me.Btnupsoft.BackColor = System.Drawing.Color.Silver
        Me.Btnupsoft.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnupsoft.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnupsoft.Location = New System.Drawing.Point(151, 0)
        Me.Btnupsoft.Name = "Btnupsoft"
        Me.Btnupsoft.Size = New System.Drawing.Size(75, 38)
        Me.Btnupsoft.TabIndex = 1
        Me.Btnupsoft.Text = "&U 软件升级"
        Me.Btnupsoft.UseVisualStyleBackColor = False
        '
        'Btnclose_No_prompt
        '
        Me.Btnclose_No_prompt.AutoSize = True
        Me.Btnclose_No_prompt.BackColor = System.Drawing.Color.Silver
        Me.Btnclose_No_prompt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose_No_prompt.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnclose_No_prompt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose_No_prompt.Location = New System.Drawing.Point(226, 0)
        Me.Btnclose_No_prompt.Name = "Btnclose_No_prompt"
        Me.Btnclose_No_prompt.Size = New System.Drawing.Size(135, 38)
        Me.Btnclose_No_prompt.TabIndex = 2
        Me.Btnclose_No_prompt.Text = "&X 关闭、下次不再提示"
        Me.Btnclose_No_prompt.UseVisualStyleBackColor = False
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.BackColor = System.Drawing.Color.Silver
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(361, 0)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(73, 38)
        Me.Btnclose.TabIndex = 0
        Me.Btnclose.Text = "&C 关闭"
        Me.Btnclose.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 246)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(434, 8)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.lbver)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.lbhttp)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.lbreg)
        Me.Panel3.Controls.Add(Me.ApplicationTitle)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(434, 89)
        Me.Panel3.TabIndex = 3
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Location = New System.Drawing.Point(10, 3)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(45, 56)
        Me.PictureBox2.TabIndex = 67
        Me.PictureBox2.TabStop = False
        '
        'lbver
        '
        Me.lbver.AutoSize = True
        Me.lbver.BackColor = System.Drawing.Color.Transparent
        Me.lbver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbver.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbver.Location = New System.Drawing.Point(61, 38)
        Me.lbver.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbver.Name = "lbver"
        Me.lbver.Size = New System.Drawing.Size(84, 15)
        Me.lbver.TabIndex = 66
        Me.lbver.Text = "版本 {0}.{1:00}"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(261, 62)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 15)
        Me.Label18.TabIndex = 65
        Me.Label18.Text = "QQ :100000"
        '
        'lbhttp
        '
        Me.lbhttp.AutoSize = True
        Me.lbhttp.BackColor = System.Drawing.Color.Transparent
        Me.lbhttp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbhttp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbhttp.ForeColor = System.Drawing.Color.Blue
        Me.lbhttp.Location = New System.Drawing.Point(261, 46)
        Me.lbhttp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhttp.Name = "lbhttp"
        Me.lbhttp.Size = New System.Drawing.Size(134, 15)
        Me.lbhttp.TabIndex = 64
        Me.lbhttp.Text = "网址:www.vendor.example"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(261, 12)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(166, 15)
        Me.Label17.TabIndex = 63
        Me.Label17.Text = "开发商:示例软件技术有限公司"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(261, 29)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 15)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "电话:0000-00000000"
        '
        'lbreg
        '
        Me.lbreg.AutoSize = True
        Me.lbreg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbreg.ForeColor = System.Drawing.Color.Red
        Me.lbreg.Location = New System.Drawing.Point(62, 57)
        Me.lbreg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbreg.Name = "lbreg"
        Me.lbreg.Size = New System.Drawing.Size(44, 12)
        Me.lbreg.TabIndex = 60
        Me.lbreg.Text = "未注册"
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.AutoSize = True
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.Location = New System.Drawing.Point(61, 12)
        Me.ApplicationTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(137, 20)
        Me.ApplicationTitle.TabIndex = 59
        Me.ApplicationTitle.Text = "示例超市收银系统"
        Me.ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmsystem_prompt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(434, 292)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtinfo)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmsystem_prompt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系统通知"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtinfo As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnclose_No_prompt As System.Windows.Forms.Button
    Friend WithEvents Btnupsoft As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbreg As System.Windows.Forms.Label
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbhttp As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbver As System.Windows.Forms.Label
End Class
