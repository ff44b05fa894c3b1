<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_hy_xfsz_bfb_js_xsd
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
        Me.cmbhy_xfsz_bfb_js_xsd = New System.Windows.Forms.ComboBox()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "设置按百分比结算的金额小数点精度取值："
        '
        'cmbhy_xfsz_bfb_js_xsd
        '
        Me.cmbhy_xfsz_bfb_js_xsd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbhy_xfsz_bfb_js_xsd.FormattingEnabled = True
        Me.cmbhy_xfsz_bfb_js_xsd.Items.AddRange(New Object() {"0", "0.0", "0.00"})
        Me.cmbhy_xfsz_bfb_js_xsd.Location = New System.Drawing.Point(266, 50)
        Me.cmbhy_xfsz_bfb_js_xsd.Name = "cmbhy_xfsz_bfb_js_xsd"
        Me.cmbhy_xfsz_bfb_js_xsd.Size = New System.Drawing.Size(85, 20)
        Me.cmbhy_xfsz_bfb_js_xsd.TabIndex = 1
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(110, 98)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(87, 32)
        Me.btnsave.TabIndex = 2
        Me.btnsave.Text = "保 存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(203, 98)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(87, 32)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "取 消"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'frmhyxx_hy_xfsz_bfb_js_xsd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(400, 163)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.cmbhy_xfsz_bfb_js_xsd)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmhyxx_hy_xfsz_bfb_js_xsd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "设置按百分比结算的金额小数点精度取值"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbhy_xfsz_bfb_js_xsd As System.Windows.Forms.ComboBox
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
