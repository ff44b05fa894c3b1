<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmkczc_input_recsl_jssl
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
        Me.lbzcsl = New System.Windows.Forms.Label()
        Me.txtrecsl = New System.Windows.Forms.TextBox()
        Me.dtprecsj = New System.Windows.Forms.DateTimePicker()
        Me.cmbrecbz = New System.Windows.Forms.ComboBox()
        Me.txtnojssl = New System.Windows.Forms.TextBox()
        Me.dtpnojssj = New System.Windows.Forms.DateTimePicker()
        Me.cmbnojsbz = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "转仓数量:"
        '
        'lbzcsl
        '
        Me.lbzcsl.Location = New System.Drawing.Point(130, 30)
        Me.lbzcsl.Name = "lbzcsl"
        Me.lbzcsl.Size = New System.Drawing.Size(300, 25)
        Me.lbzcsl.TabIndex = 0
        Me.lbzcsl.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "接收数量:"
        '
        'txtrecsl
        '
        Me.txtrecsl.Location = New System.Drawing.Point(130, 70)
        Me.txtrecsl.Name = "txtrecsl"
        Me.txtrecsl.Size = New System.Drawing.Size(300, 25)
        Me.txtrecsl.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "接收时间:"
        '
        'dtprecsj
        '
        Me.dtprecsj.Location = New System.Drawing.Point(130, 110)
        Me.dtprecsj.Name = "dtprecsj"
        Me.dtprecsj.Size = New System.Drawing.Size(300, 25)
        Me.dtprecsj.TabIndex = 2
        Me.dtprecsj.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtprecsj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "接收备注:"
        '
        'cmbrecbz
        '
        Me.cmbrecbz.Location = New System.Drawing.Point(130, 150)
        Me.cmbrecbz.Name = "cmbrecbz"
        Me.cmbrecbz.Size = New System.Drawing.Size(300, 25)
        Me.cmbrecbz.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "拒收数量:"
        '
        'txtnojssl
        '
        Me.txtnojssl.Location = New System.Drawing.Point(130, 190)
        Me.txtnojssl.Name = "txtnojssl"
        Me.txtnojssl.Size = New System.Drawing.Size(300, 25)
        Me.txtnojssl.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "拒收时间:"
        '
        'dtpnojssj
        '
        Me.dtpnojssj.Location = New System.Drawing.Point(130, 230)
        Me.dtpnojssj.Name = "dtpnojssj"
        Me.dtpnojssj.Size = New System.Drawing.Size(300, 25)
        Me.dtpnojssj.TabIndex = 5
        Me.dtpnojssj.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpnojssj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 275)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "拒收原因:"
        '
        'cmbnojsbz
        '
        Me.cmbnojsbz.Location = New System.Drawing.Point(130, 270)
        Me.cmbnojsbz.Name = "cmbnojsbz"
        Me.cmbnojsbz.Size = New System.Drawing.Size(300, 25)
        Me.cmbnojsbz.TabIndex = 6
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(130, 320)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(92, 39)
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.Text = "&Y 确认"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(238, 320)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(92, 39)
        Me.Btnclose.TabIndex = 8
        Me.Btnclose.Text = "&X 取消"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'frmkczc_input_recsl_jssl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(460, 390)
        Me.Controls.Add(Me.lbzcsl)
        Me.Controls.Add(Me.txtrecsl)
        Me.Controls.Add(Me.dtprecsj)
        Me.Controls.Add(Me.cmbrecbz)
        Me.Controls.Add(Me.txtnojssl)
        Me.Controls.Add(Me.dtpnojssj)
        Me.Controls.Add(Me.cmbnojsbz)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmkczc_input_recsl_jssl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "接收与拒收"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbzcsl As System.Windows.Forms.Label
    Friend WithEvents txtrecsl As System.Windows.Forms.TextBox
    Friend WithEvents dtprecsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbrecbz As System.Windows.Forms.ComboBox
    Friend WithEvents txtnojssl As System.Windows.Forms.TextBox
    Friend WithEvents dtpnojssj As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbnojsbz As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
End Class
