<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFrom_Select_file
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
        Me.LBmain = New System.Windows.Forms.Label()
        Me.TxtPath_Filename = New System.Windows.Forms.TextBox()
        Me.Btnselect_filename = New System.Windows.Forms.Button()
        Me.btnlooksamp = New System.Windows.Forms.Button()
        Me.Lbfiletype = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.Location = New System.Drawing.Point(30, 30)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(500, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LBmain.Text = "选择文件"
        '
        'Lbfiletype
        '
        Me.Lbfiletype.AutoSize = True
        Me.Lbfiletype.Location = New System.Drawing.Point(30, 75)
        Me.Lbfiletype.Name = "Lbfiletype"
        Me.Lbfiletype.TabIndex = 101
        Me.Lbfiletype.Text = "文件:"
        '
        'TxtPath_Filename
        '
        Me.TxtPath_Filename.Location = New System.Drawing.Point(130, 70)
        Me.TxtPath_Filename.Name = "TxtPath_Filename"
        Me.TxtPath_Filename.Size = New System.Drawing.Size(400, 25)
        Me.TxtPath_Filename.TabIndex = 1
        '
        'Btnselect_filename
        '
        Me.Btnselect_filename.Location = New System.Drawing.Point(30, 110)
        Me.Btnselect_filename.Name = "Btnselect_filename"
        Me.Btnselect_filename.Size = New System.Drawing.Size(500, 30)
        Me.Btnselect_filename.TabIndex = 2
        Me.Btnselect_filename.Text = "&F 选择文件..."
        '
        'btnlooksamp
        '
        Me.btnlooksamp.Location = New System.Drawing.Point(30, 155)
        Me.btnlooksamp.Name = "btnlooksamp"
        Me.btnlooksamp.Size = New System.Drawing.Size(500, 30)
        Me.btnlooksamp.TabIndex = 3
        Me.btnlooksamp.Text = "&L 查看格式范例文件"
        Me.btnlooksamp.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(180, 210)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(288, 210)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'FrmFrom_Select_file
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(560, 280)
        Me.Controls.Add(Me.LBmain)
        Me.Controls.Add(Me.TxtPath_Filename)
        Me.Controls.Add(Me.Btnselect_filename)
        Me.Controls.Add(Me.btnlooksamp)
        Me.Controls.Add(Me.Lbfiletype)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFrom_Select_file"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择文件"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TxtPath_Filename As System.Windows.Forms.TextBox
    Friend WithEvents Btnselect_filename As System.Windows.Forms.Button
    Friend WithEvents btnlooksamp As System.Windows.Forms.Button
    Friend WithEvents Lbfiletype As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
