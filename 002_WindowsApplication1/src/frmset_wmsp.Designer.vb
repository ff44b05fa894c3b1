<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_wmsp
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
        Me.PanBtn = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btncls = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbspinfo1 = New System.Windows.Forms.Label()
        Me.BtnSelect_sp1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudmll = New System.Windows.Forms.NumericUpDown()
        Me.chkgdlll = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanBtn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudmll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanBtn
        '
        Me.PanBtn.BackColor = System.Drawing.Color.Silver
        Me.PanBtn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanBtn.Controls.Add(Me.btnclose)
        Me.PanBtn.Controls.Add(Me.btncls)
        Me.PanBtn.Controls.Add(Me.btnsave)
        Me.PanBtn.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanBtn.Location = New System.Drawing.Point(0, 35)
        Me.PanBtn.Name = "PanBtn"
        Me.PanBtn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanBtn.Size = New System.Drawing.Size(784, 44)
        Me.PanBtn.TabIndex = 11
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.Location = New System.Drawing.Point(140, 5)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(68, 30)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btncls
        '
        Me.btncls.AutoSize = True
        Me.btncls.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncls.Location = New System.Drawing.Point(72, 5)
        Me.btncls.Margin = New System.Windows.Forms.Padding(2)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(68, 30)
        Me.btncls.TabIndex = 1
        Me.btncls.Text = "清除设置"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsave.Location = New System.Drawing.Point(4, 5)
        Me.btnsave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(68, 30)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "&S 保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 35)
        Me.Panel1.TabIndex = 12
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(367, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "定义前台零售的无码商品(无固定价格)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(644, 14)
        Me.Label1.TabIndex = 655
        Me.Label1.Text = "说明 : 前台零售--点击【无码商品】按钮，会自动录入此商品，并会弹窗要求录入金额，数量默认=1。"
        '
        'lbspinfo1
        '
        Me.lbspinfo1.AutoSize = True
        Me.lbspinfo1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbspinfo1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbspinfo1.Location = New System.Drawing.Point(136, 101)
        Me.lbspinfo1.Name = "lbspinfo1"
        Me.lbspinfo1.Size = New System.Drawing.Size(126, 14)
        Me.lbspinfo1.TabIndex = 729
        Me.lbspinfo1.Text = "花生、克、12.50元"
        '
        'BtnSelect_sp1
        '
        Me.BtnSelect_sp1.AutoSize = True
        Me.BtnSelect_sp1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSelect_sp1.Location = New System.Drawing.Point(35, 98)
        Me.BtnSelect_sp1.Name = "BtnSelect_sp1"
        Me.BtnSelect_sp1.Size = New System.Drawing.Size(80, 39)
        Me.BtnSelect_sp1.TabIndex = 0
        Me.BtnSelect_sp1.Text = "选择商品"
        Me.BtnSelect_sp1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(79, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(693, 14)
        Me.Label2.TabIndex = 730
        Me.Label2.Text = "【无码商品】需要关联到一个具体商品（既也需要先创建一个商品档案），与其它商品一样会有库存数的变化。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(82, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(231, 14)
        Me.Label3.TabIndex = 731
        Me.Label3.Text = "适用于不固定价格的商品进行操作。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(82, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 14)
        Me.Label4.TabIndex = 732
        Me.Label4.Text = "既直接以录入的金额进行销售。"
        '
        'nudmll
        '
        Me.nudmll.DecimalPlaces = 2
        Me.nudmll.Location = New System.Drawing.Point(193, 322)
        Me.nudmll.Name = "nudmll"
        Me.nudmll.Size = New System.Drawing.Size(70, 21)
        Me.nudmll.TabIndex = 734
        Me.nudmll.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkgdlll
        '
        Me.chkgdlll.AutoSize = True
        Me.chkgdlll.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkgdlll.Location = New System.Drawing.Point(35, 299)
        Me.chkgdlll.Name = "chkgdlll"
        Me.chkgdlll.Size = New System.Drawing.Size(687, 16)
        Me.chkgdlll.TabIndex = 736
        Me.chkgdlll.Text = "此商品不按商品档案窗口设定的成本价进行核算利润。（因为售价是不固定的，如按档案中设定的成本则利润不准）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkgdlll.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(53, 326)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(245, 14)
        Me.Label5.TabIndex = 737
        Me.Label5.Text = "利润设置为固定值：               %"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(53, 352)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(525, 14)
        Me.Label6.TabIndex = 738
        Me.Label6.Text = "此商品的利润核算方式设置适用于 【零售 、批发销售】  两项业务的成本利润核算"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(53, 378)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(329, 14)
        Me.Label7.TabIndex = 739
        Me.Label7.Text = "如不打勾，则会取商品档案里的成本价进行利润核算"
        '
        'frmset_wmsp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 428)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkgdlll)
        Me.Controls.Add(Me.nudmll)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbspinfo1)
        Me.Controls.Add(Me.BtnSelect_sp1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PanBtn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Name = "frmset_wmsp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "定义前台零售的无码商品"
        Me.PanBtn.ResumeLayout(False)
        Me.PanBtn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudmll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanBtn As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbspinfo1 As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_sp1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents nudmll As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkgdlll As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
