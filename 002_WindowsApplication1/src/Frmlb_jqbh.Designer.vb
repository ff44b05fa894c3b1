<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmlb_jqbh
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
        Me.TxtJqbh = New System.Windows.Forms.TextBox()
        Me.cmbls = New System.Windows.Forms.ComboBox()
        Me.cmbpf = New System.Windows.Forms.ComboBox()
        Me.cmbjh = New System.Windows.Forms.ComboBox()
        Me.cmbzj = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.Label1.Text = "机器编号:"
        '
        'TxtJqbh
        '
        Me.TxtJqbh.Location = New System.Drawing.Point(130, 30)
        Me.TxtJqbh.Name = "TxtJqbh"
        Me.TxtJqbh.Size = New System.Drawing.Size(260, 25)
        Me.TxtJqbh.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "零售仓库:"
        '
        'cmbls
        '
        Me.cmbls.Location = New System.Drawing.Point(130, 70)
        Me.cmbls.Name = "cmbls"
        Me.cmbls.Size = New System.Drawing.Size(260, 25)
        Me.cmbls.TabIndex = 1
        Me.cmbls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "批发仓库:"
        '
        'cmbpf
        '
        Me.cmbpf.Location = New System.Drawing.Point(130, 110)
        Me.cmbpf.Name = "cmbpf"
        Me.cmbpf.Size = New System.Drawing.Size(260, 25)
        Me.cmbpf.TabIndex = 2
        Me.cmbpf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "进货仓库:"
        '
        'cmbjh
        '
        Me.cmbjh.Location = New System.Drawing.Point(130, 150)
        Me.cmbjh.Name = "cmbjh"
        Me.cmbjh.Size = New System.Drawing.Size(260, 25)
        Me.cmbjh.TabIndex = 3
        Me.cmbjh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "租借仓库:"
        '
        'cmbzj
        '
        Me.cmbzj.Location = New System.Drawing.Point(130, 190)
        Me.cmbzj.Name = "cmbzj"
        Me.cmbzj.Size = New System.Drawing.Size(260, 25)
        Me.cmbzj.TabIndex = 4
        Me.cmbzj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(110, 240)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(218, 240)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 6
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Frmlb_jqbh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(420, 310)
        Me.Controls.Add(Me.TxtJqbh)
        Me.Controls.Add(Me.cmbls)
        Me.Controls.Add(Me.cmbpf)
        Me.Controls.Add(Me.cmbjh)
        Me.Controls.Add(Me.cmbzj)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmlb_jqbh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "机器"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtJqbh As System.Windows.Forms.TextBox
    Friend WithEvents cmbls As System.Windows.Forms.ComboBox
    Friend WithEvents cmbpf As System.Windows.Forms.ComboBox
    Friend WithEvents cmbjh As System.Windows.Forms.ComboBox
    Friend WithEvents cmbzj As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
