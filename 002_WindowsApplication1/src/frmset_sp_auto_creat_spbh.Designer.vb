<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_sp_auto_creat_spbh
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSP_Auto_Creat_spbh_start = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudSP_Auto_Creat_spbh_LSH_length = New System.Windows.Forms.NumericUpDown()
        Me.lbnew_spbh = New System.Windows.Forms.Label()
        Me.btnlook = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkSP_Auto_Creat_spbh_use = New System.Windows.Forms.CheckBox()
        Me.nudSP_Auto_Creat_spbh_curr_LSH = New System.Windows.Forms.NumericUpDown()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.nudSP_Auto_Creat_spbh_LSH_length, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSP_Auto_Creat_spbh_curr_LSH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(927, 51)
        Me.Panel3.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.Btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(463, 47)
        Me.Panel2.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(79, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 37)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.AutoSize = True
        Me.Btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnsave.Location = New System.Drawing.Point(4, 5)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(75, 37)
        Me.Btnsave.TabIndex = 0
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "编码的前置字符:"
        '
        'txtSP_Auto_Creat_spbh_start
        '
        Me.txtSP_Auto_Creat_spbh_start.Location = New System.Drawing.Point(169, 109)
        Me.txtSP_Auto_Creat_spbh_start.Name = "txtSP_Auto_Creat_spbh_start"
        Me.txtSP_Auto_Creat_spbh_start.Size = New System.Drawing.Size(125, 21)
        Me.txtSP_Auto_Creat_spbh_start.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(49, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 12)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "编码的流水号长度:"
        '
        'nudSP_Auto_Creat_spbh_LSH_length
        '
        Me.nudSP_Auto_Creat_spbh_LSH_length.Location = New System.Drawing.Point(169, 145)
        Me.nudSP_Auto_Creat_spbh_LSH_length.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudSP_Auto_Creat_spbh_LSH_length.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudSP_Auto_Creat_spbh_LSH_length.Name = "nudSP_Auto_Creat_spbh_LSH_length"
        Me.nudSP_Auto_Creat_spbh_LSH_length.Size = New System.Drawing.Size(78, 21)
        Me.nudSP_Auto_Creat_spbh_LSH_length.TabIndex = 2
        Me.nudSP_Auto_Creat_spbh_LSH_length.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSP_Auto_Creat_spbh_LSH_length.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'lbnew_spbh
        '
        Me.lbnew_spbh.AutoSize = True
        Me.lbnew_spbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbnew_spbh.Location = New System.Drawing.Point(263, 256)
        Me.lbnew_spbh.Name = "lbnew_spbh"
        Me.lbnew_spbh.Size = New System.Drawing.Size(0, 12)
        Me.lbnew_spbh.TabIndex = 19
        '
        'btnlook
        '
        Me.btnlook.Location = New System.Drawing.Point(27, 242)
        Me.btnlook.Name = "btnlook"
        Me.btnlook.Size = New System.Drawing.Size(220, 30)
        Me.btnlook.TabIndex = 4
        Me.btnlook.Text = "点击查看：下一个编码是什么"
        Me.btnlook.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 191)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "当前流水号的数值:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(215, 108)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "设：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "编码的前置字符: 88" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "编码的流水号长度: 6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "当前流水号的数值: 1234" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "则下一个自动生成的编码是： 88001234"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 458)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(839, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "功能：对于没有条形码的商品 或是 需要自已创建一个唯一性的商品编号 ，在【商品档案】窗口，可以使用这个规则，自动创建一个新的商品编码作为条形码"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(263, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(167, 12)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "生成新编码后,此值会自动增值"
        '
        'chkSP_Auto_Creat_spbh_use
        '
        Me.chkSP_Auto_Creat_spbh_use.AutoSize = True
        Me.chkSP_Auto_Creat_spbh_use.Location = New System.Drawing.Point(27, 78)
        Me.chkSP_Auto_Creat_spbh_use.Name = "chkSP_Auto_Creat_spbh_use"
        Me.chkSP_Auto_Creat_spbh_use.Size = New System.Drawing.Size(732, 16)
        Me.chkSP_Auto_Creat_spbh_use.TabIndex = 0
        Me.chkSP_Auto_Creat_spbh_use.Text = "启用：【商品档案】创建新商品（保存为新品），如果条形码为空（没有录入），则自动用此规则创建一个新编码，并分配给这个商品"
        Me.chkSP_Auto_Creat_spbh_use.UseVisualStyleBackColor = True
        '
        'nudSP_Auto_Creat_spbh_curr_LSH
        '
        Me.nudSP_Auto_Creat_spbh_curr_LSH.Location = New System.Drawing.Point(169, 182)
        Me.nudSP_Auto_Creat_spbh_curr_LSH.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudSP_Auto_Creat_spbh_curr_LSH.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSP_Auto_Creat_spbh_curr_LSH.Name = "nudSP_Auto_Creat_spbh_curr_LSH"
        Me.nudSP_Auto_Creat_spbh_curr_LSH.Size = New System.Drawing.Size(78, 21)
        Me.nudSP_Auto_Creat_spbh_curr_LSH.TabIndex = 3
        Me.nudSP_Auto_Creat_spbh_curr_LSH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSP_Auto_Creat_spbh_curr_LSH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmset_sp_auto_creat_spbh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(927, 496)
        Me.Controls.Add(Me.nudSP_Auto_Creat_spbh_curr_LSH)
        Me.Controls.Add(Me.chkSP_Auto_Creat_spbh_use)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnlook)
        Me.Controls.Add(Me.lbnew_spbh)
        Me.Controls.Add(Me.nudSP_Auto_Creat_spbh_LSH_length)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSP_Auto_Creat_spbh_start)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmset_sp_auto_creat_spbh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品--条码--自动生成规则"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.nudSP_Auto_Creat_spbh_LSH_length, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSP_Auto_Creat_spbh_curr_LSH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSP_Auto_Creat_spbh_start As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudSP_Auto_Creat_spbh_LSH_length As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbnew_spbh As System.Windows.Forms.Label
    Friend WithEvents btnlook As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkSP_Auto_Creat_spbh_use As System.Windows.Forms.CheckBox
    Friend WithEvents nudSP_Auto_Creat_spbh_curr_LSH As System.Windows.Forms.NumericUpDown
End Class
