<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_input_num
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
    Me.LBmain = New System.Windows.Forms.Label
    Me.BtnOk = New System.Windows.Forms.Button
    Me.BtnClose = New System.Windows.Forms.Button
    Me.nudval = New System.Windows.Forms.NumericUpDown
    Me.chksend_msg = New System.Windows.Forms.CheckBox
    CType(Me.nudval, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'LBmain
    '
    Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.LBmain.Location = New System.Drawing.Point(32, 58)
    Me.LBmain.Name = "LBmain"
    Me.LBmain.Size = New System.Drawing.Size(185, 20)
    Me.LBmain.TabIndex = 0
    Me.LBmain.Text = "商家减免金额："
    Me.LBmain.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'BtnOk
    '
    Me.BtnOk.Location = New System.Drawing.Point(153, 158)
    Me.BtnOk.Name = "BtnOk"
    Me.BtnOk.Size = New System.Drawing.Size(88, 44)
    Me.BtnOk.TabIndex = 1
    Me.BtnOk.Text = "&Y 确认"
    Me.BtnOk.UseVisualStyleBackColor = True
    '
    'BtnClose
    '
    Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BtnClose.Location = New System.Drawing.Point(247, 158)
    Me.BtnClose.Name = "BtnClose"
    Me.BtnClose.Size = New System.Drawing.Size(88, 44)
    Me.BtnClose.TabIndex = 2
    Me.BtnClose.Text = "&C 取消"
    Me.BtnClose.UseVisualStyleBackColor = True
    '
    'nudval
    '
    Me.nudval.DecimalPlaces = 2
    Me.nudval.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.nudval.Location = New System.Drawing.Point(223, 52)
    Me.nudval.Name = "nudval"
    Me.nudval.Size = New System.Drawing.Size(112, 26)
    Me.nudval.TabIndex = 0
    Me.nudval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'chksend_msg
    '
    Me.chksend_msg.AutoSize = True
    Me.chksend_msg.Checked = True
    Me.chksend_msg.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chksend_msg.Location = New System.Drawing.Point(223, 99)
    Me.chksend_msg.Name = "chksend_msg"
    Me.chksend_msg.Size = New System.Drawing.Size(132, 16)
    Me.chksend_msg.TabIndex = 3
    Me.chksend_msg.Text = "给客户发送调价消息"
    Me.chksend_msg.UseVisualStyleBackColor = True
    '
    'frmset_hyxcx_input_num
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.BtnClose
    Me.ClientSize = New System.Drawing.Size(432, 231)
    Me.ControlBox = False
    Me.Controls.Add(Me.chksend_msg)
    Me.Controls.Add(Me.LBmain)
    Me.Controls.Add(Me.nudval)
    Me.Controls.Add(Me.BtnOk)
    Me.Controls.Add(Me.BtnClose)
    Me.Name = "frmset_hyxcx_input_num"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "输入数值"
    CType(Me.nudval, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents LBmain As System.Windows.Forms.Label
  Friend WithEvents BtnOk As System.Windows.Forms.Button
  Friend WithEvents BtnClose As System.Windows.Forms.Button
  Friend WithEvents nudval As System.Windows.Forms.NumericUpDown
  Friend WithEvents chksend_msg As System.Windows.Forms.CheckBox
End Class
