<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmzj_zjset_select_chg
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudskzj = New System.Windows.Forms.NumericUpDown()
        Me.nudskzq = New System.Windows.Forms.NumericUpDown()
        Me.nudskcqzj = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudhycqzj = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudhyzq = New System.Windows.Forms.NumericUpDown()
        Me.nudhyzj = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        CType(Me.nudskzj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudskzq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudskcqzj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudhycqzj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudhyzq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudhyzj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "散客租金:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "散客租期(天数):"
        '
        'nudskzj
        '
        Me.nudskzj.DecimalPlaces = 1
        Me.nudskzj.Location = New System.Drawing.Point(179, 45)
        Me.nudskzj.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudskzj.Name = "nudskzj"
        Me.nudskzj.Size = New System.Drawing.Size(93, 25)
        Me.nudskzj.TabIndex = 0
        Me.nudskzj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudskzq
        '
        Me.nudskzq.Location = New System.Drawing.Point(179, 91)
        Me.nudskzq.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudskzq.Name = "nudskzq"
        Me.nudskzq.Size = New System.Drawing.Size(93, 25)
        Me.nudskzq.TabIndex = 1
        Me.nudskzq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudskcqzj
        '
        Me.nudskcqzj.DecimalPlaces = 1
        Me.nudskcqzj.Location = New System.Drawing.Point(179, 136)
        Me.nudskcqzj.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudskcqzj.Name = "nudskcqzj"
        Me.nudskcqzj.Size = New System.Drawing.Size(93, 25)
        Me.nudskcqzj.TabIndex = 2
        Me.nudskcqzj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(48, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "散客超期租金:"
        '
        'nudhycqzj
        '
        Me.nudhycqzj.DecimalPlaces = 1
        Me.nudhycqzj.Location = New System.Drawing.Point(179, 286)
        Me.nudhycqzj.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudhycqzj.Name = "nudhycqzj"
        Me.nudhycqzj.Size = New System.Drawing.Size(93, 25)
        Me.nudhycqzj.TabIndex = 5
        Me.nudhycqzj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(48, 296)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 15)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "会员超期租金:"
        '
        'nudhyzq
        '
        Me.nudhyzq.Location = New System.Drawing.Point(179, 241)
        Me.nudhyzq.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudhyzq.Name = "nudhyzq"
        Me.nudhyzq.Size = New System.Drawing.Size(93, 25)
        Me.nudhyzq.TabIndex = 4
        Me.nudhyzq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudhyzj
        '
        Me.nudhyzj.DecimalPlaces = 1
        Me.nudhyzj.Location = New System.Drawing.Point(179, 195)
        Me.nudhyzj.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudhyzj.Name = "nudhyzj"
        Me.nudhyzj.Size = New System.Drawing.Size(93, 25)
        Me.nudhyzj.TabIndex = 3
        Me.nudhyzj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "会员租期(天数):"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(48, 205)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "会员租金:"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(67, 354)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(105, 47)
        Me.btnok.TabIndex = 6
        Me.btnok.Text = "确 认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Location = New System.Drawing.Point(178, 354)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(105, 47)
        Me.btncancel.TabIndex = 7
        Me.btncancel.Text = "取 消"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'frmzj_zjset_select_chg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(350, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.nudhycqzj)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudhyzq)
        Me.Controls.Add(Me.nudhyzj)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.nudskcqzj)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nudskzq)
        Me.Controls.Add(Me.nudskzj)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmzj_zjset_select_chg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "修改租金设置"
        CType(Me.nudskzj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudskzq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudskcqzj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudhycqzj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudhyzq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudhyzj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudskzj As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudskzq As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudskcqzj As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudhycqzj As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudhyzq As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudhyzj As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
End Class
