<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frminput_Chg_Zk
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
        Me.Txtzk = New System.Windows.Forms.TextBox()
        Me.GrpRow = New System.Windows.Forms.GroupBox()
        Me.OptRow_All = New System.Windows.Forms.RadioButton()
        Me.OptRow_Select = New System.Windows.Forms.RadioButton()
        Me.GrpZk = New System.Windows.Forms.GroupBox()
        Me.OptZk_New = New System.Windows.Forms.RadioButton()
        Me.OptZk_Add = New System.Windows.Forms.RadioButton()
        Me.OptZk_x = New System.Windows.Forms.RadioButton()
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
        Me.Label1.Text = "折扣:"
        '
        'Txtzk
        '
        Me.Txtzk.Location = New System.Drawing.Point(130, 30)
        Me.Txtzk.Name = "Txtzk"
        Me.Txtzk.Size = New System.Drawing.Size(300, 25)
        Me.Txtzk.TabIndex = 0
        Me.Txtzk.Text = "1"
        '
        'GrpRow
        '
        Me.GrpRow.Location = New System.Drawing.Point(30, 70)
        Me.GrpRow.Name = "GrpRow"
        Me.GrpRow.Size = New System.Drawing.Size(400, 55)
        Me.GrpRow.TabIndex = 1
        Me.GrpRow.Text = "修改哪些行"
        '
        'OptRow_Select
        '
        Me.OptRow_Select.AutoSize = True
        Me.OptRow_Select.Location = New System.Drawing.Point(15, 22)
        Me.OptRow_Select.Name = "OptRow_Select"
        Me.OptRow_Select.TabIndex = 0
        Me.OptRow_Select.Text = "选中的行"
        Me.OptRow_Select.Checked = True
        Me.GrpRow.Controls.Add(Me.OptRow_Select)
        '
        'OptRow_All
        '
        Me.OptRow_All.AutoSize = True
        Me.OptRow_All.Location = New System.Drawing.Point(145, 22)
        Me.OptRow_All.Name = "OptRow_All"
        Me.OptRow_All.TabIndex = 1
        Me.OptRow_All.Text = "所有行"
        Me.OptRow_All.Checked = False
        Me.GrpRow.Controls.Add(Me.OptRow_All)
        '
        'GrpZk
        '
        Me.GrpZk.Location = New System.Drawing.Point(30, 140)
        Me.GrpZk.Name = "GrpZk"
        Me.GrpZk.Size = New System.Drawing.Size(400, 55)
        Me.GrpZk.TabIndex = 2
        Me.GrpZk.Text = "折扣的改法"
        '
        'OptZk_New
        '
        Me.OptZk_New.AutoSize = True
        Me.OptZk_New.Location = New System.Drawing.Point(15, 22)
        Me.OptZk_New.Name = "OptZk_New"
        Me.OptZk_New.TabIndex = 0
        Me.OptZk_New.Text = "改为此折扣"
        Me.OptZk_New.Checked = True
        Me.GrpZk.Controls.Add(Me.OptZk_New)
        '
        'OptZk_Add
        '
        Me.OptZk_Add.AutoSize = True
        Me.OptZk_Add.Location = New System.Drawing.Point(145, 22)
        Me.OptZk_Add.Name = "OptZk_Add"
        Me.OptZk_Add.TabIndex = 1
        Me.OptZk_Add.Text = "原折扣加上"
        Me.OptZk_Add.Checked = False
        Me.GrpZk.Controls.Add(Me.OptZk_Add)
        '
        'OptZk_x
        '
        Me.OptZk_x.AutoSize = True
        Me.OptZk_x.Location = New System.Drawing.Point(275, 22)
        Me.OptZk_x.Name = "OptZk_x"
        Me.OptZk_x.TabIndex = 2
        Me.OptZk_x.Text = "原折扣乘以"
        Me.OptZk_x.Checked = False
        Me.GrpZk.Controls.Add(Me.OptZk_x)
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(130, 215)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(238, 215)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Frminput_Chg_Zk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(460, 275)
        Me.Controls.Add(Me.Txtzk)
        Me.Controls.Add(Me.GrpRow)
        Me.Controls.Add(Me.GrpZk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frminput_Chg_Zk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "修改折扣"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Txtzk As System.Windows.Forms.TextBox
    Friend WithEvents GrpRow As System.Windows.Forms.GroupBox
    Friend WithEvents OptRow_All As System.Windows.Forms.RadioButton
    Friend WithEvents OptRow_Select As System.Windows.Forms.RadioButton
    Friend WithEvents GrpZk As System.Windows.Forms.GroupBox
    Friend WithEvents OptZk_New As System.Windows.Forms.RadioButton
    Friend WithEvents OptZk_Add As System.Windows.Forms.RadioButton
    Friend WithEvents OptZk_x As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
