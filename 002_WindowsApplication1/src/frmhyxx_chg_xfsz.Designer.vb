<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_chg_xfsz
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
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.nudqtdjsje_zf_bfb_val = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkqtjsje_zf_xz = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DTPXfsj_End = New System.Windows.Forms.DateTimePicker()
        Me.DTPXfsj_Start = New System.Windows.Forms.DateTimePicker()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.chkxfsj = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtxfcs = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkxfcs = New System.Windows.Forms.CheckBox()
        Me.btnchg_xfcs = New System.Windows.Forms.Button()
        Me.btnchg_sjxz = New System.Windows.Forms.Button()
        Me.btnchg_zfxe = New System.Windows.Forms.Button()
        Me.Panel12.SuspendLayout()
        CType(Me.nudqtdjsje_zf_bfb_val, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label1)
        Me.Panel12.Controls.Add(Me.Label22)
        Me.Panel12.Controls.Add(Me.nudqtdjsje_zf_bfb_val)
        Me.Panel12.Controls.Add(Me.Label26)
        Me.Panel12.Location = New System.Drawing.Point(50, 417)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(235, 112)
        Me.Panel12.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 12)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "值:10 表示此卡一次最多只可扣款10%"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(131, 12)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "零售结算金额的百分比:"
        '
        'nudqtdjsje_zf_bfb_val
        '
        Me.nudqtdjsje_zf_bfb_val.Location = New System.Drawing.Point(16, 55)
        Me.nudqtdjsje_zf_bfb_val.Name = "nudqtdjsje_zf_bfb_val"
        Me.nudqtdjsje_zf_bfb_val.Size = New System.Drawing.Size(127, 21)
        Me.nudqtdjsje_zf_bfb_val.TabIndex = 34
        Me.nudqtdjsje_zf_bfb_val.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 12)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "每次仅能支付"
        '
        'chkqtjsje_zf_xz
        '
        Me.chkqtjsje_zf_xz.AutoSize = True
        Me.chkqtjsje_zf_xz.Location = New System.Drawing.Point(50, 397)
        Me.chkqtjsje_zf_xz.Name = "chkqtjsje_zf_xz"
        Me.chkqtjsje_zf_xz.Size = New System.Drawing.Size(144, 16)
        Me.chkqtjsje_zf_xz.TabIndex = 44
        Me.chkqtjsje_zf_xz.Text = "零售结算限制支付金额"
        Me.chkqtjsje_zf_xz.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.DTPXfsj_End)
        Me.Panel4.Controls.Add(Me.DTPXfsj_Start)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Location = New System.Drawing.Point(50, 224)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(235, 112)
        Me.Panel4.TabIndex = 43
        '
        'DTPXfsj_End
        '
        Me.DTPXfsj_End.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPXfsj_End.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPXfsj_End.Location = New System.Drawing.Point(18, 81)
        Me.DTPXfsj_End.Name = "DTPXfsj_End"
        Me.DTPXfsj_End.Size = New System.Drawing.Size(158, 21)
        Me.DTPXfsj_End.TabIndex = 1
        '
        'DTPXfsj_Start
        '
        Me.DTPXfsj_Start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPXfsj_Start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPXfsj_Start.Location = New System.Drawing.Point(18, 32)
        Me.DTPXfsj_Start.Name = "DTPXfsj_Start"
        Me.DTPXfsj_Start.Size = New System.Drawing.Size(158, 21)
        Me.DTPXfsj_Start.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(7, 64)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 12)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "终止时间:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(7, 14)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 12)
        Me.Label33.TabIndex = 33
        Me.Label33.Text = "起始时间:"
        '
        'chkxfsj
        '
        Me.chkxfsj.AutoSize = True
        Me.chkxfsj.Location = New System.Drawing.Point(50, 204)
        Me.chkxfsj.Name = "chkxfsj"
        Me.chkxfsj.Size = New System.Drawing.Size(156, 16)
        Me.chkxfsj.TabIndex = 42
        Me.chkxfsj.Text = "此卡有固定消费时间限制"
        Me.chkxfsj.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtxfcs)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Location = New System.Drawing.Point(50, 48)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 112)
        Me.Panel2.TabIndex = 41
        '
        'txtxfcs
        '
        Me.txtxfcs.Location = New System.Drawing.Point(100, 12)
        Me.txtxfcs.Name = "txtxfcs"
        Me.txtxfcs.Size = New System.Drawing.Size(62, 21)
        Me.txtxfcs.TabIndex = 0
        Me.txtxfcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 12)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "允许消费次数:"
        '
        'chkxfcs
        '
        Me.chkxfcs.AutoSize = True
        Me.chkxfcs.Location = New System.Drawing.Point(50, 27)
        Me.chkxfcs.Name = "chkxfcs"
        Me.chkxfcs.Size = New System.Drawing.Size(132, 16)
        Me.chkxfcs.TabIndex = 40
        Me.chkxfcs.Text = "此卡有消费次数限制"
        Me.chkxfcs.UseVisualStyleBackColor = True
        '
        'btnchg_xfcs
        '
        Me.btnchg_xfcs.Location = New System.Drawing.Point(307, 118)
        Me.btnchg_xfcs.Name = "btnchg_xfcs"
        Me.btnchg_xfcs.Size = New System.Drawing.Size(110, 39)
        Me.btnchg_xfcs.TabIndex = 46
        Me.btnchg_xfcs.Text = "更改消费次数"
        Me.btnchg_xfcs.UseVisualStyleBackColor = True
        '
        'btnchg_sjxz
        '
        Me.btnchg_sjxz.Location = New System.Drawing.Point(307, 295)
        Me.btnchg_sjxz.Name = "btnchg_sjxz"
        Me.btnchg_sjxz.Size = New System.Drawing.Size(110, 39)
        Me.btnchg_sjxz.TabIndex = 47
        Me.btnchg_sjxz.Text = "更改消费时间"
        Me.btnchg_sjxz.UseVisualStyleBackColor = True
        '
        'btnchg_zfxe
        '
        Me.btnchg_zfxe.Location = New System.Drawing.Point(307, 488)
        Me.btnchg_zfxe.Name = "btnchg_zfxe"
        Me.btnchg_zfxe.Size = New System.Drawing.Size(110, 39)
        Me.btnchg_zfxe.TabIndex = 48
        Me.btnchg_zfxe.Text = "更改支付限额"
        Me.btnchg_zfxe.UseVisualStyleBackColor = True
        '
        'frmhyxx_chg_xfsz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 558)
        Me.Controls.Add(Me.btnchg_zfxe)
        Me.Controls.Add(Me.btnchg_sjxz)
        Me.Controls.Add(Me.btnchg_xfcs)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.chkqtjsje_zf_xz)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.chkxfsj)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.chkxfcs)
        Me.Name = "frmhyxx_chg_xfsz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量更改消费设置"
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.nudqtdjsje_zf_bfb_val, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
     Friend WithEvents Panel12 As System.Windows.Forms.Panel
     Friend WithEvents Label22 As System.Windows.Forms.Label
     Friend WithEvents nudqtdjsje_zf_bfb_val As System.Windows.Forms.NumericUpDown
     Friend WithEvents Label26 As System.Windows.Forms.Label
     Friend WithEvents chkqtjsje_zf_xz As System.Windows.Forms.CheckBox
     Friend WithEvents Panel4 As System.Windows.Forms.Panel
     Friend WithEvents DTPXfsj_End As System.Windows.Forms.DateTimePicker
     Friend WithEvents DTPXfsj_Start As System.Windows.Forms.DateTimePicker
     Friend WithEvents Label32 As System.Windows.Forms.Label
     Friend WithEvents Label33 As System.Windows.Forms.Label
     Friend WithEvents chkxfsj As System.Windows.Forms.CheckBox
     Friend WithEvents Panel2 As System.Windows.Forms.Panel
     Friend WithEvents txtxfcs As System.Windows.Forms.TextBox
     Friend WithEvents Label30 As System.Windows.Forms.Label
     Friend WithEvents chkxfcs As System.Windows.Forms.CheckBox
     Friend WithEvents btnchg_xfcs As System.Windows.Forms.Button
     Friend WithEvents btnchg_sjxz As System.Windows.Forms.Button
     Friend WithEvents btnchg_zfxe As System.Windows.Forms.Button
     Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
