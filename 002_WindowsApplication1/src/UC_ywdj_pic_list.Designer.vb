<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_ywdj_pic_list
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnpicadd = New System.Windows.Forms.Button()
        Me.FLP = New System.Windows.Forms.FlowLayoutPanel()
        Me.FLP.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnpicadd
        '
        Me.btnpicadd.AutoSize = True
        Me.btnpicadd.BackColor = System.Drawing.Color.CadetBlue
        Me.btnpicadd.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnpicadd.ForeColor = System.Drawing.Color.White
        Me.btnpicadd.Location = New System.Drawing.Point(3, 3)
        Me.btnpicadd.Name = "btnpicadd"
        Me.btnpicadd.Size = New System.Drawing.Size(63, 29)
        Me.btnpicadd.TabIndex = 5
        Me.btnpicadd.Text = "选择图片"
        Me.btnpicadd.UseVisualStyleBackColor = False
        '
        'FLP
        '
        Me.FLP.AutoScroll = True
        Me.FLP.AutoSize = True
        Me.FLP.BackColor = System.Drawing.Color.CadetBlue
        Me.FLP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FLP.Controls.Add(Me.btnpicadd)
        Me.FLP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLP.Location = New System.Drawing.Point(0, 0)
        Me.FLP.Margin = New System.Windows.Forms.Padding(2)
        Me.FLP.Name = "FLP"
        Me.FLP.Size = New System.Drawing.Size(597, 37)
        Me.FLP.TabIndex = 6
        '
        'UC_ywdj_pic_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FLP)
        Me.Name = "UC_ywdj_pic_list"
        Me.Size = New System.Drawing.Size(597, 37)
        Me.FLP.ResumeLayout(False)
        Me.FLP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnpicadd As System.Windows.Forms.Button
    Friend WithEvents FLP As System.Windows.Forms.FlowLayoutPanel

End Class
