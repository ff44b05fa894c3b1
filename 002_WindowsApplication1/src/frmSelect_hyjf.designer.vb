<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelect_hyjf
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
        Me.txtjfds = New System.Windows.Forms.TextBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.lbjf = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.panjf = New System.Windows.Forms.Panel()
        Me.Panczjf = New System.Windows.Forms.Panel()
        Me.optczbfb = New System.Windows.Forms.RadioButton()
        Me.optczjf = New System.Windows.Forms.RadioButton()
        Me.Panczbfb = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudczbfb = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panjf.SuspendLayout()
        Me.Panczjf.SuspendLayout()
        Me.Panczbfb.SuspendLayout()
        CType(Me.nudczbfb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtjfds
        '
        Me.txtjfds.Location = New System.Drawing.Point(82, 15)
        Me.txtjfds.Margin = New System.Windows.Forms.Padding(2)
        Me.txtjfds.Name = "txtjfds"
        Me.txtjfds.Size = New System.Drawing.Size(88, 21)
        Me.txtjfds.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(185, 161)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(90, 38)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(90, 161)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(90, 38)
        Me.btnok.TabIndex = 2
        Me.btnok.Text = "&Y 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'lbjf
        '
        Me.lbjf.AutoSize = True
        Me.lbjf.Location = New System.Drawing.Point(16, 23)
        Me.lbjf.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbjf.Name = "lbjf"
        Me.lbjf.Size = New System.Drawing.Size(59, 12)
        Me.lbjf.TabIndex = 9
        Me.lbjf.Text = "积分点数:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 126)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "备注:"
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(88, 120)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(250, 20)
        Me.cmbdjbz.TabIndex = 1
        '
        'panjf
        '
        Me.panjf.Controls.Add(Me.Panczjf)
        Me.panjf.Controls.Add(Me.optczbfb)
        Me.panjf.Controls.Add(Me.optczjf)
        Me.panjf.Controls.Add(Me.Panczbfb)
        Me.panjf.Dock = System.Windows.Forms.DockStyle.Top
        Me.panjf.Location = New System.Drawing.Point(0, 0)
        Me.panjf.Margin = New System.Windows.Forms.Padding(2)
        Me.panjf.Name = "panjf"
        Me.panjf.Size = New System.Drawing.Size(790, 116)
        Me.panjf.TabIndex = 0
        '
        'Panczjf
        '
        Me.Panczjf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panczjf.Controls.Add(Me.lbjf)
        Me.Panczjf.Controls.Add(Me.txtjfds)
        Me.Panczjf.Location = New System.Drawing.Point(32, 32)
        Me.Panczjf.Name = "Panczjf"
        Me.Panczjf.Size = New System.Drawing.Size(221, 76)
        Me.Panczjf.TabIndex = 2
        '
        'optczbfb
        '
        Me.optczbfb.AutoSize = True
        Me.optczbfb.Location = New System.Drawing.Point(259, 10)
        Me.optczbfb.Name = "optczbfb"
        Me.optczbfb.Size = New System.Drawing.Size(119, 16)
        Me.optczbfb.TabIndex = 1
        Me.optczbfb.Text = "按百分比增加积分"
        Me.optczbfb.UseVisualStyleBackColor = True
        '
        'optczjf
        '
        Me.optczjf.AutoSize = True
        Me.optczjf.Checked = True
        Me.optczjf.Location = New System.Drawing.Point(31, 10)
        Me.optczjf.Name = "optczjf"
        Me.optczjf.Size = New System.Drawing.Size(83, 16)
        Me.optczjf.TabIndex = 0
        Me.optczjf.TabStop = True
        Me.optczjf.Text = "固定积分数"
        Me.optczjf.UseVisualStyleBackColor = True
        '
        'Panczbfb
        '
        Me.Panczbfb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panczbfb.Controls.Add(Me.Label4)
        Me.Panczbfb.Controls.Add(Me.nudczbfb)
        Me.Panczbfb.Controls.Add(Me.Label3)
        Me.Panczbfb.Controls.Add(Me.Label2)
        Me.Panczbfb.Location = New System.Drawing.Point(259, 32)
        Me.Panczbfb.Name = "Panczbfb"
        Me.Panczbfb.Size = New System.Drawing.Size(499, 76)
        Me.Panczbfb.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(40, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 12)
        Me.Label4.TabIndex = 737
        Me.Label4.Text = "精确到整数，小数舍弃"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nudczbfb
        '
        Me.nudczbfb.DecimalPlaces = 2
        Me.nudczbfb.Location = New System.Drawing.Point(267, 10)
        Me.nudczbfb.Name = "nudczbfb"
        Me.nudczbfb.Size = New System.Drawing.Size(70, 21)
        Me.nudczbfb.TabIndex = 736
        Me.nudczbfb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(8, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(473, 12)
        Me.Label3.TabIndex = 735
        Me.Label3.Text = "例： 卡内余额 100 元， 录入百分比：2.0， 则增加积分：100 * 2.0 / 100 = 2个积分"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(251, 12)
        Me.Label2.TabIndex = 734
        Me.Label2.Text = "依据会员卡内余额的百分比进行增加积分点数:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmSelect_hyjf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(790, 212)
        Me.ControlBox = False
        Me.Controls.Add(Me.panjf)
        Me.Controls.Add(Me.cmbdjbz)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmSelect_hyjf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "积分"
        Me.panjf.ResumeLayout(False)
        Me.panjf.PerformLayout()
        Me.Panczjf.ResumeLayout(False)
        Me.Panczjf.PerformLayout()
        Me.Panczbfb.ResumeLayout(False)
        Me.Panczbfb.PerformLayout()
        CType(Me.nudczbfb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtjfds As System.Windows.Forms.TextBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents lbjf As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents panjf As System.Windows.Forms.Panel
    Friend WithEvents Panczjf As System.Windows.Forms.Panel
    Friend WithEvents optczbfb As System.Windows.Forms.RadioButton
    Friend WithEvents optczjf As System.Windows.Forms.RadioButton
    Friend WithEvents Panczbfb As System.Windows.Forms.Panel
    Friend WithEvents nudczbfb As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
