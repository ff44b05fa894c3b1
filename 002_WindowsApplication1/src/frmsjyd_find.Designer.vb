<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsjyd_find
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtfind = New System.Windows.Forms.TextBox()
        Me.chkwwc = New System.Windows.Forms.CheckBox()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.BtnLook = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.lbhj = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "预订日期:"
        '
        'DTPrq1
        '
        Me.DTPrq1.Location = New System.Drawing.Point(80, 12)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq1.TabIndex = 1
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(236, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "至"
        '
        'DTPrq2
        '
        Me.DTPrq2.Location = New System.Drawing.Point(256, 12)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq2.TabIndex = 3
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(420, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "单号/预订人/电话/卡号:"
        '
        'txtfind
        '
        Me.txtfind.Location = New System.Drawing.Point(560, 12)
        Me.txtfind.Name = "txtfind"
        Me.txtfind.Size = New System.Drawing.Size(140, 21)
        Me.txtfind.TabIndex = 5
        '
        'chkwwc
        '
        Me.chkwwc.Location = New System.Drawing.Point(712, 14)
        Me.chkwwc.Name = "chkwwc"
        Me.chkwwc.Size = New System.Drawing.Size(120, 18)
        Me.chkwwc.TabIndex = 6
        Me.chkwwc.Text = "只显示未完成的"
        Me.chkwwc.Checked = True
        Me.chkwwc.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'BtnFind
        '
        Me.BtnFind.Location = New System.Drawing.Point(12, 44)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(90, 30)
        Me.BtnFind.TabIndex = 7
        Me.BtnFind.Text = "&F 查询"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'BtnLook
        '
        Me.BtnLook.Location = New System.Drawing.Point(110, 44)
        Me.BtnLook.Name = "BtnLook"
        Me.BtnLook.Size = New System.Drawing.Size(110, 30)
        Me.BtnLook.TabIndex = 8
        Me.BtnLook.Text = "&L 查看预订单"
        Me.BtnLook.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.Location = New System.Drawing.Point(228, 44)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(90, 30)
        Me.BtnPrn.TabIndex = 9
        Me.BtnPrn.Text = "&P 打印"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.Location = New System.Drawing.Point(326, 44)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(90, 30)
        Me.Btnclose.TabIndex = 10
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'lbhj
        '
        Me.lbhj.AutoSize = True
        Me.lbhj.Location = New System.Drawing.Point(440, 52)
        Me.lbhj.Name = "lbhj"
        Me.lbhj.TabIndex = 11
        Me.lbhj.Text = ""
        '
        'DGV
        '
        Me.DGV.Location = New System.Drawing.Point(0, 82)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(900, 477)
        Me.DGV.TabIndex = 12
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'frmsjyd_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.lbhj)
        Me.Controls.Add(Me.Btnclose)
        Me.Controls.Add(Me.BtnPrn)
        Me.Controls.Add(Me.BtnLook)
        Me.Controls.Add(Me.BtnFind)
        Me.Controls.Add(Me.chkwwc)
        Me.Controls.Add(Me.txtfind)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DTPrq2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DTPrq1)
        Me.Controls.Add(Me.Label1)
        Me.CancelButton = Me.Btnclose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmsjyd_find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查询预订记录"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtfind As System.Windows.Forms.TextBox
    Friend WithEvents chkwwc As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents BtnLook As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents lbhj As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
End Class
