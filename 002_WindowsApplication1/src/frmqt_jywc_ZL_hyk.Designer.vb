<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_jywc_ZL_hyk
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
        Me.Pan_Btn = New System.Windows.Forms.Panel()
        Me.lbzlje = New System.Windows.Forms.Label()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.lbknye = New System.Windows.Forms.Label()
        Me.lbhykh = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Lbzl = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtje = New System.Windows.Forms.TextBox()
        Me.BtnSelectHykh = New System.Windows.Forms.Button()
        Me.Pan_Btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_Btn
        '
        Me.Pan_Btn.Controls.Add(Me.lbzlje)
        Me.Pan_Btn.Controls.Add(Me.btncancel)
        Me.Pan_Btn.Controls.Add(Me.btnok)
        Me.Pan_Btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_Btn.Location = New System.Drawing.Point(0, 237)
        Me.Pan_Btn.Name = "Pan_Btn"
        Me.Pan_Btn.Size = New System.Drawing.Size(713, 116)
        Me.Pan_Btn.TabIndex = 1
        '
        'lbzlje
        '
        Me.lbzlje.AutoSize = True
        Me.lbzlje.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.lbzlje.Location = New System.Drawing.Point(522, 85)
        Me.lbzlje.Name = "lbzlje"
        Me.lbzlje.Size = New System.Drawing.Size(127, 17)
        Me.lbzlje.TabIndex = 704
        Me.lbzlje.Text = "允许找零的金额"
        Me.lbzlje.Visible = False
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btncancel.Location = New System.Drawing.Point(340, 33)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(128, 56)
        Me.btncancel.TabIndex = 1
        Me.btncancel.Text = "取消 ESC"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnok.Location = New System.Drawing.Point(197, 33)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(128, 56)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "确认 F5"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'lbknye
        '
        Me.lbknye.AutoSize = True
        Me.lbknye.Font = New System.Drawing.Font("宋体", 25.8!, System.Drawing.FontStyle.Bold)
        Me.lbknye.Location = New System.Drawing.Point(271, 97)
        Me.lbknye.Name = "lbknye"
        Me.lbknye.Size = New System.Drawing.Size(134, 43)
        Me.lbknye.TabIndex = 704
        Me.lbknye.Text = "12.50"
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Font = New System.Drawing.Font("宋体", 25.8!, System.Drawing.FontStyle.Bold)
        Me.lbhykh.Location = New System.Drawing.Point(271, 24)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(180, 43)
        Me.lbhykh.TabIndex = 703
        Me.lbhykh.Text = "8000008"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 20.0!)
        Me.Label3.Location = New System.Drawing.Point(140, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 34)
        Me.Label3.TabIndex = 702
        Me.Label3.Text = "余额:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 20.0!)
        Me.Label5.Location = New System.Drawing.Point(140, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 34)
        Me.Label5.TabIndex = 701
        Me.Label5.Text = "卡号:"
        '
        'Lbzl
        '
        Me.Lbzl.AutoSize = True
        Me.Lbzl.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbzl.Location = New System.Drawing.Point(508, 180)
        Me.Lbzl.Name = "Lbzl"
        Me.Lbzl.Size = New System.Drawing.Size(44, 30)
        Me.Lbzl.TabIndex = 710
        Me.Lbzl.Text = "元"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(72, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 34)
        Me.Label1.TabIndex = 708
        Me.Label1.Text = "找零到卡:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.txtje)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Lbzl)
        Me.Panel2.Controls.Add(Me.BtnSelectHykh)
        Me.Panel2.Controls.Add(Me.lbhykh)
        Me.Panel2.Controls.Add(Me.lbknye)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(713, 237)
        Me.Panel2.TabIndex = 0
        '
        'txtje
        '
        Me.txtje.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtje.Location = New System.Drawing.Point(279, 168)
        Me.txtje.Name = "txtje"
        Me.txtje.Size = New System.Drawing.Size(220, 42)
        Me.txtje.TabIndex = 0
        Me.txtje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnSelectHykh
        '
        Me.BtnSelectHykh.AutoSize = True
        Me.BtnSelectHykh.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSelectHykh.Location = New System.Drawing.Point(574, 30)
        Me.BtnSelectHykh.Name = "BtnSelectHykh"
        Me.BtnSelectHykh.Size = New System.Drawing.Size(113, 33)
        Me.BtnSelectHykh.TabIndex = 1
        Me.BtnSelectHykh.Text = "选择卡号 F2"
        Me.BtnSelectHykh.UseVisualStyleBackColor = True
        '
        'frmqt_jywc_ZL_hyk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(713, 359)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pan_Btn)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "frmqt_jywc_ZL_hyk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "将找零存到卡里"
        Me.Pan_Btn.ResumeLayout(False)
        Me.Pan_Btn.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_Btn As System.Windows.Forms.Panel
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents lbknye As System.Windows.Forms.Label
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lbzl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtje As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelectHykh As System.Windows.Forms.Button
    Friend WithEvents lbzlje As System.Windows.Forms.Label
End Class
