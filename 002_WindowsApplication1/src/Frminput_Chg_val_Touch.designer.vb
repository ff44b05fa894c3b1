Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frminput_Chg_val_Touch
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
        Me.txtval = New System.Windows.Forms.TextBox()
        Me.PanKey = New System.Windows.Forms.Panel()
        Me.Uc_input_Num1 = New WindowsApplication1.Uc_input_Num()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.Lbname = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Paninput = New System.Windows.Forms.Panel()
        Me.PanKey.SuspendLayout()
        Me.Paninput.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtval
        '
        Me.txtval.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtval.Location = New System.Drawing.Point(190, 20)
        Me.txtval.Margin = New System.Windows.Forms.Padding(2)
        Me.txtval.Name = "txtval"
        Me.txtval.Size = New System.Drawing.Size(116, 35)
        Me.txtval.TabIndex = 0
        Me.txtval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PanKey
        '
        Me.PanKey.BackColor = System.Drawing.Color.White
        Me.PanKey.Controls.Add(Me.Uc_input_Num1)
        Me.PanKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanKey.Location = New System.Drawing.Point(0, 112)
        Me.PanKey.Margin = New System.Windows.Forms.Padding(2)
        Me.PanKey.Name = "PanKey"
        Me.PanKey.Size = New System.Drawing.Size(371, 227)
        Me.PanKey.TabIndex = 1
        '
        'Uc_input_Num1
        '
        Me.Uc_input_Num1.BackColor = System.Drawing.Color.White
        Me.Uc_input_Num1.Location = New System.Drawing.Point(81, 16)
        Me.Uc_input_Num1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_input_Num1.Name = "Uc_input_Num1"
        Me.Uc_input_Num1.Size = New System.Drawing.Size(208, 194)
        Me.Uc_input_Num1.TabIndex = 0
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Location = New System.Drawing.Point(238, 66)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(67, 34)
        Me.btncancel.TabIndex = 2
        Me.btncancel.Text = "F5 取消"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'Lbname
        '
        Me.Lbname.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbname.Location = New System.Drawing.Point(9, 30)
        Me.Lbname.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbname.Name = "Lbname"
        Me.Lbname.Size = New System.Drawing.Size(176, 24)
        Me.Lbname.TabIndex = 719
        Me.Lbname.Text = "录入数量:"
        Me.Lbname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Location = New System.Drawing.Point(166, 66)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(67, 34)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "F2 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'Paninput
        '
        Me.Paninput.BackColor = System.Drawing.Color.Transparent
        Me.Paninput.Controls.Add(Me.txtval)
        Me.Paninput.Controls.Add(Me.btncancel)
        Me.Paninput.Controls.Add(Me.Lbname)
        Me.Paninput.Controls.Add(Me.btnok)
        Me.Paninput.Dock = System.Windows.Forms.DockStyle.Top
        Me.Paninput.Location = New System.Drawing.Point(0, 0)
        Me.Paninput.Margin = New System.Windows.Forms.Padding(2)
        Me.Paninput.Name = "Paninput"
        Me.Paninput.Size = New System.Drawing.Size(371, 112)
        Me.Paninput.TabIndex = 0
        '
        'Frminput_Chg_val_Touch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(371, 339)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanKey)
        Me.Controls.Add(Me.Paninput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frminput_Chg_val_Touch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frminput_Chg_val_Touch"
        Me.PanKey.ResumeLayout(False)
        Me.Paninput.ResumeLayout(False)
        Me.Paninput.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtval As System.Windows.Forms.TextBox
    Friend WithEvents PanKey As System.Windows.Forms.Panel
    Friend WithEvents Uc_input_Num1 As WindowsApplication1.Uc_input_Num
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents Lbname As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Paninput As System.Windows.Forms.Panel
End Class
