Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frminput_samp_sp_proc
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lb4 = New System.Windows.Forms.Label()
        Me.lb3 = New System.Windows.Forms.Label()
        Me.lb2 = New System.Windows.Forms.Label()
        Me.lb1 = New System.Windows.Forms.Label()
        Me.Btnadd = New System.Windows.Forms.Button()
        Me.Btnreplace = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.BtnNewRow = New System.Windows.Forms.Button()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.BtnNoProc = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lb4)
        Me.Panel1.Controls.Add(Me.lb3)
        Me.Panel1.Controls.Add(Me.lb2)
        Me.Panel1.Controls.Add(Me.lb1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(364, 171)
        Me.Panel1.TabIndex = 659
        '
        'lb4
        '
        Me.lb4.AutoSize = True
        Me.lb4.Location = New System.Drawing.Point(55, 131)
        Me.lb4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(120, 15)
        Me.lb4.TabIndex = 628
        Me.lb4.Text = "请选择处理方式:"
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Location = New System.Drawing.Point(55, 100)
        Me.lb3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(98, 15)
        Me.lb3.TabIndex = 627
        Me.lb3.Text = "新录入数量:4"
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.Location = New System.Drawing.Point(55, 69)
        Me.lb2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(98, 15)
        Me.lb2.TabIndex = 626
        Me.lb2.Text = "已录入数量:4"
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Location = New System.Drawing.Point(55, 41)
        Me.lb1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(211, 15)
        Me.lb1.TabIndex = 625
        Me.lb1.Text = "在表格的第 3 行有相同的商品"
        '
        'Btnadd
        '
        Me.Btnadd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnadd.Location = New System.Drawing.Point(32, 236)
        Me.Btnadd.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnadd.Name = "Btnadd"
        Me.Btnadd.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Btnadd.Size = New System.Drawing.Size(299, 41)
        Me.Btnadd.TabIndex = 0
        Me.Btnadd.Text = "F1  相同商品的数量合计在一行"
        Me.Btnadd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnadd.UseVisualStyleBackColor = True
        '
        'Btnreplace
        '
        Me.Btnreplace.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnreplace.Location = New System.Drawing.Point(32, 285)
        Me.Btnreplace.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnreplace.Name = "Btnreplace"
        Me.Btnreplace.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Btnreplace.Size = New System.Drawing.Size(299, 41)
        Me.Btnreplace.TabIndex = 1
        Me.Btnreplace.Text = "F2  用新录入的数量替换原数量"
        Me.Btnreplace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnreplace.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(364, 58)
        Me.Panel5.TabIndex = 657
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(16, 19)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(194, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "相同商品的处理"
        '
        'BtnNewRow
        '
        Me.BtnNewRow.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnNewRow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewRow.Location = New System.Drawing.Point(32, 334)
        Me.BtnNewRow.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnNewRow.Name = "BtnNewRow"
        Me.BtnNewRow.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.BtnNewRow.Size = New System.Drawing.Size(299, 41)
        Me.BtnNewRow.TabIndex = 2
        Me.BtnNewRow.Text = "F3  新增加一行        "
        Me.BtnNewRow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNewRow.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkAll.Location = New System.Drawing.Point(0, 451)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.chkAll.Size = New System.Drawing.Size(364, 19)
        Me.chkAll.TabIndex = 4
        Me.chkAll.Text = "后续商品都这样处理 F5"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'BtnNoProc
        '
        Me.BtnNoProc.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnNoProc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNoProc.Location = New System.Drawing.Point(32, 383)
        Me.BtnNoProc.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnNoProc.Name = "BtnNoProc"
        Me.BtnNoProc.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.BtnNoProc.Size = New System.Drawing.Size(299, 41)
        Me.BtnNoProc.TabIndex = 3
        Me.BtnNoProc.Text = "Esc  取消录入"
        Me.BtnNoProc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNoProc.UseVisualStyleBackColor = True
        '
        'frminput_samp_sp_proc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnNoProc
        Me.ClientSize = New System.Drawing.Size(364, 470)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnNoProc)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnNewRow)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Btnreplace)
        Me.Controls.Add(Me.Btnadd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frminput_samp_sp_proc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "相同商品的处理"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents Btnadd As System.Windows.Forms.Button
    Friend WithEvents Btnreplace As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents lb4 As System.Windows.Forms.Label
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents BtnNewRow As System.Windows.Forms.Button
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents BtnNoProc As System.Windows.Forms.Button
End Class
