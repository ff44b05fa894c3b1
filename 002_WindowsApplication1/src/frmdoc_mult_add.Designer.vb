<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdoc_mult_add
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
        Me.lbspmc = New System.Windows.Forms.Label()
        Me.optspmc = New System.Windows.Forms.RadioButton()
        Me.optbc = New System.Windows.Forms.RadioButton()
        Me.rtbmc = New System.Windows.Forms.RichTextBox()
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
        Me.Label1.Text = "品名:"
        '
        'lbspmc
        '
        Me.lbspmc.Location = New System.Drawing.Point(130, 30)
        Me.lbspmc.Name = "lbspmc"
        Me.lbspmc.Size = New System.Drawing.Size(320, 25)
        Me.lbspmc.TabIndex = 0
        '
        'optspmc
        '
        Me.optspmc.Location = New System.Drawing.Point(30, 70)
        Me.optspmc.Name = "optspmc"
        Me.optspmc.Size = New System.Drawing.Size(420, 25)
        Me.optspmc.TabIndex = 1
        Me.optspmc.Text = "下面每行是一个品名"
        '
        'optbc
        '
        Me.optbc.Location = New System.Drawing.Point(30, 110)
        Me.optbc.Name = "optbc"
        Me.optbc.Size = New System.Drawing.Size(420, 25)
        Me.optbc.TabIndex = 2
        Me.optbc.Text = "下面每行是同一品名的一个版次"
        Me.optbc.Checked = True
        '
        'rtbmc
        '
        Me.rtbmc.Location = New System.Drawing.Point(30, 150)
        Me.rtbmc.Name = "rtbmc"
        Me.rtbmc.Size = New System.Drawing.Size(420, 200)
        Me.rtbmc.TabIndex = 3
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(140, 375)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(248, 375)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'frmdoc_mult_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(480, 445)
        Me.Controls.Add(Me.lbspmc)
        Me.Controls.Add(Me.optspmc)
        Me.Controls.Add(Me.optbc)
        Me.Controls.Add(Me.rtbmc)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdoc_mult_add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "一次增加多个商品"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbspmc As System.Windows.Forms.Label
    Friend WithEvents optspmc As System.Windows.Forms.RadioButton
    Friend WithEvents optbc As System.Windows.Forms.RadioButton
    Friend WithEvents rtbmc As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
