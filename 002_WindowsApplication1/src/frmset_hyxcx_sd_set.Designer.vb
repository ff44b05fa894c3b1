<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_sd_set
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
        Me.LBmain = New System.Windows.Forms.Label()
        Me.PanBtn = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.optsdmc = New System.Windows.Forms.RadioButton()
        Me.optxx = New System.Windows.Forms.RadioButton()
        Me.optnodisp = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chksd_enter_wsc = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.PanBtn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(873, 35)
        Me.Panel1.TabIndex = 751
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "书单设置"
        '
        'PanBtn
        '
        Me.PanBtn.BackColor = System.Drawing.Color.Silver
        Me.PanBtn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanBtn.Controls.Add(Me.btnclose)
        Me.PanBtn.Controls.Add(Me.Btnsave)
        Me.PanBtn.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanBtn.Location = New System.Drawing.Point(0, 35)
        Me.PanBtn.Name = "PanBtn"
        Me.PanBtn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanBtn.Size = New System.Drawing.Size(873, 58)
        Me.PanBtn.TabIndex = 750
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.Location = New System.Drawing.Point(72, 5)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(68, 44)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.AutoSize = True
        Me.Btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnsave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnsave.Location = New System.Drawing.Point(4, 5)
        Me.Btnsave.Margin = New System.Windows.Forms.Padding(2)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(68, 44)
        Me.Btnsave.TabIndex = 0
        Me.Btnsave.Text = "保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(317, 12)
        Me.Label4.TabIndex = 752
        Me.Label4.Text = "顾客手机端--在书单详情页--上面台头文字，显示的项目："
        '
        'optsdmc
        '
        Me.optsdmc.AutoSize = True
        Me.optsdmc.Location = New System.Drawing.Point(412, 9)
        Me.optsdmc.Name = "optsdmc"
        Me.optsdmc.Size = New System.Drawing.Size(71, 16)
        Me.optsdmc.TabIndex = 1
        Me.optsdmc.Text = "书单名称"
        Me.optsdmc.UseVisualStyleBackColor = True
        '
        'optxx
        '
        Me.optxx.AutoSize = True
        Me.optxx.Checked = True
        Me.optxx.Location = New System.Drawing.Point(345, 9)
        Me.optxx.Name = "optxx"
        Me.optxx.Size = New System.Drawing.Size(47, 16)
        Me.optxx.TabIndex = 0
        Me.optxx.TabStop = True
        Me.optxx.Text = "学校"
        Me.optxx.UseVisualStyleBackColor = True
        '
        'optnodisp
        '
        Me.optnodisp.AutoSize = True
        Me.optnodisp.Location = New System.Drawing.Point(509, 9)
        Me.optnodisp.Name = "optnodisp"
        Me.optnodisp.Size = New System.Drawing.Size(59, 16)
        Me.optnodisp.TabIndex = 2
        Me.optnodisp.Text = "不显示"
        Me.optnodisp.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optnodisp)
        Me.Panel2.Controls.Add(Me.optxx)
        Me.Panel2.Controls.Add(Me.optsdmc)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(25, 118)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(586, 31)
        Me.Panel2.TabIndex = 754
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chksd_enter_wsc)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(25, 155)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(586, 50)
        Me.Panel3.TabIndex = 755
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(23, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(329, 12)
        Me.Label1.TabIndex = 753
        Me.Label1.Text = "进入商城后，如要进入书单需要通过书单二维码再次重新打开"
        '
        'chksd_enter_wsc
        '
        Me.chksd_enter_wsc.AutoSize = True
        Me.chksd_enter_wsc.Location = New System.Drawing.Point(7, 6)
        Me.chksd_enter_wsc.Name = "chksd_enter_wsc"
        Me.chksd_enter_wsc.Size = New System.Drawing.Size(420, 16)
        Me.chksd_enter_wsc.TabIndex = 754
        Me.chksd_enter_wsc.Text = "顾客手机端--在书单详情页--右上角显示【进入商城】，点击进入商城首页"
        Me.chksd_enter_wsc.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_sd_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(873, 219)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanBtn)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_hyxcx_sd_set"
        Me.Text = "书单设置"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanBtn.ResumeLayout(False)
        Me.PanBtn.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents PanBtn As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optsdmc As System.Windows.Forms.RadioButton
    Friend WithEvents optxx As System.Windows.Forms.RadioButton
    Friend WithEvents optnodisp As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chksd_enter_wsc As System.Windows.Forms.CheckBox
End Class
