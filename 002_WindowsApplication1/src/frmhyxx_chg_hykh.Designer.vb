<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_chg_hykh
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
        Me.btnchgcpbh_ok = New System.Windows.Forms.Button()
        Me.txtnewbh = New System.Windows.Forms.TextBox()
        Me.btnchgcpbh_cpqd = New System.Windows.Forms.Button()
        Me.txtsoubh = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optfirst_1 = New System.Windows.Forms.RadioButton()
        Me.oprany_1 = New System.Windows.Forms.RadioButton()
        Me.optall = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnchgcpbh_ok
        '
        Me.btnchgcpbh_ok.AutoSize = true
        Me.btnchgcpbh_ok.Location = New System.Drawing.Point(176, 313)
        Me.btnchgcpbh_ok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnchgcpbh_ok.Name = "btnchgcpbh_ok"
        Me.btnchgcpbh_ok.Size = New System.Drawing.Size(207, 42)
        Me.btnchgcpbh_ok.TabIndex = 6
        Me.btnchgcpbh_ok.Text = "开始更改(只更改表格中选中的会员)"
        Me.btnchgcpbh_ok.UseVisualStyleBackColor = true
        '
        'txtnewbh
        '
        Me.txtnewbh.Location = New System.Drawing.Point(176, 88)
        Me.txtnewbh.Margin = New System.Windows.Forms.Padding(2)
        Me.txtnewbh.Name = "txtnewbh"
        Me.txtnewbh.Size = New System.Drawing.Size(196, 21)
        Me.txtnewbh.TabIndex = 2
        '
        'btnchgcpbh_cpqd
        '
        Me.btnchgcpbh_cpqd.AutoSize = true
        Me.btnchgcpbh_cpqd.Location = New System.Drawing.Point(376, 48)
        Me.btnchgcpbh_cpqd.Margin = New System.Windows.Forms.Padding(2)
        Me.btnchgcpbh_cpqd.Name = "btnchgcpbh_cpqd"
        Me.btnchgcpbh_cpqd.Size = New System.Drawing.Size(142, 26)
        Me.btnchgcpbh_cpqd.TabIndex = 1
        Me.btnchgcpbh_cpqd.Text = "查看附合条件的会员"
        Me.btnchgcpbh_cpqd.UseVisualStyleBackColor = true
        '
        'txtsoubh
        '
        Me.txtsoubh.Location = New System.Drawing.Point(176, 51)
        Me.txtsoubh.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsoubh.Name = "txtsoubh"
        Me.txtsoubh.Size = New System.Drawing.Size(196, 21)
        Me.txtsoubh.TabIndex = 0
        '
        'Label41
        '
        Me.Label41.AutoSize = true
        Me.Label41.Location = New System.Drawing.Point(72, 96)
        Me.Label41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(101, 12)
        Me.Label41.TabIndex = 70
        Me.Label41.Text = "替换为新的文字："
        '
        'Label40
        '
        Me.Label40.AutoSize = true
        Me.Label40.Location = New System.Drawing.Point(60, 59)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(113, 12)
        Me.Label40.TabIndex = 69
        Me.Label40.Text = "原卡号包含的文字："
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(30, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 12)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "文字所在位置-替换方式："
        '
        'optfirst_1
        '
        Me.optfirst_1.AutoSize = true
        Me.optfirst_1.Location = New System.Drawing.Point(179, 134)
        Me.optfirst_1.Name = "optfirst_1"
        Me.optfirst_1.Size = New System.Drawing.Size(323, 16)
        Me.optfirst_1.TabIndex = 3
        Me.optfirst_1.Text = "在卡号的第一个文字开始出现，仅替换第一个符合条件的"
        Me.optfirst_1.UseVisualStyleBackColor = true
        '
        'oprany_1
        '
        Me.oprany_1.AutoSize = true
        Me.oprany_1.Location = New System.Drawing.Point(179, 177)
        Me.oprany_1.Name = "oprany_1"
        Me.oprany_1.Size = New System.Drawing.Size(299, 16)
        Me.oprany_1.TabIndex = 4
        Me.oprany_1.TabStop = true
        Me.oprany_1.Text = "在卡号的任意位置出现，但仅替换第一个符合条件的"
        Me.oprany_1.UseVisualStyleBackColor = true
        '
        'optall
        '
        Me.optall.AutoSize = true
        Me.optall.Location = New System.Drawing.Point(179, 220)
        Me.optall.Name = "optall"
        Me.optall.Size = New System.Drawing.Size(263, 16)
        Me.optall.TabIndex = 5
        Me.optall.TabStop = true
        Me.optall.Text = "在卡号的任意位置出现，替换所有符合条件的"
        Me.optall.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(201, 155)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(335, 12)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "例，原卡号：2400240  ，将24 替换为 25 ，新卡号：2500240"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(201, 198)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(347, 12)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "例，原卡号：2400240  ，将40 替换为 123 ，新卡号：21230240"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(201, 241)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(335, 12)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "例，原卡号：2400240  ，将24 替换为 18 ，新卡号：1800180"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(201, 260)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(503, 12)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "例，原卡号：2400240  ，将4 替换为空（既【替换框里不填写内容，空白） ，新卡号：20020"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(409, 314)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(257, 12)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "替换后新的卡号不能与已有的会员卡号重复相同"
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(409, 333)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 12)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "替换后新的卡号不能为空"
        '
        'Label43
        '
        Me.Label43.AutoSize = true
        Me.Label43.ForeColor = System.Drawing.Color.Red
        Me.Label43.Location = New System.Drawing.Point(409, 352)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 12)
        Me.Label43.TabIndex = 86
        Me.Label43.Text = "更改后不可撤消"
        '
        'frmhyxx_chg_hykh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 386)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.optall)
        Me.Controls.Add(Me.oprany_1)
        Me.Controls.Add(Me.optfirst_1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnchgcpbh_ok)
        Me.Controls.Add(Me.txtnewbh)
        Me.Controls.Add(Me.btnchgcpbh_cpqd)
        Me.Controls.Add(Me.txtsoubh)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Name = "frmhyxx_chg_hykh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量更改会员卡号"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents btnchgcpbh_ok As System.Windows.Forms.Button
    Friend WithEvents txtnewbh As System.Windows.Forms.TextBox
    Friend WithEvents btnchgcpbh_cpqd As System.Windows.Forms.Button
    Friend WithEvents txtsoubh As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optfirst_1 As System.Windows.Forms.RadioButton
    Friend WithEvents oprany_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optall As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
End Class
