<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmkcpd_in_sp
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
        Me.Pan_find = New System.Windows.Forms.Panel
        Me.UC_find_windows_sp1 = New UC_find_windows_sp
        Me.chkno_pd = New System.Windows.Forms.CheckBox
        Me.txtSL = New System.Windows.Forms.TextBox
        Me.LBCK = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.optkcsl_sl = New System.Windows.Forms.RadioButton
        Me.optkcsl_0 = New System.Windows.Forms.RadioButton
        Me.Label15 = New System.Windows.Forms.Label
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnFind = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Pan_find.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Controls.Add(Me.chkno_pd)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 169)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(719, 93)
        Me.Pan_find.TabIndex = 1
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(10, 3)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(488, 84)
        Me.UC_find_windows_sp1.TabIndex = 0
        '
        'chkno_pd
        '
        Me.chkno_pd.AutoSize = True
        Me.chkno_pd.Location = New System.Drawing.Point(514, 29)
        Me.chkno_pd.Name = "chkno_pd"
        Me.chkno_pd.Size = New System.Drawing.Size(180, 16)
        Me.chkno_pd.TabIndex = 3
        Me.chkno_pd.Text = "只导入仓库中未盘点过的商品"
        Me.chkno_pd.UseVisualStyleBackColor = True
        '
        'txtSL
        '
        Me.txtSL.Location = New System.Drawing.Point(163, 64)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Size = New System.Drawing.Size(53, 21)
        Me.txtSL.TabIndex = 2
        '
        'LBCK
        '
        Me.LBCK.AutoSize = True
        Me.LBCK.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBCK.Location = New System.Drawing.Point(88, 17)
        Me.LBCK.Name = "LBCK"
        Me.LBCK.Size = New System.Drawing.Size(105, 14)
        Me.LBCK.TabIndex = 667
        Me.LBCK.Text = "当前盘点仓库:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 666
        Me.Label1.Text = "盘点数量=:"
        '
        'optkcsl_sl
        '
        Me.optkcsl_sl.AutoSize = True
        Me.optkcsl_sl.Checked = True
        Me.optkcsl_sl.Location = New System.Drawing.Point(91, 44)
        Me.optkcsl_sl.Name = "optkcsl_sl"
        Me.optkcsl_sl.Size = New System.Drawing.Size(95, 16)
        Me.optkcsl_sl.TabIndex = 0
        Me.optkcsl_sl.TabStop = True
        Me.optkcsl_sl.Text = "仓库的库存数"
        Me.optkcsl_sl.UseVisualStyleBackColor = True
        '
        'optkcsl_0
        '
        Me.optkcsl_0.AutoSize = True
        Me.optkcsl_0.Location = New System.Drawing.Point(91, 68)
        Me.optkcsl_0.Name = "optkcsl_0"
        Me.optkcsl_0.Size = New System.Drawing.Size(71, 16)
        Me.optkcsl_0.TabIndex = 1
        Me.optkcsl_0.Text = "录入数量"
        Me.optkcsl_0.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 654
        Me.Label15.Text = "盘点仓库:"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(719, 44)
        Me.Pan_btn.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(606, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(79, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 1
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&Y 开始导入"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(719, 35)
        Me.Panel1.TabIndex = 14
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "批量导入"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel3.Controls.Add(Me.txtSL)
        Me.Panel3.Controls.Add(Me.LBCK)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.optkcsl_0)
        Me.Panel3.Controls.Add(Me.optkcsl_sl)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 79)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(719, 90)
        Me.Panel3.TabIndex = 0
        '
        'frmkcpd_in_sp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(719, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmkcpd_in_sp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量导入"
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optkcsl_sl As System.Windows.Forms.RadioButton
    Friend WithEvents optkcsl_0 As System.Windows.Forms.RadioButton
    Friend WithEvents chkno_pd As System.Windows.Forms.CheckBox
    Friend WithEvents LBCK As System.Windows.Forms.Label
    Friend WithEvents txtSL As System.Windows.Forms.TextBox
    Friend WithEvents UC_find_windows_sp1 As UC_find_windows_sp
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
