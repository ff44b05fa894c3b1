<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmprndj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmprndj))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnprnset = New System.Windows.Forms.Button()
        Me.btnoutxls = New System.Windows.Forms.Button()
        Me.btnpre = New System.Windows.Forms.Button()
        Me.btnprn = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CmbPrinter = New System.Windows.Forms.ComboBox()
        Me.NUDcopierNum = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbprnfile = New System.Windows.Forms.Label()
        Me.cmbprnfilename = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NUDcopierNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.btncancel)
        Me.Panel1.Controls.Add(Me.btnprnset)
        Me.Panel1.Controls.Add(Me.btnoutxls)
        Me.Panel1.Controls.Add(Me.btnpre)
        Me.Panel1.Controls.Add(Me.btnprn)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Size = New System.Drawing.Size(548, 43)
        Me.Panel1.TabIndex = 0
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncancel.Location = New System.Drawing.Point(334, 5)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 33)
        Me.btncancel.TabIndex = 4
        Me.btncancel.Text = "&X 关闭"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnprnset
        '
        Me.btnprnset.AutoSize = True
        Me.btnprnset.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprnset.Location = New System.Drawing.Point(259, 5)
        Me.btnprnset.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnprnset.Name = "btnprnset"
        Me.btnprnset.Size = New System.Drawing.Size(75, 33)
        Me.btnprnset.TabIndex = 3
        Me.btnprnset.Text = "&S 打印设置"
        Me.btnprnset.UseVisualStyleBackColor = True
        '
        'btnoutxls
        '
        Me.btnoutxls.AutoSize = True
        Me.btnoutxls.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnoutxls.Location = New System.Drawing.Point(154, 5)
        Me.btnoutxls.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnoutxls.Name = "btnoutxls"
        Me.btnoutxls.Size = New System.Drawing.Size(105, 33)
        Me.btnoutxls.TabIndex = 2
        Me.btnoutxls.Text = "&O 输出到xls文件"
        Me.btnoutxls.UseVisualStyleBackColor = True
        '
        'btnpre
        '
        Me.btnpre.AutoSize = True
        Me.btnpre.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnpre.Location = New System.Drawing.Point(79, 5)
        Me.btnpre.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnpre.Name = "btnpre"
        Me.btnpre.Size = New System.Drawing.Size(75, 33)
        Me.btnpre.TabIndex = 1
        Me.btnpre.Text = "&V 打印预览"
        Me.btnpre.UseVisualStyleBackColor = True
        '
        'btnprn
        '
        Me.btnprn.AutoSize = True
        Me.btnprn.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprn.Location = New System.Drawing.Point(4, 5)
        Me.btnprn.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnprn.Name = "btnprn"
        Me.btnprn.Size = New System.Drawing.Size(75, 33)
        Me.btnprn.TabIndex = 0
        Me.btnprn.Text = "&P 打印"
        Me.btnprn.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CmbPrinter)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(505, 45)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "选择打印机:"
        '
        'CmbPrinter
        '
        Me.CmbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrinter.FormattingEnabled = True
        Me.CmbPrinter.Location = New System.Drawing.Point(24, 20)
        Me.CmbPrinter.Name = "CmbPrinter"
        Me.CmbPrinter.Size = New System.Drawing.Size(468, 20)
        Me.CmbPrinter.TabIndex = 0
        '
        'NUDcopierNum
        '
        Me.NUDcopierNum.Location = New System.Drawing.Point(92, 130)
        Me.NUDcopierNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDcopierNum.Name = "NUDcopierNum"
        Me.NUDcopierNum.Size = New System.Drawing.Size(64, 21)
        Me.NUDcopierNum.TabIndex = 2
        Me.NUDcopierNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDcopierNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "打印份数:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 170)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "打印模板:"
        '
        'lbprnfile
        '
        Me.lbprnfile.AutoSize = True
        Me.lbprnfile.Location = New System.Drawing.Point(257, 130)
        Me.lbprnfile.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbprnfile.Name = "lbprnfile"
        Me.lbprnfile.Size = New System.Drawing.Size(59, 12)
        Me.lbprnfile.TabIndex = 26
        Me.lbprnfile.Text = "打印模板:"
        Me.lbprnfile.Visible = False
        '
        'cmbprnfilename
        '
        Me.cmbprnfilename.FormattingEnabled = True
        Me.cmbprnfilename.Location = New System.Drawing.Point(92, 162)
        Me.cmbprnfilename.Name = "cmbprnfilename"
        Me.cmbprnfilename.Size = New System.Drawing.Size(410, 20)
        Me.cmbprnfilename.TabIndex = 3
        '
        'frmprndj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(548, 212)
        Me.Controls.Add(Me.cmbprnfilename)
        Me.Controls.Add(Me.lbprnfile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NUDcopierNum)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmprndj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "单据打印"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.NUDcopierNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnprn As System.Windows.Forms.Button
    Friend WithEvents btnprnset As System.Windows.Forms.Button
    Friend WithEvents btnoutxls As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents btnpre As System.Windows.Forms.Button
    Friend WithEvents NUDcopierNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbprnfile As System.Windows.Forms.Label
    Friend WithEvents cmbprnfilename As System.Windows.Forms.ComboBox
End Class
