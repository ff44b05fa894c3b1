<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_find_windows_hy
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    '注意:   以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。   
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmbhyLb = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txthyxm = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txthysj = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbf1 = New System.Windows.Forms.Label()
        Me.SuspendLayout
        '
        'CmbhyLb
        '
        Me.CmbhyLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbhyLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbhyLb.FormattingEnabled = true
        Me.CmbhyLb.Location = New System.Drawing.Point(400, 37)
        Me.CmbhyLb.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbhyLb.Name = "CmbhyLb"
        Me.CmbhyLb.Size = New System.Drawing.Size(171, 23)
        Me.CmbhyLb.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(12, 78)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "会员姓名:"
        '
        'txthyxm
        '
        Me.txthyxm.Location = New System.Drawing.Point(97, 68)
        Me.txthyxm.Margin = New System.Windows.Forms.Padding(4)
        Me.txthyxm.Name = "txthyxm"
        Me.txthyxm.Size = New System.Drawing.Size(174, 25)
        Me.txthyxm.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(12, 46)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 15)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "会员卡号:"
        '
        'txthykh
        '
        Me.txthykh.Location = New System.Drawing.Point(97, 37)
        Me.txthykh.Margin = New System.Windows.Forms.Padding(4)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(174, 25)
        Me.txthykh.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 7)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 15)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "筛选条件"
        '
        'txthysj
        '
        Me.txthysj.Location = New System.Drawing.Point(400, 68)
        Me.txthysj.Margin = New System.Windows.Forms.Padding(4)
        Me.txthysj.Name = "txthysj"
        Me.txthysj.Size = New System.Drawing.Size(171, 25)
        Me.txthysj.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Location = New System.Drawing.Point(314, 78)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 15)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "手机号码:"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(314, 46)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "会员类别:"
        '
        'lbf1
        '
        Me.lbf1.AutoSize = true
        Me.lbf1.Location = New System.Drawing.Point(278, 45)
        Me.lbf1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbf1.Name = "lbf1"
        Me.lbf1.Size = New System.Drawing.Size(23, 15)
        Me.lbf1.TabIndex = 66
        Me.lbf1.Text = "F1"
        Me.lbf1.Visible = false
        '
        'UC_find_windows_hy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbf1)
        Me.Controls.Add(Me.txthysj)
        Me.Controls.Add(Me.CmbhyLb)
        Me.Controls.Add(Me.txthyxm)
        Me.Controls.Add(Me.txthykh)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Name = "UC_find_windows_hy"
        Me.Size = New System.Drawing.Size(582, 100)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents CmbhyLb As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txthyxm As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txthysj As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbf1 As System.Windows.Forms.Label
End Class
