<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_djbh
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
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Txtdjbh = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.Location = New System.Drawing.Point(30, 30)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(360, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBmain.Text = "录入单据编号"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "单据编号:"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.Location = New System.Drawing.Point(130, 70)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.Size = New System.Drawing.Size(260, 25)
        Me.Txtdjbh.TabIndex = 1
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(110, 120)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(92, 39)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "&Y 确认"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(218, 120)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 3
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'frmselect_djbh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(420, 190)
        Me.Controls.Add(Me.LBmain)
        Me.Controls.Add(Me.Txtdjbh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmselect_djbh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "单据编号"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
