<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmproc_in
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbtotal = New System.Windows.Forms.Label()
        Me.lbcur = New System.Windows.Forms.Label()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(33, 73)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(404, 31)
        Me.ProgressBar1.TabIndex = 1
        '
        'lbtotal
        '
        Me.lbtotal.AutoSize = True
        Me.lbtotal.Location = New System.Drawing.Point(30, 30)
        Me.lbtotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbtotal.Name = "lbtotal"
        Me.lbtotal.Size = New System.Drawing.Size(75, 15)
        Me.lbtotal.TabIndex = 2
        Me.lbtotal.Text = "总记录数:"
        '
        'lbcur
        '
        Me.lbcur.AutoSize = True
        Me.lbcur.Location = New System.Drawing.Point(30, 54)
        Me.lbcur.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbcur.Name = "lbcur"
        Me.lbcur.Size = New System.Drawing.Size(60, 15)
        Me.lbcur.TabIndex = 4
        Me.lbcur.Text = "已处理:"
        '
        'btncancel
        '
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Location = New System.Drawing.Point(348, 114)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(88, 30)
        Me.btncancel.TabIndex = 0
        Me.btncancel.Text = "终止导入"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'frmproc_in
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(471, 172)
        Me.ControlBox = False
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.lbcur)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lbtotal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmproc_in"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "导入中 。。。"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lbtotal As System.Windows.Forms.Label
    Friend WithEvents lbcur As System.Windows.Forms.Label
    Friend WithEvents btncancel As System.Windows.Forms.Button
End Class
