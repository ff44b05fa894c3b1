<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_qtyw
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
        Me.lbsort = New System.Windows.Forms.Label()
        Me.cmbsort_main = New System.Windows.Forms.ComboBox()
        Me.cmbsort_sec = New System.Windows.Forms.ComboBox()
        Me.cmbsort_fx = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbsort
        '
        Me.lbsort.Location = New System.Drawing.Point(30, 30)
        Me.lbsort.Name = "lbsort"
        Me.lbsort.Size = New System.Drawing.Size(400, 25)
        Me.lbsort.TabIndex = 0
        Me.lbsort.AutoSize = True
        Me.lbsort.Text = "商品查询结果默认的显示顺序"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "主排序:"
        '
        'cmbsort_main
        '
        Me.cmbsort_main.Location = New System.Drawing.Point(130, 70)
        Me.cmbsort_main.Name = "cmbsort_main"
        Me.cmbsort_main.Size = New System.Drawing.Size(300, 25)
        Me.cmbsort_main.TabIndex = 1
        Me.cmbsort_main.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsort_main.Items.AddRange(New Object() {"品名", "条形码", "类别", "单价", "出版社", "著作", "库存数", "建档时间", "最后进货时间", "最后销售时间"})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "次排序:"
        '
        'cmbsort_sec
        '
        Me.cmbsort_sec.Location = New System.Drawing.Point(130, 110)
        Me.cmbsort_sec.Name = "cmbsort_sec"
        Me.cmbsort_sec.Size = New System.Drawing.Size(300, 25)
        Me.cmbsort_sec.TabIndex = 2
        Me.cmbsort_sec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsort_sec.Items.AddRange(New Object() {""})
        Me.cmbsort_sec.Items.AddRange(New Object() {"品名", "条形码", "类别", "单价", "出版社", "著作", "库存数", "建档时间", "最后进货时间", "最后销售时间"})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "排序方向:"
        '
        'cmbsort_fx
        '
        Me.cmbsort_fx.Location = New System.Drawing.Point(130, 150)
        Me.cmbsort_fx.Name = "cmbsort_fx"
        Me.cmbsort_fx.Size = New System.Drawing.Size(300, 25)
        Me.cmbsort_fx.TabIndex = 3
        Me.cmbsort_fx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsort_fx.Items.AddRange(New Object() {"从小到大", "从大到小"})
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(130, 200)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(238, 200)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'frmset_qtyw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(460, 270)
        Me.Controls.Add(Me.lbsort)
        Me.Controls.Add(Me.cmbsort_main)
        Me.Controls.Add(Me.cmbsort_sec)
        Me.Controls.Add(Me.cmbsort_fx)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmset_qtyw"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "其它业务"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbsort As System.Windows.Forms.Label
    Friend WithEvents cmbsort_main As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsort_sec As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsort_fx As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
