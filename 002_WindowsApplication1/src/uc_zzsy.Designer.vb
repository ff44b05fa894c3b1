<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_zzsy
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.lbtxm = New System.Windows.Forms.Label()
        Me.lbspmc = New System.Windows.Forms.Label()
        Me.lbsldw = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbdj = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbje = New System.Windows.Forms.Label()
        Me.lbhdmc = New System.Windows.Forms.Label()
        Me.lbyhje = New System.Windows.Forms.Label()
        Me.btnchgsl = New System.Windows.Forms.Button()
        Me.btndel = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbsl_dec = New System.Windows.Forms.Label()
        Me.lbsl_add = New System.Windows.Forms.Label()
        Me.lbdel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbtxm
        '
        Me.lbtxm.AutoSize = True
        Me.lbtxm.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbtxm.Location = New System.Drawing.Point(8, 9)
        Me.lbtxm.Name = "lbtxm"
        Me.lbtxm.Size = New System.Drawing.Size(139, 20)
        Me.lbtxm.TabIndex = 0
        Me.lbtxm.Text = "9787586523123"
        '
        'lbspmc
        '
        Me.lbspmc.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbspmc.Location = New System.Drawing.Point(8, 40)
        Me.lbspmc.Name = "lbspmc"
        Me.lbspmc.Size = New System.Drawing.Size(329, 69)
        Me.lbspmc.TabIndex = 1
        Me.lbspmc.Text = "六图网为您提供收银界面设计作品免费下载服务,您还可以找到收银界面图片"
        '
        'lbsldw
        '
        Me.lbsldw.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsldw.Location = New System.Drawing.Point(417, 40)
        Me.lbsldw.Name = "lbsldw"
        Me.lbsldw.Size = New System.Drawing.Size(70, 22)
        Me.lbsldw.TabIndex = 2
        Me.lbsldw.Text = "102本"
        Me.lbsldw.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(433, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 14)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "数量"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(568, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 14)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "单价"
        '
        'lbdj
        '
        Me.lbdj.AutoSize = True
        Me.lbdj.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdj.Location = New System.Drawing.Point(552, 40)
        Me.lbdj.Name = "lbdj"
        Me.lbdj.Size = New System.Drawing.Size(64, 20)
        Me.lbdj.TabIndex = 8
        Me.lbdj.Text = "22.50"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(684, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "金额"
        '
        'lbje
        '
        Me.lbje.AutoSize = True
        Me.lbje.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbje.Location = New System.Drawing.Point(663, 40)
        Me.lbje.Name = "lbje"
        Me.lbje.Size = New System.Drawing.Size(75, 20)
        Me.lbje.TabIndex = 10
        Me.lbje.Text = "225.00"
        '
        'lbhdmc
        '
        Me.lbhdmc.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhdmc.ForeColor = System.Drawing.Color.Green
        Me.lbhdmc.Location = New System.Drawing.Point(16, 102)
        Me.lbhdmc.Name = "lbhdmc"
        Me.lbhdmc.Size = New System.Drawing.Size(726, 20)
        Me.lbhdmc.TabIndex = 16
        Me.lbhdmc.Text = "活动：任意组合3免1"
        Me.lbhdmc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbyhje
        '
        Me.lbyhje.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbyhje.ForeColor = System.Drawing.Color.Green
        Me.lbyhje.Location = New System.Drawing.Point(460, 74)
        Me.lbyhje.Name = "lbyhje"
        Me.lbyhje.Size = New System.Drawing.Size(282, 20)
        Me.lbyhje.TabIndex = 15
        Me.lbyhje.Text = "优惠：-10.00"
        Me.lbyhje.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnchgsl
        '
        Me.btnchgsl.BackColor = System.Drawing.Color.White
        Me.btnchgsl.ForeColor = System.Drawing.Color.Green
        Me.btnchgsl.Location = New System.Drawing.Point(853, 78)
        Me.btnchgsl.Name = "btnchgsl"
        Me.btnchgsl.Size = New System.Drawing.Size(47, 44)
        Me.btnchgsl.TabIndex = 13
        Me.btnchgsl.Text = "数量"
        Me.btnchgsl.UseVisualStyleBackColor = False
        Me.btnchgsl.Visible = False
        '
        'btndel
        '
        Me.btndel.BackColor = System.Drawing.Color.White
        Me.btndel.ForeColor = System.Drawing.Color.Red
        Me.btndel.Location = New System.Drawing.Point(880, 83)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(47, 44)
        Me.btndel.TabIndex = 12
        Me.btndel.Text = "删除"
        Me.btndel.UseVisualStyleBackColor = False
        Me.btndel.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(930, 1)
        Me.Panel2.TabIndex = 13
        '
        'lbsl_dec
        '
        Me.lbsl_dec.AutoSize = True
        Me.lbsl_dec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbsl_dec.Font = New System.Drawing.Font("宋体", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsl_dec.ForeColor = System.Drawing.Color.Red
        Me.lbsl_dec.Location = New System.Drawing.Point(378, 33)
        Me.lbsl_dec.Name = "lbsl_dec"
        Me.lbsl_dec.Size = New System.Drawing.Size(31, 32)
        Me.lbsl_dec.TabIndex = 17
        Me.lbsl_dec.Text = "-"
        '
        'lbsl_add
        '
        Me.lbsl_add.AutoSize = True
        Me.lbsl_add.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbsl_add.Font = New System.Drawing.Font("宋体", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsl_add.ForeColor = System.Drawing.Color.Green
        Me.lbsl_add.Location = New System.Drawing.Point(495, 33)
        Me.lbsl_add.Name = "lbsl_add"
        Me.lbsl_add.Size = New System.Drawing.Size(31, 32)
        Me.lbsl_add.TabIndex = 18
        Me.lbsl_add.Text = "+"
        '
        'lbdel
        '
        Me.lbdel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbdel.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdel.ForeColor = System.Drawing.Color.Red
        Me.lbdel.Location = New System.Drawing.Point(771, 37)
        Me.lbdel.Name = "lbdel"
        Me.lbdel.Size = New System.Drawing.Size(47, 32)
        Me.lbdel.TabIndex = 19
        Me.lbdel.Text = "删除"
        Me.lbdel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uc_zzsy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lbdel)
        Me.Controls.Add(Me.lbsl_add)
        Me.Controls.Add(Me.lbsl_dec)
        Me.Controls.Add(Me.lbhdmc)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lbyhje)
        Me.Controls.Add(Me.btnchgsl)
        Me.Controls.Add(Me.lbtxm)
        Me.Controls.Add(Me.btndel)
        Me.Controls.Add(Me.lbspmc)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbsldw)
        Me.Controls.Add(Me.lbje)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbdj)
        Me.Name = "uc_zzsy"
        Me.Size = New System.Drawing.Size(930, 130)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbtxm As System.Windows.Forms.Label
    Friend WithEvents lbspmc As System.Windows.Forms.Label
    Friend WithEvents lbsldw As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbdj As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbje As System.Windows.Forms.Label
    Friend WithEvents btnchgsl As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents lbhdmc As System.Windows.Forms.Label
    Friend WithEvents lbyhje As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbsl_dec As System.Windows.Forms.Label
    Friend WithEvents lbsl_add As System.Windows.Forms.Label
    Friend WithEvents lbdel As System.Windows.Forms.Label

End Class
