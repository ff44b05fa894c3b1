<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_sp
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
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnFind = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtsl = New System.Windows.Forms.TextBox
        Me.LBSLName = New System.Windows.Forms.Label
        Me.PanPd = New System.Windows.Forms.Panel
        Me.LbPdCkName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbpdstate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Pan_find.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanPd.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 98)
        Me.Pan_find.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(797, 148)
        Me.Pan_find.TabIndex = 0
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(4, 7)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(714, 133)
        Me.UC_find_windows_sp1.TabIndex = 0
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnFind)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 44)
        Me.Pan_btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(6)
        Me.Pan_btn.Size = New System.Drawing.Size(797, 54)
        Me.Pan_btn.TabIndex = 3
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
        Me.Btnclose.TabIndex = 1
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(6, 6)
        Me.BtnFind.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(100, 38)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&I 开始导入"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(797, 44)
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
        Me.LBmain.Text = "导入商品"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Controls.Add(Me.txtsl)
        Me.Panel2.Controls.Add(Me.LBSLName)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 326)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(797, 55)
        Me.Panel2.TabIndex = 2
        '
        'txtsl
        '
        Me.txtsl.Location = New System.Drawing.Point(101, 18)
        Me.txtsl.Name = "txtsl"
        Me.txtsl.Size = New System.Drawing.Size(106, 25)
        Me.txtsl.TabIndex = 0
        '
        'LBSLName
        '
        Me.LBSLName.AutoSize = True
        Me.LBSLName.Location = New System.Drawing.Point(15, 28)
        Me.LBSLName.Name = "LBSLName"
        Me.LBSLName.Size = New System.Drawing.Size(45, 15)
        Me.LBSLName.TabIndex = 0
        Me.LBSLName.Text = "数量:"
        '
        'PanPd
        '
        Me.PanPd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanPd.Controls.Add(Me.LbPdCkName)
        Me.PanPd.Controls.Add(Me.Label2)
        Me.PanPd.Controls.Add(Me.cmbpdstate)
        Me.PanPd.Controls.Add(Me.Label1)
        Me.PanPd.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanPd.Location = New System.Drawing.Point(0, 246)
        Me.PanPd.Name = "PanPd"
        Me.PanPd.Size = New System.Drawing.Size(797, 80)
        Me.PanPd.TabIndex = 1
        '
        'LbPdCkName
        '
        Me.LbPdCkName.AutoSize = True
        Me.LbPdCkName.Location = New System.Drawing.Point(145, 18)
        Me.LbPdCkName.Name = "LbPdCkName"
        Me.LbPdCkName.Size = New System.Drawing.Size(0, 15)
        Me.LbPdCkName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "当前盘点仓库:"
        '
        'cmbpdstate
        '
        Me.cmbpdstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbpdstate.FormattingEnabled = True
        Me.cmbpdstate.Location = New System.Drawing.Point(148, 44)
        Me.cmbpdstate.Name = "cmbpdstate"
        Me.cmbpdstate.Size = New System.Drawing.Size(476, 23)
        Me.cmbpdstate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "商品的盘点状态:"
        '
        'frmselect_sp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(797, 387)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PanPd)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmselect_sp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "导入商品"
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanPd.ResumeLayout(False)
        Me.PanPd.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtsl As System.Windows.Forms.TextBox
    Friend WithEvents LBSLName As System.Windows.Forms.Label
    Friend WithEvents PanPd As System.Windows.Forms.Panel
    Friend WithEvents cmbpdstate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LbPdCkName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
