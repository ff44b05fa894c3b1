<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_lb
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
        Me.cmblb = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.BtnLb_GEt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmblb
        '
        Me.cmblb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmblb.FormattingEnabled = True
        Me.cmblb.Location = New System.Drawing.Point(123, 41)
        Me.cmblb.Name = "cmblb"
        Me.cmblb.Size = New System.Drawing.Size(276, 23)
        Me.cmblb.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "选择新类别:"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(207, 91)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(93, 38)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "&Y 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(306, 91)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(93, 38)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt.Location = New System.Drawing.Point(406, 38)
        Me.BtnLb_GEt.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(40, 26)
        Me.BtnLb_GEt.TabIndex = 3
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'frmselect_lb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(493, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnLb_GEt)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmblb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmselect_lb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更改类别"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmblb As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnLb_GEt As System.Windows.Forms.Button
End Class
