<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_zl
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtjelj = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Pan2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Pan3 = New System.Windows.Forms.Panel()
        Me.txtssje = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Pan4 = New System.Windows.Forms.Panel()
        Me.txtzlje = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Pan5 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lbreadme = New System.Windows.Forms.Label()
        Me.lbye = New System.Windows.Forms.Label()
        Me.Pan2.SuspendLayout()
        Me.Pan3.SuspendLayout()
        Me.Pan4.SuspendLayout()
        Me.Pan5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("黑体", 42.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(8, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 56)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "金额累计:"
        '
        'txtjelj
        '
        Me.txtjelj.BackColor = System.Drawing.Color.White
        Me.txtjelj.Font = New System.Drawing.Font("黑体", 42.0!, System.Drawing.FontStyle.Bold)
        Me.txtjelj.Location = New System.Drawing.Point(269, 21)
        Me.txtjelj.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtjelj.Name = "txtjelj"
        Me.txtjelj.ReadOnly = True
        Me.txtjelj.Size = New System.Drawing.Size(198, 71)
        Me.txtjelj.TabIndex = 0
        Me.txtjelj.Text = "6755.20"
        Me.txtjelj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("黑体", 35.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(472, 41)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 47)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "元"
        '
        'Pan2
        '
        Me.Pan2.Controls.Add(Me.btnclose)
        Me.Pan2.Controls.Add(Me.txtjelj)
        Me.Pan2.Controls.Add(Me.Label2)
        Me.Pan2.Controls.Add(Me.Label1)
        Me.Pan2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan2.Location = New System.Drawing.Point(0, 0)
        Me.Pan2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Pan2.Name = "Pan2"
        Me.Pan2.Size = New System.Drawing.Size(562, 96)
        Me.Pan2.TabIndex = 1
        '
        'btnclose
        '
        Me.btnclose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnclose.AutoSize = True
        Me.btnclose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnclose.Location = New System.Drawing.Point(509, 0)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(0)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(51, 35)
        Me.btnclose.TabIndex = 26
        Me.btnclose.Text = "关闭 X"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Pan3
        '
        Me.Pan3.Controls.Add(Me.txtssje)
        Me.Pan3.Controls.Add(Me.Label5)
        Me.Pan3.Controls.Add(Me.Label6)
        Me.Pan3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan3.Location = New System.Drawing.Point(0, 96)
        Me.Pan3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Pan3.Name = "Pan3"
        Me.Pan3.Size = New System.Drawing.Size(562, 80)
        Me.Pan3.TabIndex = 2
        '
        'txtssje
        '
        Me.txtssje.BackColor = System.Drawing.Color.White
        Me.txtssje.Font = New System.Drawing.Font("黑体", 42.0!, System.Drawing.FontStyle.Bold)
        Me.txtssje.Location = New System.Drawing.Point(269, 5)
        Me.txtssje.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtssje.Name = "txtssje"
        Me.txtssje.ReadOnly = True
        Me.txtssje.Size = New System.Drawing.Size(198, 71)
        Me.txtssje.TabIndex = 0
        Me.txtssje.Text = "55.20"
        Me.txtssje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("黑体", 35.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(472, 25)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 47)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "元"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("黑体", 42.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(8, 11)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(281, 56)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "实收金额:"
        '
        'Pan4
        '
        Me.Pan4.Controls.Add(Me.txtzlje)
        Me.Pan4.Controls.Add(Me.Label7)
        Me.Pan4.Controls.Add(Me.Label8)
        Me.Pan4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan4.Location = New System.Drawing.Point(0, 176)
        Me.Pan4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Pan4.Name = "Pan4"
        Me.Pan4.Size = New System.Drawing.Size(562, 80)
        Me.Pan4.TabIndex = 3
        '
        'txtzlje
        '
        Me.txtzlje.BackColor = System.Drawing.Color.White
        Me.txtzlje.Font = New System.Drawing.Font("黑体", 42.0!, System.Drawing.FontStyle.Bold)
        Me.txtzlje.Location = New System.Drawing.Point(269, 5)
        Me.txtzlje.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtzlje.Name = "txtzlje"
        Me.txtzlje.ReadOnly = True
        Me.txtzlje.Size = New System.Drawing.Size(198, 71)
        Me.txtzlje.TabIndex = 0
        Me.txtzlje.Text = "55.20"
        Me.txtzlje.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("黑体", 35.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(472, 25)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 47)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "元"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("黑体", 42.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(8, 11)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(281, 56)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "找零金额:"
        '
        'Pan5
        '
        Me.Pan5.BackColor = System.Drawing.Color.White
        Me.Pan5.Controls.Add(Me.lbye)
        Me.Pan5.Controls.Add(Me.TextBox1)
        Me.Pan5.Controls.Add(Me.lbreadme)
        Me.Pan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pan5.Location = New System.Drawing.Point(0, 256)
        Me.Pan5.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Pan5.Name = "Pan5"
        Me.Pan5.Size = New System.Drawing.Size(562, 26)
        Me.Pan5.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(477, 153)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(34, 21)
        Me.TextBox1.TabIndex = 0
        '
        'lbreadme
        '
        Me.lbreadme.AutoSize = True
        Me.lbreadme.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbreadme.ForeColor = System.Drawing.Color.Blue
        Me.lbreadme.Location = New System.Drawing.Point(9, 12)
        Me.lbreadme.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbreadme.Name = "lbreadme"
        Me.lbreadme.Size = New System.Drawing.Size(371, 12)
        Me.lbreadme.TabIndex = 0
        Me.lbreadme.Text = "交易已保存，按回车键关闭窗口，按 F2 可以重复打印当前单据"
        '
        'lbye
        '
        Me.lbye.AutoSize = True
        Me.lbye.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbye.ForeColor = System.Drawing.Color.Blue
        Me.lbye.Location = New System.Drawing.Point(398, 12)
        Me.lbye.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbye.Name = "lbye"
        Me.lbye.Size = New System.Drawing.Size(371, 12)
        Me.lbye.TabIndex = 2
        Me.lbye.Text = "交易已保存，按回车键关闭窗口，按 F2 可以重复打印当前单据"
        '
        'frmqt_zl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(562, 282)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pan5)
        Me.Controls.Add(Me.Pan4)
        Me.Controls.Add(Me.Pan3)
        Me.Controls.Add(Me.Pan2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmqt_zl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.Pan2.ResumeLayout(False)
        Me.Pan2.PerformLayout()
        Me.Pan3.ResumeLayout(False)
        Me.Pan3.PerformLayout()
        Me.Pan4.ResumeLayout(False)
        Me.Pan4.PerformLayout()
        Me.Pan5.ResumeLayout(False)
        Me.Pan5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents txtjelj As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Pan2 As Panel
    Friend WithEvents Pan3 As Panel
    Friend WithEvents txtssje As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Pan4 As Panel
    Friend WithEvents txtzlje As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Pan5 As Panel
    Friend WithEvents lbreadme As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents btnclose As Button
    Friend WithEvents lbye As Label
End Class
