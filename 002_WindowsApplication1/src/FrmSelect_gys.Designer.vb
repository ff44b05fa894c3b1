<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelect_gys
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
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(243, 105)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(93, 38)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "Esc 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(144, 105)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(93, 38)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "&Y 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(41, 36)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(382, 44)
        Me.Uc_Gys1.TabIndex = 0
        '
        'FrmSelect_gys
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(480, 180)
        Me.ControlBox = False
        Me.Controls.Add(Me.Uc_Gys1)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmSelect_gys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "选择供应商"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
End Class
