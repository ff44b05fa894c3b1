<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmpay_input_fkm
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtfkm = New System.Windows.Forms.TextBox()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.lbhjje = New System.Windows.Forms.Label()
        Me.Btnhelp = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(181, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "支付金额:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 90)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(376, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "温馨提示:请扫描客户手机上的条形码，或手工输入付款码后确认"
        '
        'txtfkm
        '
        Me.txtfkm.Font = New System.Drawing.Font("微软雅黑", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtfkm.Location = New System.Drawing.Point(28, 122)
        Me.txtfkm.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtfkm.Name = "txtfkm"
        Me.txtfkm.Size = New System.Drawing.Size(310, 43)
        Me.txtfkm.TabIndex = 0
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnok.Location = New System.Drawing.Point(344, 125)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(71, 38)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "Ent确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btncancel.Location = New System.Drawing.Point(419, 125)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(71, 38)
        Me.btncancel.TabIndex = 2
        Me.btncancel.Text = "Esc取消"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'lbhjje
        '
        Me.lbhjje.AutoSize = True
        Me.lbhjje.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje.Location = New System.Drawing.Point(283, 21)
        Me.lbhjje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhjje.Name = "lbhjje"
        Me.lbhjje.Size = New System.Drawing.Size(66, 27)
        Me.lbhjje.TabIndex = 3
        Me.lbhjje.Text = "12.50"
        '
        'Btnhelp
        '
        Me.Btnhelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnhelp.Image = My.Resources.Resources.问号
        Me.Btnhelp.Location = New System.Drawing.Point(488, 2)
        Me.Btnhelp.Name = "Btnhelp"
        Me.Btnhelp.Size = New System.Drawing.Size(31, 24)
        Me.Btnhelp.TabIndex = 724
        Me.Btnhelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhelp.UseVisualStyleBackColor = True
        '
        'frmpay_input_fkm
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(521, 193)
        Me.Controls.Add(Me.Btnhelp)
        Me.Controls.Add(Me.lbhjje)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.txtfkm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmpay_input_fkm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "支付"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtfkm As System.Windows.Forms.TextBox
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents lbhjje As System.Windows.Forms.Label
    Friend WithEvents Btnhelp As System.Windows.Forms.Button
End Class
