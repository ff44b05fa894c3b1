<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDoc_Select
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
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnOk = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnOk)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 44)
        Me.Pan_btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(6)
        Me.Pan_btn.Size = New System.Drawing.Size(656, 54)
        Me.Pan_btn.TabIndex = 7
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(106, 6)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(100, 38)
        Me.Btnclose.TabIndex = 11
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.AutoSize = True
        Me.BtnOk.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOk.Location = New System.Drawing.Point(6, 6)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 38)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "&Y 确认"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 44)
        Me.Panel1.TabIndex = 8
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(13, 9)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品选择"
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(4, 106)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(632, 143)
        Me.UC_find_windows_sp1.TabIndex = 6
        '
        'FrmDoc_Select
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.UC_find_windows_sp1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmDoc_Select"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品选择"
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
End Class
