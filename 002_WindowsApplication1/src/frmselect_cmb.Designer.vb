<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_cmb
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
        Me.lbmc = New System.Windows.Forms.Label()
        Me.cmbmc = New System.Windows.Forms.ComboBox()
        Me.btndjbz_gl = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbmc
        '
        Me.lbmc.Location = New System.Drawing.Point(30, 30)
        Me.lbmc.Name = "lbmc"
        Me.lbmc.Size = New System.Drawing.Size(360, 25)
        Me.lbmc.TabIndex = 0
        Me.lbmc.AutoSize = True
        '
        'cmbmc
        '
        Me.cmbmc.Location = New System.Drawing.Point(30, 70)
        Me.cmbmc.Name = "cmbmc"
        Me.cmbmc.Size = New System.Drawing.Size(360, 25)
        Me.cmbmc.TabIndex = 1
        Me.cmbmc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btndjbz_gl
        '
        Me.btndjbz_gl.Location = New System.Drawing.Point(30, 110)
        Me.btndjbz_gl.Name = "btndjbz_gl"
        Me.btndjbz_gl.Size = New System.Drawing.Size(360, 30)
        Me.btndjbz_gl.TabIndex = 2
        Me.btndjbz_gl.Text = "定义备注"
        Me.btndjbz_gl.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(110, 165)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(218, 165)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'frmselect_cmb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(420, 235)
        Me.Controls.Add(Me.lbmc)
        Me.Controls.Add(Me.cmbmc)
        Me.Controls.Add(Me.btndjbz_gl)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmselect_cmb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbmc As System.Windows.Forms.Label
    Friend WithEvents cmbmc As System.Windows.Forms.ComboBox
    Friend WithEvents btndjbz_gl As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
