<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmimg_disp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmimg_disp))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.lbmain = New System.Windows.Forms.Label()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.Panleft = New System.Windows.Forms.Panel()
        Me.Panright = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbsec = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lbmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(571, 49)
        Me.Panel1.TabIndex = 2
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnsave.Location = New System.Drawing.Point(421, 0)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 39)
        Me.btnsave.TabIndex = 2
        Me.btnsave.Text = "&S 存到文件"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnclose.Location = New System.Drawing.Point(496, 0)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 39)
        Me.btnclose.TabIndex = 0
        Me.btnclose.Text = "&C 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'lbmain
        '
        Me.lbmain.AutoSize = True
        Me.lbmain.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbmain.Location = New System.Drawing.Point(12, 19)
        Me.lbmain.Name = "lbmain"
        Me.lbmain.Size = New System.Drawing.Size(152, 16)
        Me.lbmain.TabIndex = 0
        Me.lbmain.Text = "这是图片的描述文字"
        '
        'pic
        '
        Me.pic.BackColor = System.Drawing.Color.White
        Me.pic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic.Location = New System.Drawing.Point(0, 49)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(571, 352)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic.TabIndex = 1
        Me.pic.TabStop = False
        '
        'Panleft
        '
        Me.Panleft.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panleft.BackgroundImage = CType(resources.GetObject("Panleft.BackgroundImage"), System.Drawing.Image)
        Me.Panleft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panleft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panleft.Location = New System.Drawing.Point(27, 191)
        Me.Panleft.Name = "Panleft"
        Me.Panleft.Size = New System.Drawing.Size(47, 53)
        Me.Panleft.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Panleft, "上一张图片")
        '
        'Panright
        '
        Me.Panright.BackgroundImage = CType(resources.GetObject("Panright.BackgroundImage"), System.Drawing.Image)
        Me.Panright.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panright.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panright.Location = New System.Drawing.Point(496, 191)
        Me.Panright.Name = "Panright"
        Me.Panright.Size = New System.Drawing.Size(47, 53)
        Me.Panright.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Panright, "下一张图片")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.lbsec)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 401)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(571, 42)
        Me.Panel2.TabIndex = 3
        '
        'lbsec
        '
        Me.lbsec.AutoSize = True
        Me.lbsec.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsec.Location = New System.Drawing.Point(24, 14)
        Me.lbsec.Name = "lbsec"
        Me.lbsec.Size = New System.Drawing.Size(152, 16)
        Me.lbsec.TabIndex = 1
        Me.lbsec.Text = "这是图片的描述文字"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.btnsave)
        Me.Panel3.Controls.Add(Me.btnclose)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 443)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(571, 39)
        Me.Panel3.TabIndex = 4
        '
        'frmimg_disp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 482)
        Me.Controls.Add(Me.Panright)
        Me.Controls.Add(Me.Panleft)
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmimg_disp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "图片"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbmain As System.Windows.Forms.Label
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents Panleft As System.Windows.Forms.Panel
    Friend WithEvents Panright As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents lbsec As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
