<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_zzsy_hy_input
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
        Me.txtsl = New System.Windows.Forms.TextBox()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.Lbzl = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Uc_zzsy_input_Num1 = New WindowsApplication1.Uc_zzsy_input_Num()
        Me.SuspendLayout()
        '
        'txtsl
        '
        Me.txtsl.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtsl.Location = New System.Drawing.Point(173, 54)
        Me.txtsl.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsl.Name = "txtsl"
        Me.txtsl.Size = New System.Drawing.Size(283, 35)
        Me.txtsl.TabIndex = 720
        Me.txtsl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.BackColor = System.Drawing.Color.Orange
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btncancel.ForeColor = System.Drawing.Color.White
        Me.btncancel.Location = New System.Drawing.Point(278, 523)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(140, 61)
        Me.btncancel.TabIndex = 722
        Me.btncancel.Text = "取消"
        Me.btncancel.UseVisualStyleBackColor = False
        '
        'Lbzl
        '
        Me.Lbzl.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbzl.Location = New System.Drawing.Point(81, 64)
        Me.Lbzl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbzl.Name = "Lbzl"
        Me.Lbzl.Size = New System.Drawing.Size(80, 24)
        Me.Lbzl.TabIndex = 723
        Me.Lbzl.Text = "会员:"
        Me.Lbzl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.BackColor = System.Drawing.Color.Green
        Me.btnok.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnok.ForeColor = System.Drawing.Color.White
        Me.btnok.Location = New System.Drawing.Point(122, 523)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(140, 61)
        Me.btnok.TabIndex = 721
        Me.btnok.Text = "确认"
        Me.btnok.UseVisualStyleBackColor = False
        '
        'Uc_zzsy_input_Num1
        '
        Me.Uc_zzsy_input_Num1.BackColor = System.Drawing.Color.White
        Me.Uc_zzsy_input_Num1.Input_Box = Nothing
        Me.Uc_zzsy_input_Num1.Location = New System.Drawing.Point(85, 129)
        Me.Uc_zzsy_input_Num1.Name = "Uc_zzsy_input_Num1"
        Me.Uc_zzsy_input_Num1.Size = New System.Drawing.Size(375, 347)
        Me.Uc_zzsy_input_Num1.TabIndex = 724
        '
        'frmqt_zzsy_hy_input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(546, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.Uc_zzsy_input_Num1)
        Me.Controls.Add(Me.txtsl)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.Lbzl)
        Me.Controls.Add(Me.btnok)
        Me.Name = "frmqt_zzsy_hy_input"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtsl As System.Windows.Forms.TextBox
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents Lbzl As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Uc_zzsy_input_Num1 As WindowsApplication1.Uc_zzsy_input_Num
End Class
