<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdoc_in_out_item_select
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
        Me.chklszk = New System.Windows.Forms.CheckBox()
        Me.chkjhzk = New System.Windows.Forms.CheckBox()
        Me.chkpfzk1 = New System.Windows.Forms.CheckBox()
        Me.chkpfzk2 = New System.Windows.Forms.CheckBox()
        Me.chkpfzk3 = New System.Windows.Forms.CheckBox()
        Me.chkpfzk4 = New System.Windows.Forms.CheckBox()
        Me.chkhyzk = New System.Windows.Forms.CheckBox()
        Me.chkzhjhj = New System.Windows.Forms.CheckBox()
        Me.chkcbdj = New System.Windows.Forms.CheckBox()
        Me.chkgys = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chklszk
        '
        Me.chklszk.Location = New System.Drawing.Point(30, 30)
        Me.chklszk.Name = "chklszk"
        Me.chklszk.Size = New System.Drawing.Size(300, 20)
        Me.chklszk.TabIndex = 0
        Me.chklszk.Text = "零售折扣"
        Me.chklszk.Checked = True
        '
        'chkjhzk
        '
        Me.chkjhzk.Location = New System.Drawing.Point(30, 65)
        Me.chkjhzk.Name = "chkjhzk"
        Me.chkjhzk.Size = New System.Drawing.Size(300, 20)
        Me.chkjhzk.TabIndex = 1
        Me.chkjhzk.Text = "进货折扣"
        Me.chkjhzk.Checked = True
        '
        'chkpfzk1
        '
        Me.chkpfzk1.Location = New System.Drawing.Point(30, 100)
        Me.chkpfzk1.Name = "chkpfzk1"
        Me.chkpfzk1.Size = New System.Drawing.Size(300, 20)
        Me.chkpfzk1.TabIndex = 2
        Me.chkpfzk1.Text = "批发折扣1"
        Me.chkpfzk1.Checked = True
        '
        'chkpfzk2
        '
        Me.chkpfzk2.Location = New System.Drawing.Point(30, 135)
        Me.chkpfzk2.Name = "chkpfzk2"
        Me.chkpfzk2.Size = New System.Drawing.Size(300, 20)
        Me.chkpfzk2.TabIndex = 3
        Me.chkpfzk2.Text = "批发折扣2"
        Me.chkpfzk2.Checked = True
        '
        'chkpfzk3
        '
        Me.chkpfzk3.Location = New System.Drawing.Point(30, 170)
        Me.chkpfzk3.Name = "chkpfzk3"
        Me.chkpfzk3.Size = New System.Drawing.Size(300, 20)
        Me.chkpfzk3.TabIndex = 4
        Me.chkpfzk3.Text = "批发折扣3"
        Me.chkpfzk3.Checked = True
        '
        'chkpfzk4
        '
        Me.chkpfzk4.Location = New System.Drawing.Point(30, 205)
        Me.chkpfzk4.Name = "chkpfzk4"
        Me.chkpfzk4.Size = New System.Drawing.Size(300, 20)
        Me.chkpfzk4.TabIndex = 5
        Me.chkpfzk4.Text = "批发折扣4"
        Me.chkpfzk4.Checked = True
        '
        'chkhyzk
        '
        Me.chkhyzk.Location = New System.Drawing.Point(30, 240)
        Me.chkhyzk.Name = "chkhyzk"
        Me.chkhyzk.Size = New System.Drawing.Size(300, 20)
        Me.chkhyzk.TabIndex = 6
        Me.chkhyzk.Text = "会员折扣"
        Me.chkhyzk.Checked = True
        '
        'chkzhjhj
        '
        Me.chkzhjhj.Location = New System.Drawing.Point(30, 275)
        Me.chkzhjhj.Name = "chkzhjhj"
        Me.chkzhjhj.Size = New System.Drawing.Size(300, 20)
        Me.chkzhjhj.TabIndex = 7
        Me.chkzhjhj.Text = "最后进货价"
        Me.chkzhjhj.Checked = True
        '
        'chkcbdj
        '
        Me.chkcbdj.Location = New System.Drawing.Point(30, 310)
        Me.chkcbdj.Name = "chkcbdj"
        Me.chkcbdj.Size = New System.Drawing.Size(300, 20)
        Me.chkcbdj.TabIndex = 8
        Me.chkcbdj.Text = "成本单价"
        Me.chkcbdj.Checked = True
        '
        'chkgys
        '
        Me.chkgys.Location = New System.Drawing.Point(30, 345)
        Me.chkgys.Name = "chkgys"
        Me.chkgys.Size = New System.Drawing.Size(300, 20)
        Me.chkgys.TabIndex = 9
        Me.chkgys.Text = "供应商"
        Me.chkgys.Checked = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(80, 390)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(188, 390)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 11
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'frmdoc_in_out_item_select
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(360, 460)
        Me.Controls.Add(Me.chklszk)
        Me.Controls.Add(Me.chkjhzk)
        Me.Controls.Add(Me.chkpfzk1)
        Me.Controls.Add(Me.chkpfzk2)
        Me.Controls.Add(Me.chkpfzk3)
        Me.Controls.Add(Me.chkpfzk4)
        Me.Controls.Add(Me.chkhyzk)
        Me.Controls.Add(Me.chkzhjhj)
        Me.Controls.Add(Me.chkcbdj)
        Me.Controls.Add(Me.chkgys)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdoc_in_out_item_select"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择要一起导入导出的项目"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chklszk As System.Windows.Forms.CheckBox
    Friend WithEvents chkjhzk As System.Windows.Forms.CheckBox
    Friend WithEvents chkpfzk1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkpfzk2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkpfzk3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkpfzk4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkhyzk As System.Windows.Forms.CheckBox
    Friend WithEvents chkzhjhj As System.Windows.Forms.CheckBox
    Friend WithEvents chkcbdj As System.Windows.Forms.CheckBox
    Friend WithEvents chkgys As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
