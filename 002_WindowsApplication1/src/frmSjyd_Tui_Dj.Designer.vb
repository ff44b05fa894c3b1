<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSjyd_Tui_Dj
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
        Me.lbdjbh = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbydr = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbrq = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbsqdj = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbytdj = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbsydj = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nudtdj = New System.Windows.Forms.NumericUpDown()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "预订单号:"
        '
        'lbdjbh
        '
        Me.lbdjbh.AutoSize = True
        Me.lbdjbh.Location = New System.Drawing.Point(110, 20)
        Me.lbdjbh.Name = "lbdjbh"
        Me.lbdjbh.TabIndex = 1
        Me.lbdjbh.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "预订人:"
        '
        'lbydr
        '
        Me.lbydr.AutoSize = True
        Me.lbydr.Location = New System.Drawing.Point(110, 45)
        Me.lbydr.Name = "lbydr"
        Me.lbydr.TabIndex = 3
        Me.lbydr.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "预订日期:"
        '
        'lbrq
        '
        Me.lbrq.AutoSize = True
        Me.lbrq.Location = New System.Drawing.Point(110, 70)
        Me.lbrq.Name = "lbrq"
        Me.lbrq.TabIndex = 5
        Me.lbrq.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "收取订金:"
        '
        'lbsqdj
        '
        Me.lbsqdj.AutoSize = True
        Me.lbsqdj.Location = New System.Drawing.Point(110, 95)
        Me.lbsqdj.Name = "lbsqdj"
        Me.lbsqdj.TabIndex = 7
        Me.lbsqdj.Text = "0.00"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "已退订金:"
        '
        'lbytdj
        '
        Me.lbytdj.AutoSize = True
        Me.lbytdj.Location = New System.Drawing.Point(110, 120)
        Me.lbytdj.Name = "lbytdj"
        Me.lbytdj.TabIndex = 9
        Me.lbytdj.Text = "0.00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "剩余订金:"
        '
        'lbsydj
        '
        Me.lbsydj.AutoSize = True
        Me.lbsydj.Location = New System.Drawing.Point(110, 145)
        Me.lbsydj.Name = "lbsydj"
        Me.lbsydj.TabIndex = 11
        Me.lbsydj.Text = "0.00"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "本次退回:"
        '
        'nudtdj
        '
        Me.nudtdj.Location = New System.Drawing.Point(110, 170)
        Me.nudtdj.Name = "nudtdj"
        Me.nudtdj.Size = New System.Drawing.Size(150, 21)
        Me.nudtdj.TabIndex = 13
        Me.nudtdj.DecimalPlaces = 2
        Me.nudtdj.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(50, 210)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(94, 32)
        Me.btnok.TabIndex = 14
        Me.btnok.Text = "&Y 确定"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(170, 210)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(94, 32)
        Me.btnclose.TabIndex = 15
        Me.btnclose.Text = "&X 取消"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'frmSjyd_Tui_Dj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 260)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.nudtdj)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbsydj)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbytdj)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbsqdj)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbrq)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbydr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbdjbh)
        Me.Controls.Add(Me.Label1)
        Me.AcceptButton = Me.btnok
        Me.CancelButton = Me.btnclose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSjyd_Tui_Dj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "退订金"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbdjbh As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbydr As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbrq As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbsqdj As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbytdj As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbsydj As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudtdj As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
