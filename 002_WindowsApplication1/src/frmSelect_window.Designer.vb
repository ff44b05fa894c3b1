<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmselect_window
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
        Me.btnselect = New System.Windows.Forms.Button()
        Me.btnall = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnselect
        '
        Me.btnselect.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnselect.Location = New System.Drawing.Point(42, 21)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(184, 54)
        Me.btnselect.TabIndex = 0
        Me.btnselect.Text = "&S 选中行"
        Me.btnselect.UseVisualStyleBackColor = True
        '
        'btnall
        '
        Me.btnall.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnall.Location = New System.Drawing.Point(42, 81)
        Me.btnall.Name = "btnall"
        Me.btnall.Size = New System.Drawing.Size(184, 54)
        Me.btnall.TabIndex = 1
        Me.btnall.Text = "&A 所有"
        Me.btnall.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnclose.Location = New System.Drawing.Point(42, 141)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(184, 54)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&X 取消"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Frmselect_window
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(268, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnall)
        Me.Controls.Add(Me.btnselect)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frmselect_window"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents btnall As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
