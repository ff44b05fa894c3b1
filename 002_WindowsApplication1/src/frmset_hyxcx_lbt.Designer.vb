<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_lbt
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.UC_imglist_back = New WindowsApplication1.UC_imglist()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(184, 12)
        Me.Label12.TabIndex = 148
        Me.Label12.Text = "首页展示的轮播图片 (1-5张):"
        '
        'UC_imglist_back
        '
        Me.UC_imglist_back.Location = New System.Drawing.Point(14, 87)
        Me.UC_imglist_back.Max_pic_num = 1
        Me.UC_imglist_back.Name = "UC_imglist_back"
        Me.UC_imglist_back.Only_look_flag = False
        Me.UC_imglist_back.Size = New System.Drawing.Size(657, 223)
        Me.UC_imglist_back.TabIndex = 147
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(766, 44)
        Me.Panel6.TabIndex = 150
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnclose)
        Me.Panel7.Controls.Add(Me.btnsave)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel7.Size = New System.Drawing.Size(649, 40)
        Me.Panel7.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(79, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(4, 5)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 30)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_lbt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(766, 546)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.UC_imglist_back)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx_lbt"
        Me.Text = "frmset_hyxcx_lbt"
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents UC_imglist_back As WindowsApplication1.UC_imglist
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
End Class
