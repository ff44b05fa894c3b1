<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDoc_Chgkcsl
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
    Me.Panel5 = New System.Windows.Forms.Panel()
    Me.LBmain = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.lbspmc = New System.Windows.Forms.Label()
    Me.lbtxm = New System.Windows.Forms.Label()
    Me.lbdj = New System.Windows.Forms.Label()
    Me.DGV = New System.Windows.Forms.DataGridView()
    Me.Panel10 = New System.Windows.Forms.Panel()
    Me.Btnclose = New System.Windows.Forms.Button()
    Me.Btnrestore = New System.Windows.Forms.Button()
    Me.Btnsave = New System.Windows.Forms.Button()
    Me.Txtcbj = New System.Windows.Forms.TextBox()
    Me.Label35 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.lbje = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.lbbkid = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Panel5.SuspendLayout()
    CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel10.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel5
    '
    Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.Panel5.Controls.Add(Me.LBmain)
    Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel5.Location = New System.Drawing.Point(0, 0)
    Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
    Me.Panel5.Name = "Panel5"
    Me.Panel5.Size = New System.Drawing.Size(563, 52)
    Me.Panel5.TabIndex = 96
    '
    'LBmain
    '
    Me.LBmain.AutoSize = True
    Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.LBmain.Location = New System.Drawing.Point(16, 15)
    Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LBmain.Name = "LBmain"
    Me.LBmain.Size = New System.Drawing.Size(168, 25)
    Me.LBmain.TabIndex = 0
    Me.LBmain.Text = "更改商品库存"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(18, 156)
    Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(45, 15)
    Me.Label4.TabIndex = 606
    Me.Label4.Text = "品名:"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(19, 127)
    Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(60, 15)
    Me.Label10.TabIndex = 604
    Me.Label10.Text = "条形码:"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(18, 185)
    Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(45, 15)
    Me.Label7.TabIndex = 605
    Me.Label7.Text = "单价:"
    '
    'lbspmc
    '
    Me.lbspmc.AutoSize = True
    Me.lbspmc.Location = New System.Drawing.Point(105, 156)
    Me.lbspmc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbspmc.Name = "lbspmc"
    Me.lbspmc.Size = New System.Drawing.Size(45, 15)
    Me.lbspmc.TabIndex = 609
    Me.lbspmc.Text = "品名:"
    '
    'lbtxm
    '
    Me.lbtxm.AutoSize = True
    Me.lbtxm.Location = New System.Drawing.Point(105, 127)
    Me.lbtxm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbtxm.Name = "lbtxm"
    Me.lbtxm.Size = New System.Drawing.Size(60, 15)
    Me.lbtxm.TabIndex = 607
    Me.lbtxm.Text = "条形码:"
    '
    'lbdj
    '
    Me.lbdj.AutoSize = True
    Me.lbdj.Location = New System.Drawing.Point(105, 185)
    Me.lbdj.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbdj.Name = "lbdj"
    Me.lbdj.Size = New System.Drawing.Size(47, 15)
    Me.lbdj.TabIndex = 608
    Me.lbdj.Text = "12.00"
    '
    'DGV
    '
    Me.DGV.AllowUserToAddRows = False
    Me.DGV.AllowUserToDeleteRows = False
    Me.DGV.AllowUserToOrderColumns = True
    Me.DGV.AllowUserToResizeRows = False
    Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.DGV.Location = New System.Drawing.Point(22, 252)
    Me.DGV.Margin = New System.Windows.Forms.Padding(4)
    Me.DGV.Name = "DGV"
    Me.DGV.ReadOnly = True
    Me.DGV.RowHeadersVisible = False
    Me.DGV.RowTemplate.Height = 23
    Me.DGV.Size = New System.Drawing.Size(514, 190)
    Me.DGV.TabIndex = 1
    '
    'Panel10
    '
    Me.Panel10.BackColor = System.Drawing.Color.Silver
    Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel10.Controls.Add(Me.Btnclose)
    Me.Panel10.Controls.Add(Me.Btnrestore)
    Me.Panel10.Controls.Add(Me.Btnsave)
    Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel10.Location = New System.Drawing.Point(0, 52)
    Me.Panel10.Margin = New System.Windows.Forms.Padding(4)
    Me.Panel10.Name = "Panel10"
    Me.Panel10.Padding = New System.Windows.Forms.Padding(6)
    Me.Panel10.Size = New System.Drawing.Size(563, 54)
    Me.Panel10.TabIndex = 2
    '
    'Btnclose
    '
    Me.Btnclose.AutoSize = True
    Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
    Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Btnclose.Location = New System.Drawing.Point(206, 6)
    Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
    Me.Btnclose.Name = "Btnclose"
    Me.Btnclose.Size = New System.Drawing.Size(100, 38)
    Me.Btnclose.TabIndex = 2
    Me.Btnclose.Text = "&X 关闭"
    Me.Btnclose.UseVisualStyleBackColor = True
    '
    'Btnrestore
    '
    Me.Btnrestore.AutoSize = True
    Me.Btnrestore.Dock = System.Windows.Forms.DockStyle.Left
    Me.Btnrestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Btnrestore.Location = New System.Drawing.Point(106, 6)
    Me.Btnrestore.Margin = New System.Windows.Forms.Padding(4)
    Me.Btnrestore.Name = "Btnrestore"
    Me.Btnrestore.Size = New System.Drawing.Size(100, 38)
    Me.Btnrestore.TabIndex = 1
    Me.Btnrestore.Text = "&R 恢复原值"
    Me.Btnrestore.UseVisualStyleBackColor = True
    '
    'Btnsave
    '
    Me.Btnsave.AutoSize = True
    Me.Btnsave.Dock = System.Windows.Forms.DockStyle.Left
    Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Btnsave.Location = New System.Drawing.Point(6, 6)
    Me.Btnsave.Margin = New System.Windows.Forms.Padding(4)
    Me.Btnsave.Name = "Btnsave"
    Me.Btnsave.Size = New System.Drawing.Size(100, 38)
    Me.Btnsave.TabIndex = 0
    Me.Btnsave.Text = "&S 保存"
    Me.Btnsave.UseVisualStyleBackColor = True
    '
    'Txtcbj
    '
    Me.Txtcbj.Location = New System.Drawing.Point(108, 219)
    Me.Txtcbj.Margin = New System.Windows.Forms.Padding(4)
    Me.Txtcbj.Name = "Txtcbj"
    Me.Txtcbj.Size = New System.Drawing.Size(93, 25)
    Me.Txtcbj.TabIndex = 0
    Me.Txtcbj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label35
    '
    Me.Label35.AutoSize = True
    Me.Label35.Location = New System.Drawing.Point(19, 227)
    Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label35.Name = "Label35"
    Me.Label35.Size = New System.Drawing.Size(75, 15)
    Me.Label35.TabIndex = 677
    Me.Label35.Text = "成本单价:"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(209, 229)
    Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(22, 15)
    Me.Label2.TabIndex = 679
    Me.Label2.Text = "元"
    '
    'lbje
    '
    Me.lbje.AutoSize = True
    Me.lbje.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.lbje.Location = New System.Drawing.Point(249, 462)
    Me.lbje.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbje.Name = "lbje"
    Me.lbje.Size = New System.Drawing.Size(95, 15)
    Me.lbje.TabIndex = 681
    Me.lbje.Text = "1234.00 元"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(19, 462)
    Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(218, 15)
    Me.Label5.TabIndex = 680
    Me.Label5.Text = "库存金额（成本单价*总数量）:"
    '
    'lbbkid
    '
    Me.lbbkid.AutoSize = True
    Me.lbbkid.Location = New System.Drawing.Point(460, 122)
    Me.lbbkid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbbkid.Name = "lbbkid"
    Me.lbbkid.Size = New System.Drawing.Size(39, 15)
    Me.lbbkid.TabIndex = 682
    Me.lbbkid.Text = "bkid"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(19, 486)
    Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(352, 15)
    Me.Label3.TabIndex = 684
    Me.Label3.Text = "注：更改操作的记录可以在【库存盘点单】中查询到"
    '
    'frmDoc_Chgkcsl
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Btnclose
    Me.ClientSize = New System.Drawing.Size(563, 529)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.lbbkid)
    Me.Controls.Add(Me.lbje)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Txtcbj)
    Me.Controls.Add(Me.Label35)
    Me.Controls.Add(Me.Panel10)
    Me.Controls.Add(Me.DGV)
    Me.Controls.Add(Me.lbspmc)
    Me.Controls.Add(Me.lbtxm)
    Me.Controls.Add(Me.lbdj)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Panel5)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmDoc_Chgkcsl"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "更改商品库存"
    Me.Panel5.ResumeLayout(False)
    Me.Panel5.PerformLayout()
    CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel10.ResumeLayout(False)
    Me.Panel10.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Panel5 As System.Windows.Forms.Panel
  Friend WithEvents LBmain As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents lbspmc As System.Windows.Forms.Label
  Friend WithEvents lbtxm As System.Windows.Forms.Label
  Friend WithEvents lbdj As System.Windows.Forms.Label
  Friend WithEvents DGV As System.Windows.Forms.DataGridView
  Friend WithEvents Panel10 As System.Windows.Forms.Panel
  Friend WithEvents Btnsave As System.Windows.Forms.Button
  Friend WithEvents Btnrestore As System.Windows.Forms.Button
  Friend WithEvents Btnclose As System.Windows.Forms.Button
  Friend WithEvents Txtcbj As System.Windows.Forms.TextBox
  Friend WithEvents Label35 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents lbje As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents lbbkid As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
