<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdgvmenu_find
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmdgvmenu_find))
        Me.Btnfind = New System.Windows.Forms.Button
        Me.Txtname = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.optfind_like = New System.Windows.Forms.RadioButton
        Me.optfind_samp = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnclose = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btnfind
        '
        Me.Btnfind.AutoSize = True
        Me.Btnfind.Location = New System.Drawing.Point(67, 161)
        Me.Btnfind.Name = "Btnfind"
        Me.Btnfind.Size = New System.Drawing.Size(75, 34)
        Me.Btnfind.TabIndex = 3
        Me.Btnfind.Text = "&F 开始查找"
        Me.Btnfind.UseVisualStyleBackColor = True
        '
        'Txtname
        '
        Me.Txtname.Location = New System.Drawing.Point(50, 45)
        Me.Txtname.Name = "Txtname"
        Me.Txtname.Size = New System.Drawing.Size(173, 21)
        Me.Txtname.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(34, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "查找内容:"
        '
        'optfind_like
        '
        Me.optfind_like.AutoSize = True
        Me.optfind_like.Checked = True
        Me.optfind_like.ForeColor = System.Drawing.Color.Black
        Me.optfind_like.Location = New System.Drawing.Point(3, 5)
        Me.optfind_like.Name = "optfind_like"
        Me.optfind_like.Size = New System.Drawing.Size(71, 16)
        Me.optfind_like.TabIndex = 0
        Me.optfind_like.TabStop = True
        Me.optfind_like.Text = "模糊查找"
        Me.optfind_like.UseVisualStyleBackColor = True
        '
        'optfind_samp
        '
        Me.optfind_samp.AutoSize = True
        Me.optfind_samp.ForeColor = System.Drawing.Color.Black
        Me.optfind_samp.Location = New System.Drawing.Point(103, 5)
        Me.optfind_samp.Name = "optfind_samp"
        Me.optfind_samp.Size = New System.Drawing.Size(71, 16)
        Me.optfind_samp.TabIndex = 1
        Me.optfind_samp.Text = "完全相同"
        Me.optfind_samp.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optfind_samp)
        Me.Panel2.Controls.Add(Me.optfind_like)
        Me.Panel2.Location = New System.Drawing.Point(49, 97)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(228, 38)
        Me.Panel2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(36, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "查找方式:"
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(148, 161)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 34)
        Me.btnclose.TabIndex = 27
        Me.btnclose.TabStop = False
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'frmdgvmenu_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(302, 220)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Btnfind)
        Me.Controls.Add(Me.Txtname)
        Me.Controls.Add(Me.Label7)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdgvmenu_find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "实现：选中匹配的表格行"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btnfind As System.Windows.Forms.Button
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optfind_like As System.Windows.Forms.RadioButton
    Friend WithEvents optfind_samp As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
