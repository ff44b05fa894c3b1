<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_lb_min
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Btn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn
        '
        Me.Btn.BackColor = System.Drawing.Color.Plum
        Me.Btn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Btn.FlatAppearance.BorderColor = System.Drawing.Color.Plum
        Me.Btn.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btn.Location = New System.Drawing.Point(0, 0)
        Me.Btn.Margin = New System.Windows.Forms.Padding(1)
        Me.Btn.Name = "Btn"
        Me.Btn.Size = New System.Drawing.Size(80, 65)
        Me.Btn.TabIndex = 15
        Me.Btn.Text = "锅底锅底锅底锅底"
        Me.Btn.UseVisualStyleBackColor = False
        '
        'uc_lb_min
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Btn)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "uc_lb_min"
        Me.Size = New System.Drawing.Size(80, 65)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn As System.Windows.Forms.Button

End Class
