<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_mult_cz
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
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnok = New System.Windows.Forms.Button
        Me.cmbjsr = New System.Windows.Forms.ComboBox
        Me.LBmain = New System.Windows.Forms.Label
        Me.btnclose = New System.Windows.Forms.Button
        Me.cmbdjbz = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.DTPrq = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtczje = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtzsje = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbjsfs = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudczbfb = New System.Windows.Forms.NumericUpDown
        Me.Panczje = New System.Windows.Forms.Panel
        Me.Panczbfb = New System.Windows.Forms.Panel
        Me.optczje = New System.Windows.Forms.RadioButton
        Me.optczbfb = New System.Windows.Forms.RadioButton
        Me.Panel5.SuspendLayout()
        CType(Me.nudczbfb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panczje.SuspendLayout()
        Me.Panczbfb.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 271)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 728
        Me.Label7.Text = "经手人:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(130, 338)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(94, 39)
        Me.btnok.TabIndex = 6
        Me.btnok.Text = "&Y 确定"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'cmbjsr
        '
        Me.cmbjsr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(86, 263)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(132, 20)
        Me.cmbjsr.TabIndex = 4
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 12)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员批量充值"
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(230, 338)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(94, 39)
        Me.btnclose.TabIndex = 7
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'cmbdjbz
        '
        Me.cmbdjbz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdjbz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(87, 293)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(294, 20)
        Me.cmbdjbz.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(44, 299)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 725
        Me.Label25.Text = "备注:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DTPrq
        '
        Me.DTPrq.Location = New System.Drawing.Point(86, 202)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(132, 21)
        Me.DTPrq.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(44, 210)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 12)
        Me.Label29.TabIndex = 724
        Me.Label29.Text = "日期:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtczje
        '
        Me.txtczje.Location = New System.Drawing.Point(74, 19)
        Me.txtczje.Name = "txtczje"
        Me.txtczje.Size = New System.Drawing.Size(132, 21)
        Me.txtczje.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 723
        Me.Label4.Text = "充值金额:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(748, 42)
        Me.Panel5.TabIndex = 722
        '
        'txtzsje
        '
        Me.txtzsje.Location = New System.Drawing.Point(74, 49)
        Me.txtzsje.Name = "txtzsje"
        Me.txtzsje.Size = New System.Drawing.Size(132, 21)
        Me.txtzsje.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 730
        Me.Label1.Text = "赠送金额:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(86, 233)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(132, 20)
        Me.cmbjsfs.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 238)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 732
        Me.Label9.Text = "结算方式:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(203, 12)
        Me.Label2.TabIndex = 734
        Me.Label2.Text = "依据会员卡内余额的百分比进行充值:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(8, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(449, 12)
        Me.Label3.TabIndex = 735
        Me.Label3.Text = "例： 卡内余额 100 元， 录入百分比：0.5 ， 则充值：100 * 0.5 / 100 = 0.50元"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nudczbfb
        '
        Me.nudczbfb.DecimalPlaces = 2
        Me.nudczbfb.Location = New System.Drawing.Point(220, 16)
        Me.nudczbfb.Name = "nudczbfb"
        Me.nudczbfb.Size = New System.Drawing.Size(70, 21)
        Me.nudczbfb.TabIndex = 736
        Me.nudczbfb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panczje
        '
        Me.Panczje.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panczje.Controls.Add(Me.txtzsje)
        Me.Panczje.Controls.Add(Me.Label1)
        Me.Panczje.Controls.Add(Me.txtczje)
        Me.Panczje.Controls.Add(Me.Label4)
        Me.Panczje.Location = New System.Drawing.Point(22, 90)
        Me.Panczje.Name = "Panczje"
        Me.Panczje.Size = New System.Drawing.Size(235, 84)
        Me.Panczje.TabIndex = 2
        '
        'Panczbfb
        '
        Me.Panczbfb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panczbfb.Controls.Add(Me.nudczbfb)
        Me.Panczbfb.Controls.Add(Me.Label3)
        Me.Panczbfb.Controls.Add(Me.Label2)
        Me.Panczbfb.Location = New System.Drawing.Point(261, 90)
        Me.Panczbfb.Name = "Panczbfb"
        Me.Panczbfb.Size = New System.Drawing.Size(468, 84)
        Me.Panczbfb.TabIndex = 3
        '
        'optczje
        '
        Me.optczje.AutoSize = True
        Me.optczje.Checked = True
        Me.optczje.Location = New System.Drawing.Point(22, 68)
        Me.optczje.Name = "optczje"
        Me.optczje.Size = New System.Drawing.Size(95, 16)
        Me.optczje.TabIndex = 0
        Me.optczje.TabStop = True
        Me.optczje.Text = "充值固定金额"
        Me.optczje.UseVisualStyleBackColor = True
        '
        'optczbfb
        '
        Me.optczbfb.AutoSize = True
        Me.optczbfb.Location = New System.Drawing.Point(261, 68)
        Me.optczbfb.Name = "optczbfb"
        Me.optczbfb.Size = New System.Drawing.Size(95, 16)
        Me.optczbfb.TabIndex = 1
        Me.optczbfb.Text = "按百分比充值"
        Me.optczbfb.UseVisualStyleBackColor = True
        '
        'frmhyxx_mult_cz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(748, 423)
        Me.ControlBox = False
        Me.Controls.Add(Me.optczbfb)
        Me.Controls.Add(Me.optczje)
        Me.Controls.Add(Me.Panczbfb)
        Me.Controls.Add(Me.Panczje)
        Me.Controls.Add(Me.cmbjsfs)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.cmbjsr)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.cmbdjbz)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.DTPrq)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmhyxx_mult_cz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员批量充值"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.nudczbfb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panczje.ResumeLayout(False)
        Me.Panczje.PerformLayout()
        Me.Panczbfb.ResumeLayout(False)
        Me.Panczbfb.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtczje As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtzsje As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudczbfb As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panczje As System.Windows.Forms.Panel
    Friend WithEvents Panczbfb As System.Windows.Forms.Panel
    Friend WithEvents optczje As System.Windows.Forms.RadioButton
    Friend WithEvents optczbfb As System.Windows.Forms.RadioButton
End Class
