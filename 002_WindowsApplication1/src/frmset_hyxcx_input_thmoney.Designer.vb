<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_input_thmoney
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
        Me.LBmain = New System.Windows.Forms.Label()
        Me.nudval = New System.Windows.Forms.NumericUpDown()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbtotalmoney = New System.Windows.Forms.Label()
        Me.lbsjdecmoney = New System.Windows.Forms.Label()
        Me.lbsjdjj_dec_money = New System.Windows.Forms.Label()
        Me.lbjf_dec_money = New System.Windows.Forms.Label()
        Me.lbhjspssmoney = New System.Windows.Forms.Label()
        Me.cmbmc = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbpsmoney = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbpaymode = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbtkjsfs = New System.Windows.Forms.ComboBox()
        CType(Me.nudval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(57, 321)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(156, 20)
        Me.LBmain.TabIndex = 4
        Me.LBmain.Text = "实际退款金额："
        Me.LBmain.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nudval
        '
        Me.nudval.DecimalPlaces = 2
        Me.nudval.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudval.Location = New System.Drawing.Point(226, 315)
        Me.nudval.Name = "nudval"
        Me.nudval.Size = New System.Drawing.Size(112, 26)
        Me.nudval.TabIndex = 0
        Me.nudval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(158, 438)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(91, 42)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Y 确认"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(255, 438)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(91, 42)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "&C 取消"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "当前订单信息："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(93, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "商品合计金额："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(93, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "积分抵扣金额："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(77, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "代金券抵扣金额："
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(93, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "商家减免金额："
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(93, 252)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "订单实收合计："
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbtotalmoney
        '
        Me.lbtotalmoney.AutoSize = True
        Me.lbtotalmoney.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbtotalmoney.Location = New System.Drawing.Point(223, 252)
        Me.lbtotalmoney.Name = "lbtotalmoney"
        Me.lbtotalmoney.Size = New System.Drawing.Size(53, 19)
        Me.lbtotalmoney.TabIndex = 17
        Me.lbtotalmoney.Text = "0.00"
        '
        'lbsjdecmoney
        '
        Me.lbsjdecmoney.AutoSize = True
        Me.lbsjdecmoney.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsjdecmoney.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbsjdecmoney.Location = New System.Drawing.Point(223, 192)
        Me.lbsjdecmoney.Name = "lbsjdecmoney"
        Me.lbsjdecmoney.Size = New System.Drawing.Size(44, 16)
        Me.lbsjdecmoney.TabIndex = 16
        Me.lbsjdecmoney.Text = "0.00"
        '
        'lbsjdjj_dec_money
        '
        Me.lbsjdjj_dec_money.AutoSize = True
        Me.lbsjdjj_dec_money.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsjdjj_dec_money.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbsjdjj_dec_money.Location = New System.Drawing.Point(223, 162)
        Me.lbsjdjj_dec_money.Name = "lbsjdjj_dec_money"
        Me.lbsjdjj_dec_money.Size = New System.Drawing.Size(44, 16)
        Me.lbsjdjj_dec_money.TabIndex = 15
        Me.lbsjdjj_dec_money.Text = "0.00"
        '
        'lbjf_dec_money
        '
        Me.lbjf_dec_money.AutoSize = True
        Me.lbjf_dec_money.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjf_dec_money.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbjf_dec_money.Location = New System.Drawing.Point(223, 132)
        Me.lbjf_dec_money.Name = "lbjf_dec_money"
        Me.lbjf_dec_money.Size = New System.Drawing.Size(44, 16)
        Me.lbjf_dec_money.TabIndex = 14
        Me.lbjf_dec_money.Text = "0.00"
        '
        'lbhjspssmoney
        '
        Me.lbhjspssmoney.AutoSize = True
        Me.lbhjspssmoney.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjspssmoney.ForeColor = System.Drawing.Color.Red
        Me.lbhjspssmoney.Location = New System.Drawing.Point(223, 72)
        Me.lbhjspssmoney.Name = "lbhjspssmoney"
        Me.lbhjspssmoney.Size = New System.Drawing.Size(44, 16)
        Me.lbhjspssmoney.TabIndex = 13
        Me.lbhjspssmoney.Text = "0.00"
        '
        'cmbmc
        '
        Me.cmbmc.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbmc.FormattingEnabled = True
        Me.cmbmc.Location = New System.Drawing.Point(226, 393)
        Me.cmbmc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbmc.Name = "cmbmc"
        Me.cmbmc.Size = New System.Drawing.Size(249, 24)
        Me.cmbmc.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(69, 401)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 16)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "取消或退货原因："
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbpsmoney
        '
        Me.lbpsmoney.AutoSize = True
        Me.lbpsmoney.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbpsmoney.ForeColor = System.Drawing.Color.Red
        Me.lbpsmoney.Location = New System.Drawing.Point(223, 102)
        Me.lbpsmoney.Name = "lbpsmoney"
        Me.lbpsmoney.Size = New System.Drawing.Size(44, 16)
        Me.lbpsmoney.TabIndex = 24
        Me.lbpsmoney.Text = "0.00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(125, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "配送金额："
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbpaymode
        '
        Me.lbpaymode.AutoSize = True
        Me.lbpaymode.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbpaymode.Location = New System.Drawing.Point(223, 222)
        Me.lbpaymode.Name = "lbpaymode"
        Me.lbpaymode.Size = New System.Drawing.Size(44, 16)
        Me.lbpaymode.TabIndex = 26
        Me.lbpaymode.Text = "0.00"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(125, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "支付方式："
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(99, 360)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(114, 20)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "退款方式："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbtkjsfs
        '
        Me.cmbtkjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtkjsfs.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbtkjsfs.FormattingEnabled = True
        Me.cmbtkjsfs.Location = New System.Drawing.Point(226, 356)
        Me.cmbtkjsfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbtkjsfs.Name = "cmbtkjsfs"
        Me.cmbtkjsfs.Size = New System.Drawing.Size(112, 24)
        Me.cmbtkjsfs.TabIndex = 28
        '
        'frmset_hyxcx_input_thmoney
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(553, 532)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbtkjsfs)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbpaymode)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbpsmoney)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbmc)
        Me.Controls.Add(Me.lbtotalmoney)
        Me.Controls.Add(Me.lbsjdecmoney)
        Me.Controls.Add(Me.lbsjdjj_dec_money)
        Me.Controls.Add(Me.lbjf_dec_money)
        Me.Controls.Add(Me.lbhjspssmoney)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LBmain)
        Me.Controls.Add(Me.nudval)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmset_hyxcx_input_thmoney"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "输入退款金额"
        CType(Me.nudval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents nudval As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbtotalmoney As System.Windows.Forms.Label
    Friend WithEvents lbsjdecmoney As System.Windows.Forms.Label
    Friend WithEvents lbsjdjj_dec_money As System.Windows.Forms.Label
    Friend WithEvents lbjf_dec_money As System.Windows.Forms.Label
    Friend WithEvents lbhjspssmoney As System.Windows.Forms.Label
    Friend WithEvents cmbmc As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbpsmoney As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbpaymode As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbtkjsfs As System.Windows.Forms.ComboBox
End Class
