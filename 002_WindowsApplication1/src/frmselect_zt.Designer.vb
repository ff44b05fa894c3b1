<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_zt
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
        Me.cmbzt = New System.Windows.Forms.ComboBox()
        Me.opttrue = New System.Windows.Forms.RadioButton()
        Me.optfalse = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "状态:"
        '
        'cmbzt
        '
        Me.cmbzt.Location = New System.Drawing.Point(130, 30)
        Me.cmbzt.Name = "cmbzt"
        Me.cmbzt.Size = New System.Drawing.Size(260, 25)
        Me.cmbzt.TabIndex = 0
        Me.cmbzt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'opttrue
        '
        Me.opttrue.Location = New System.Drawing.Point(30, 70)
        Me.opttrue.Name = "opttrue"
        Me.opttrue.Size = New System.Drawing.Size(360, 25)
        Me.opttrue.TabIndex = 1
        Me.opttrue.Text = "是"
        Me.opttrue.Checked = True
        '
        'optfalse
        '
        Me.optfalse.Location = New System.Drawing.Point(30, 110)
        Me.optfalse.Name = "optfalse"
        Me.optfalse.Size = New System.Drawing.Size(360, 25)
        Me.optfalse.TabIndex = 2
        Me.optfalse.Text = "否"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(110, 160)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(218, 160)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'frmselect_zt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(420, 230)
        Me.Controls.Add(Me.cmbzt)
        Me.Controls.Add(Me.opttrue)
        Me.Controls.Add(Me.optfalse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmselect_zt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "状态"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbzt As System.Windows.Forms.ComboBox
    Friend WithEvents opttrue As System.Windows.Forms.RadioButton
    Friend WithEvents optfalse As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
