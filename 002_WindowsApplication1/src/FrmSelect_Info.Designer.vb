<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelect_Info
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
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Lbname = New System.Windows.Forms.Label()
        Me.cmblb = New System.Windows.Forms.ComboBox()
        Me.lbreadme = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(255, 81)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(70, 30)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "Esc 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(180, 81)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(70, 30)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "&Y 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'Lbname
        '
        Me.Lbname.AutoSize = True
        Me.Lbname.Location = New System.Drawing.Point(15, 45)
        Me.Lbname.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbname.Name = "Lbname"
        Me.Lbname.Size = New System.Drawing.Size(71, 12)
        Me.Lbname.TabIndex = 5
        Me.Lbname.Text = "选择业务员:"
        '
        'cmblb
        '
        Me.cmblb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmblb.FormattingEnabled = True
        Me.cmblb.Location = New System.Drawing.Point(92, 38)
        Me.cmblb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.cmblb.Name = "cmblb"
        Me.cmblb.Size = New System.Drawing.Size(233, 20)
        Me.cmblb.TabIndex = 0
        '
        'lbreadme
        '
        Me.lbreadme.AutoSize = True
        Me.lbreadme.Location = New System.Drawing.Point(15, 13)
        Me.lbreadme.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbreadme.Name = "lbreadme"
        Me.lbreadme.Size = New System.Drawing.Size(53, 12)
        Me.lbreadme.TabIndex = 6
        Me.lbreadme.Text = "说明文字"
        Me.lbreadme.Visible = False
        '
        'FrmSelect_Info
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(353, 137)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbreadme)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Lbname)
        Me.Controls.Add(Me.cmblb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "FrmSelect_Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择业务员"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Lbname As System.Windows.Forms.Label
    Friend WithEvents cmblb As System.Windows.Forms.ComboBox
    Friend WithEvents lbreadme As System.Windows.Forms.Label
End Class
