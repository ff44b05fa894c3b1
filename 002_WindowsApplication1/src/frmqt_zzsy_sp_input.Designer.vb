<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_zzsy_sp_input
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.pansplist = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbhjje = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbhjmy = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbhjyhje = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btninput_hykh = New System.Windows.Forms.Button()
        Me.lbhykh = New System.Windows.Forms.Label()
        Me.lbexit = New System.Windows.Forms.Label()
        Me.btnjs_wxzfb = New System.Windows.Forms.Button()
        Me.btnjs_hyk = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panbtn = New System.Windows.Forms.Panel()
        Me.txtbhtm = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panbtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(882, 558)
        Me.Panel1.TabIndex = 0
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 69)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(882, 1)
        Me.Panel9.TabIndex = 28
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 488)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(882, 1)
        Me.Panel8.TabIndex = 27
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.pansplist)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 69)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(50, 20, 50, 20)
        Me.Panel3.Size = New System.Drawing.Size(882, 420)
        Me.Panel3.TabIndex = 0
        '
        'pansplist
        '
        Me.pansplist.AutoScroll = True
        Me.pansplist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pansplist.Location = New System.Drawing.Point(50, 20)
        Me.pansplist.Name = "pansplist"
        Me.pansplist.Size = New System.Drawing.Size(782, 344)
        Me.pansplist.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(50, 364)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(782, 36)
        Me.Panel4.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(202, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "请将商品的条形码对准扫码口"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.lbhjje)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.lbhjmy)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.lbhjyhje)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 489)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(882, 69)
        Me.Panel6.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(70, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "合计金额"
        '
        'lbhjje
        '
        Me.lbhjje.AutoSize = True
        Me.lbhjje.Font = New System.Drawing.Font("宋体", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje.ForeColor = System.Drawing.Color.Orange
        Me.lbhjje.Location = New System.Drawing.Point(624, 19)
        Me.lbhjje.Name = "lbhjje"
        Me.lbhjje.Size = New System.Drawing.Size(123, 34)
        Me.lbhjje.TabIndex = 21
        Me.lbhjje.Text = "430.00"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(546, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "应付金额"
        '
        'lbhjmy
        '
        Me.lbhjmy.AutoSize = True
        Me.lbhjmy.Font = New System.Drawing.Font("宋体", 17.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjmy.ForeColor = System.Drawing.Color.White
        Me.lbhjmy.Location = New System.Drawing.Point(139, 25)
        Me.lbhjmy.Name = "lbhjmy"
        Me.lbhjmy.Size = New System.Drawing.Size(88, 23)
        Me.lbhjmy.TabIndex = 17
        Me.lbhjmy.Text = "450.00"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(306, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "优惠金额"
        '
        'lbhjyhje
        '
        Me.lbhjyhje.AutoSize = True
        Me.lbhjyhje.Font = New System.Drawing.Font("宋体", 17.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjyhje.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbhjyhje.Location = New System.Drawing.Point(379, 24)
        Me.lbhjyhje.Name = "lbhjyhje"
        Me.lbhjyhje.Size = New System.Drawing.Size(88, 23)
        Me.lbhjyhje.TabIndex = 19
        Me.lbhjyhje.Text = "-20.00"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Controls.Add(Me.btninput_hykh)
        Me.Panel7.Controls.Add(Me.lbhykh)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(882, 69)
        Me.Panel7.TabIndex = 25
        '
        'btninput_hykh
        '
        Me.btninput_hykh.BackColor = System.Drawing.Color.Green
        Me.btninput_hykh.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btninput_hykh.ForeColor = System.Drawing.Color.White
        Me.btninput_hykh.Location = New System.Drawing.Point(50, 11)
        Me.btninput_hykh.Name = "btninput_hykh"
        Me.btninput_hykh.Size = New System.Drawing.Size(160, 52)
        Me.btninput_hykh.TabIndex = 20
        Me.btninput_hykh.Text = "点击输入卡号"
        Me.btninput_hykh.UseVisualStyleBackColor = False
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh.ForeColor = System.Drawing.Color.White
        Me.lbhykh.Location = New System.Drawing.Point(216, 21)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(282, 27)
        Me.lbhykh.TabIndex = 17
        Me.lbhykh.Text = "800000001234567890"
        '
        'lbexit
        '
        Me.lbexit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbexit.AutoSize = True
        Me.lbexit.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbexit.ForeColor = System.Drawing.Color.White
        Me.lbexit.Location = New System.Drawing.Point(815, 139)
        Me.lbexit.Name = "lbexit"
        Me.lbexit.Size = New System.Drawing.Size(58, 24)
        Me.lbexit.TabIndex = 19
        Me.lbexit.Text = "退出"
        '
        'btnjs_wxzfb
        '
        Me.btnjs_wxzfb.BackColor = System.Drawing.Color.Green
        Me.btnjs_wxzfb.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjs_wxzfb.ForeColor = System.Drawing.Color.White
        Me.btnjs_wxzfb.Location = New System.Drawing.Point(19, 7)
        Me.btnjs_wxzfb.Name = "btnjs_wxzfb"
        Me.btnjs_wxzfb.Size = New System.Drawing.Size(268, 81)
        Me.btnjs_wxzfb.TabIndex = 1
        Me.btnjs_wxzfb.Text = "微信、支付宝 扫码结算"
        Me.btnjs_wxzfb.UseVisualStyleBackColor = False
        '
        'btnjs_hyk
        '
        Me.btnjs_hyk.BackColor = System.Drawing.Color.Orange
        Me.btnjs_hyk.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnjs_hyk.ForeColor = System.Drawing.Color.White
        Me.btnjs_hyk.Location = New System.Drawing.Point(309, 7)
        Me.btnjs_hyk.Name = "btnjs_hyk"
        Me.btnjs_hyk.Size = New System.Drawing.Size(268, 81)
        Me.btnjs_hyk.TabIndex = 2
        Me.btnjs_hyk.Text = "卡内余额结算"
        Me.btnjs_hyk.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Controls.Add(Me.panbtn)
        Me.Panel2.Controls.Add(Me.lbexit)
        Me.Panel2.Controls.Add(Me.txtbhtm)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 558)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(882, 172)
        Me.Panel2.TabIndex = 4
        '
        'panbtn
        '
        Me.panbtn.Controls.Add(Me.btnjs_hyk)
        Me.panbtn.Controls.Add(Me.btnjs_wxzfb)
        Me.panbtn.Location = New System.Drawing.Point(146, 18)
        Me.panbtn.Name = "panbtn"
        Me.panbtn.Size = New System.Drawing.Size(590, 96)
        Me.panbtn.TabIndex = 4
        '
        'txtbhtm
        '
        Me.txtbhtm.Location = New System.Drawing.Point(-100, 139)
        Me.txtbhtm.Name = "txtbhtm"
        Me.txtbhtm.Size = New System.Drawing.Size(100, 21)
        Me.txtbhtm.TabIndex = 3
        '
        'frmqt_zzsy_sp_input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 730)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmqt_zzsy_sp_input"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panbtn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnjs_wxzfb As System.Windows.Forms.Button
    Friend WithEvents btnjs_hyk As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbhjje As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbhjmy As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbhjyhje As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents lbexit As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents txtbhtm As System.Windows.Forms.TextBox
    Friend WithEvents pansplist As System.Windows.Forms.Panel
    Friend WithEvents panbtn As System.Windows.Forms.Panel
    Friend WithEvents btninput_hykh As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
