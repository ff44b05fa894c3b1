<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_input_remark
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
    Me.BtnOk = New System.Windows.Forms.Button
    Me.BtnClose = New System.Windows.Forms.Button
    Me.rtxremark = New System.Windows.Forms.RichTextBox
    Me.chksend_msg = New System.Windows.Forms.CheckBox
    Me.SuspendLayout()
    '
    'BtnOk
    '
    Me.BtnOk.Location = New System.Drawing.Point(273, 185)
    Me.BtnOk.Name = "BtnOk"
    Me.BtnOk.Size = New System.Drawing.Size(76, 35)
    Me.BtnOk.TabIndex = 1
    Me.BtnOk.Text = "&Y 确认"
    Me.BtnOk.UseVisualStyleBackColor = True
    '
    'BtnClose
    '
    Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BtnClose.Location = New System.Drawing.Point(360, 185)
    Me.BtnClose.Name = "BtnClose"
    Me.BtnClose.Size = New System.Drawing.Size(76, 35)
    Me.BtnClose.TabIndex = 2
    Me.BtnClose.Text = "&C 取消"
    Me.BtnClose.UseVisualStyleBackColor = True
    '
    'rtxremark
    '
    Me.rtxremark.Location = New System.Drawing.Point(44, 29)
    Me.rtxremark.MaxLength = 200
    Me.rtxremark.Name = "rtxremark"
    Me.rtxremark.Size = New System.Drawing.Size(392, 134)
    Me.rtxremark.TabIndex = 0
    Me.rtxremark.Text = ""
    '
    'chksend_msg
    '
    Me.chksend_msg.AutoSize = True
    Me.chksend_msg.Checked = True
    Me.chksend_msg.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chksend_msg.Location = New System.Drawing.Point(44, 171)
    Me.chksend_msg.Name = "chksend_msg"
    Me.chksend_msg.Size = New System.Drawing.Size(156, 16)
    Me.chksend_msg.TabIndex = 4
    Me.chksend_msg.Text = "给客户发送更改留言消息"
    Me.chksend_msg.UseVisualStyleBackColor = True
    '
    'frmset_hyxcx_input_remark
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.BtnClose
    Me.ClientSize = New System.Drawing.Size(479, 236)
    Me.ControlBox = False
    Me.Controls.Add(Me.chksend_msg)
    Me.Controls.Add(Me.rtxremark)
    Me.Controls.Add(Me.BtnOk)
    Me.Controls.Add(Me.BtnClose)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Name = "frmset_hyxcx_input_remark"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "输入留言"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents BtnOk As System.Windows.Forms.Button
  Friend WithEvents BtnClose As System.Windows.Forms.Button
  Friend WithEvents rtxremark As System.Windows.Forms.RichTextBox
  Friend WithEvents chksend_msg As System.Windows.Forms.CheckBox
End Class
