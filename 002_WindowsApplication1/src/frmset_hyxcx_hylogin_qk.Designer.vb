<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_hylogin_qk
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
        Me.btnclose = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Pansplist = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudsaledays = New System.Windows.Forms.NumericUpDown()
        Me.opthy_sale = New System.Windows.Forms.RadioButton()
        Me.nudenterdays = New System.Windows.Forms.NumericUpDown()
        Me.opthy_enter = New System.Windows.Forms.RadioButton()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbhylb = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkcreat = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btntalk = New System.Windows.Forms.Button()
        Me.btnsendmsg = New System.Windows.Forms.Button()
        Me.btnlooklsd = New System.Windows.Forms.Button()
        Me.btnlook_order = New System.Windows.Forms.Button()
        Me.Btnlookhy = New System.Windows.Forms.Button()
        Me.Btnhd_Find = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pansplist.SuspendLayout()
        CType(Me.nudsaledays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudenterdays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(640, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 11
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 161)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1077, 482)
        Me.DGV.TabIndex = 44
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(553, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 9
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Pansplist
        '
        Me.Pansplist.Controls.Add(Me.Label3)
        Me.Pansplist.Controls.Add(Me.nudsaledays)
        Me.Pansplist.Controls.Add(Me.opthy_sale)
        Me.Pansplist.Controls.Add(Me.nudenterdays)
        Me.Pansplist.Controls.Add(Me.opthy_enter)
        Me.Pansplist.Controls.Add(Me.DTPrq2)
        Me.Pansplist.Controls.Add(Me.DTPrq1)
        Me.Pansplist.Controls.Add(Me.Label2)
        Me.Pansplist.Controls.Add(Me.cmbhylb)
        Me.Pansplist.Controls.Add(Me.Label1)
        Me.Pansplist.Controls.Add(Me.chkcreat)
        Me.Pansplist.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pansplist.Location = New System.Drawing.Point(0, 44)
        Me.Pansplist.Name = "Pansplist"
        Me.Pansplist.Size = New System.Drawing.Size(1077, 117)
        Me.Pansplist.TabIndex = 46
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 12)
        Me.Label3.TabIndex = 698
        Me.Label3.Text = "（含：线下门店、线上商城）"
        '
        'nudsaledays
        '
        Me.nudsaledays.Location = New System.Drawing.Point(278, 57)
        Me.nudsaledays.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudsaledays.Name = "nudsaledays"
        Me.nudsaledays.Size = New System.Drawing.Size(78, 21)
        Me.nudsaledays.TabIndex = 697
        Me.nudsaledays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudsaledays.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'opthy_sale
        '
        Me.opthy_sale.AutoSize = True
        Me.opthy_sale.Location = New System.Drawing.Point(27, 60)
        Me.opthy_sale.Name = "opthy_sale"
        Me.opthy_sale.Size = New System.Drawing.Size(245, 16)
        Me.opthy_sale.TabIndex = 696
        Me.opthy_sale.Text = "统计指定天数内未消费的会员： （天数）"
        Me.opthy_sale.UseVisualStyleBackColor = True
        '
        'nudenterdays
        '
        Me.nudenterdays.Location = New System.Drawing.Point(278, 19)
        Me.nudenterdays.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudenterdays.Name = "nudenterdays"
        Me.nudenterdays.Size = New System.Drawing.Size(78, 21)
        Me.nudenterdays.TabIndex = 695
        Me.nudenterdays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudenterdays.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'opthy_enter
        '
        Me.opthy_enter.AutoSize = True
        Me.opthy_enter.Checked = True
        Me.opthy_enter.Location = New System.Drawing.Point(27, 22)
        Me.opthy_enter.Name = "opthy_enter"
        Me.opthy_enter.Size = New System.Drawing.Size(245, 16)
        Me.opthy_enter.TabIndex = 694
        Me.opthy_enter.TabStop = True
        Me.opthy_enter.Text = "统计指定天数内未登录的会员： （天数）"
        Me.opthy_enter.UseVisualStyleBackColor = True
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(781, 53)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq2.TabIndex = 691
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(565, 53)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq1.TabIndex = 690
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(735, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 693
        Me.Label2.Text = "终止:"
        '
        'cmbhylb
        '
        Me.cmbhylb.FormattingEnabled = True
        Me.cmbhylb.Location = New System.Drawing.Point(511, 18)
        Me.cmbhylb.Name = "cmbhylb"
        Me.cmbhylb.Size = New System.Drawing.Size(216, 20)
        Me.cmbhylb.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(436, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "会员类别："
        '
        'chkcreat
        '
        Me.chkcreat.AutoSize = True
        Me.chkcreat.Location = New System.Drawing.Point(438, 58)
        Me.chkcreat.Name = "chkcreat"
        Me.chkcreat.Size = New System.Drawing.Size(120, 16)
        Me.chkcreat.TabIndex = 0
        Me.chkcreat.Text = "建卡时间，起始："
        Me.chkcreat.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1077, 44)
        Me.Panel3.TabIndex = 45
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btntalk)
        Me.Panel2.Controls.Add(Me.btnsendmsg)
        Me.Panel2.Controls.Add(Me.btnlooklsd)
        Me.Panel2.Controls.Add(Me.btnlook_order)
        Me.Panel2.Controls.Add(Me.Btnlookhy)
        Me.Panel2.Controls.Add(Me.Btnhd_Find)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(1073, 40)
        Me.Panel2.TabIndex = 0
        '
        'btntalk
        '
        Me.btntalk.AutoSize = True
        Me.btntalk.Dock = System.Windows.Forms.DockStyle.Left
        Me.btntalk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntalk.Location = New System.Drawing.Point(478, 5)
        Me.btntalk.Name = "btntalk"
        Me.btntalk.Size = New System.Drawing.Size(75, 30)
        Me.btntalk.TabIndex = 13
        Me.btntalk.Text = "客服"
        Me.btntalk.UseVisualStyleBackColor = True
        '
        'btnsendmsg
        '
        Me.btnsendmsg.AutoSize = True
        Me.btnsendmsg.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsendmsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsendmsg.Location = New System.Drawing.Point(355, 5)
        Me.btnsendmsg.Name = "btnsendmsg"
        Me.btnsendmsg.Size = New System.Drawing.Size(123, 30)
        Me.btnsendmsg.TabIndex = 12
        Me.btnsendmsg.Text = "给会员发送活动消息"
        Me.btnsendmsg.UseVisualStyleBackColor = True
        '
        'btnlooklsd
        '
        Me.btnlooklsd.AutoSize = True
        Me.btnlooklsd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlooklsd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooklsd.Location = New System.Drawing.Point(244, 5)
        Me.btnlooklsd.Name = "btnlooklsd"
        Me.btnlooklsd.Size = New System.Drawing.Size(111, 30)
        Me.btnlooklsd.TabIndex = 14
        Me.btnlooklsd.Text = "查看零售记录"
        Me.btnlooklsd.UseVisualStyleBackColor = True
        '
        'btnlook_order
        '
        Me.btnlook_order.AutoSize = True
        Me.btnlook_order.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook_order.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlook_order.Location = New System.Drawing.Point(145, 5)
        Me.btnlook_order.Name = "btnlook_order"
        Me.btnlook_order.Size = New System.Drawing.Size(99, 30)
        Me.btnlook_order.TabIndex = 4
        Me.btnlook_order.Text = "查看商城订单"
        Me.btnlook_order.UseVisualStyleBackColor = True
        '
        'Btnlookhy
        '
        Me.Btnlookhy.AutoSize = True
        Me.Btnlookhy.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnlookhy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnlookhy.Location = New System.Drawing.Point(58, 5)
        Me.Btnlookhy.Name = "Btnlookhy"
        Me.Btnlookhy.Size = New System.Drawing.Size(87, 30)
        Me.Btnlookhy.TabIndex = 3
        Me.Btnlookhy.Text = "查看会员信息"
        Me.Btnlookhy.UseVisualStyleBackColor = True
        '
        'Btnhd_Find
        '
        Me.Btnhd_Find.AutoSize = True
        Me.Btnhd_Find.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnhd_Find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhd_Find.Location = New System.Drawing.Point(4, 5)
        Me.Btnhd_Find.Name = "Btnhd_Find"
        Me.Btnhd_Find.Size = New System.Drawing.Size(54, 30)
        Me.Btnhd_Find.TabIndex = 0
        Me.Btnhd_Find.Text = "刷新"
        Me.Btnhd_Find.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_hylogin_qk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1077, 643)
        Me.ControlBox = False
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pansplist)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx_hylogin_qk"
        Me.Text = "客户登录消费情况表"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pansplist.ResumeLayout(False)
        Me.Pansplist.PerformLayout()
        CType(Me.nudsaledays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudenterdays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Pansplist As System.Windows.Forms.Panel
    Friend WithEvents cmbhylb As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkcreat As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnlook_order As System.Windows.Forms.Button
    Friend WithEvents Btnlookhy As System.Windows.Forms.Button
    Friend WithEvents Btnhd_Find As System.Windows.Forms.Button
    Friend WithEvents nudenterdays As System.Windows.Forms.NumericUpDown
    Friend WithEvents opthy_enter As System.Windows.Forms.RadioButton
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudsaledays As System.Windows.Forms.NumericUpDown
    Friend WithEvents opthy_sale As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btntalk As System.Windows.Forms.Button
    Friend WithEvents btnsendmsg As System.Windows.Forms.Button
    Friend WithEvents btnlooklsd As System.Windows.Forms.Button
End Class
