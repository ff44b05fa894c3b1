<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmprndj_mult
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
        Me.btnprn = New System.Windows.Forms.Button()
        Me.CmbPrinter = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtend_dj = New System.Windows.Forms.TextBox()
        Me.txtstart_dj = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbdjtype = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnprn
        '
        Me.btnprn.AutoSize = True
        Me.btnprn.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprn.Location = New System.Drawing.Point(6, 6)
        Me.btnprn.Name = "btnprn"
        Me.btnprn.Size = New System.Drawing.Size(100, 42)
        Me.btnprn.TabIndex = 0
        Me.btnprn.Text = "&P 打印"
        Me.btnprn.UseVisualStyleBackColor = True
        '
        'CmbPrinter
        '
        Me.CmbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrinter.FormattingEnabled = True
        Me.CmbPrinter.Location = New System.Drawing.Point(32, 25)
        Me.CmbPrinter.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbPrinter.Name = "CmbPrinter"
        Me.CmbPrinter.Size = New System.Drawing.Size(623, 23)
        Me.CmbPrinter.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.btncancel)
        Me.Panel1.Controls.Add(Me.btnprn)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel1.Size = New System.Drawing.Size(709, 54)
        Me.Panel1.TabIndex = 3
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncancel.Location = New System.Drawing.Point(106, 6)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(100, 42)
        Me.btncancel.TabIndex = 1
        Me.btncancel.Text = "&X 关闭"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CmbPrinter)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 79)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(673, 56)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "选择打印机:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(42, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "终止单号:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(42, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "起始单号:"
        '
        'txtend_dj
        '
        Me.txtend_dj.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.txtend_dj.Location = New System.Drawing.Point(135, 254)
        Me.txtend_dj.Name = "txtend_dj"
        Me.txtend_dj.Size = New System.Drawing.Size(128, 25)
        Me.txtend_dj.TabIndex = 2
        '
        'txtstart_dj
        '
        Me.txtstart_dj.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.txtstart_dj.Location = New System.Drawing.Point(135, 205)
        Me.txtstart_dj.Name = "txtstart_dj"
        Me.txtstart_dj.Size = New System.Drawing.Size(128, 25)
        Me.txtstart_dj.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(42, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "单据类型:"
        '
        'cmbdjtype
        '
        Me.cmbdjtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdjtype.FormattingEnabled = True
        Me.cmbdjtype.Location = New System.Drawing.Point(135, 158)
        Me.cmbdjtype.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbdjtype.Name = "cmbdjtype"
        Me.cmbdjtype.Size = New System.Drawing.Size(274, 23)
        Me.cmbdjtype.TabIndex = 0
        '
        'Frmprndj_mult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(709, 348)
        Me.Controls.Add(Me.cmbdjtype)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtend_dj)
        Me.Controls.Add(Me.txtstart_dj)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frmprndj_mult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "打印单据"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnprn As System.Windows.Forms.Button
    Friend WithEvents CmbPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtend_dj As System.Windows.Forms.TextBox
    Friend WithEvents txtstart_dj As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbdjtype As System.Windows.Forms.ComboBox
End Class
