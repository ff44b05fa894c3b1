<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_ptsp_edit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudctrs = New System.Windows.Forms.NumericUpDown()
        Me.nudctsx = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudmaxbuynum = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnchg_baoyou = New System.Windows.Forms.Button()
        Me.chkbaoyou = New System.Windows.Forms.CheckBox()
        Me.DTPstart_rqsj = New System.Windows.Forms.DateTimePicker()
        Me.dtpend_rqsj = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudzk = New System.Windows.Forms.NumericUpDown()
        Me.nudzhj = New System.Windows.Forms.NumericUpDown()
        Me.btnchg_zhj = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnchg_zk = New System.Windows.Forms.Button()
        CType(Me.nudctrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudctsx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudmaxbuynum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudzk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudzhj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(71, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "成团人数："
        '
        'nudctrs
        '
        Me.nudctrs.Location = New System.Drawing.Point(142, 128)
        Me.nudctrs.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudctrs.Name = "nudctrs"
        Me.nudctrs.Size = New System.Drawing.Size(71, 21)
        Me.nudctrs.TabIndex = 8
        Me.nudctrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudctrs.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudctsx
        '
        Me.nudctsx.Location = New System.Drawing.Point(142, 180)
        Me.nudctsx.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudctsx.Name = "nudctsx"
        Me.nudctsx.Size = New System.Drawing.Size(71, 21)
        Me.nudctsx.TabIndex = 10
        Me.nudctsx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudctsx.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(71, 189)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "成团时效："
        '
        'nudmaxbuynum
        '
        Me.nudmaxbuynum.Location = New System.Drawing.Point(142, 232)
        Me.nudmaxbuynum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudmaxbuynum.Name = "nudmaxbuynum"
        Me.nudmaxbuynum.Size = New System.Drawing.Size(71, 21)
        Me.nudmaxbuynum.TabIndex = 12
        Me.nudmaxbuynum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudmaxbuynum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 241)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "每人最多可购买数："
        '
        'btnchg_baoyou
        '
        Me.btnchg_baoyou.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnchg_baoyou.Location = New System.Drawing.Point(225, 278)
        Me.btnchg_baoyou.Name = "btnchg_baoyou"
        Me.btnchg_baoyou.Size = New System.Drawing.Size(87, 42)
        Me.btnchg_baoyou.TabIndex = 15
        Me.btnchg_baoyou.Text = "更改"
        Me.btnchg_baoyou.UseVisualStyleBackColor = True
        '
        'chkbaoyou
        '
        Me.chkbaoyou.AutoSize = True
        Me.chkbaoyou.Location = New System.Drawing.Point(250, 129)
        Me.chkbaoyou.Name = "chkbaoyou"
        Me.chkbaoyou.Size = New System.Drawing.Size(48, 16)
        Me.chkbaoyou.TabIndex = 14
        Me.chkbaoyou.Text = "包邮"
        Me.chkbaoyou.UseVisualStyleBackColor = True
        Me.chkbaoyou.Visible = False
        '
        'DTPstart_rqsj
        '
        Me.DTPstart_rqsj.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPstart_rqsj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPstart_rqsj.Location = New System.Drawing.Point(142, 24)
        Me.DTPstart_rqsj.Name = "DTPstart_rqsj"
        Me.DTPstart_rqsj.Size = New System.Drawing.Size(170, 21)
        Me.DTPstart_rqsj.TabIndex = 4
        '
        'dtpend_rqsj
        '
        Me.dtpend_rqsj.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpend_rqsj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpend_rqsj.Location = New System.Drawing.Point(142, 76)
        Me.dtpend_rqsj.Name = "dtpend_rqsj"
        Me.dtpend_rqsj.Size = New System.Drawing.Size(170, 21)
        Me.dtpend_rqsj.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 12)
        Me.Label4.TabIndex = 664
        Me.Label4.Text = "拼团活动终止日期："
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(23, 30)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(113, 12)
        Me.Label29.TabIndex = 663
        Me.Label29.Text = "拼团活动起始日期："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(72, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 668
        Me.Label5.Text = "拼团折扣："
        '
        'nudzk
        '
        Me.nudzk.DecimalPlaces = 4
        Me.nudzk.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudzk.Location = New System.Drawing.Point(143, 20)
        Me.nudzk.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudzk.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudzk.Name = "nudzk"
        Me.nudzk.Size = New System.Drawing.Size(71, 21)
        Me.nudzk.TabIndex = 0
        Me.nudzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudzk.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudzhj
        '
        Me.nudzhj.DecimalPlaces = 2
        Me.nudzhj.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudzhj.Location = New System.Drawing.Point(142, 24)
        Me.nudzhj.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudzhj.Name = "nudzhj"
        Me.nudzhj.Size = New System.Drawing.Size(71, 21)
        Me.nudzhj.TabIndex = 2
        Me.nudzhj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnchg_zhj
        '
        Me.btnchg_zhj.Location = New System.Drawing.Point(225, 17)
        Me.btnchg_zhj.Name = "btnchg_zhj"
        Me.btnchg_zhj.Size = New System.Drawing.Size(87, 35)
        Me.btnchg_zhj.TabIndex = 3
        Me.btnchg_zhj.Text = "更改"
        Me.btnchg_zhj.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 671
        Me.Label6.Text = "拼团折后价："
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.nudzhj)
        Me.Panel1.Controls.Add(Me.btnchg_zhj)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(15, 102)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 73)
        Me.Panel1.TabIndex = 672
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DTPstart_rqsj)
        Me.Panel2.Controls.Add(Me.dtpend_rqsj)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.chkbaoyou)
        Me.Panel2.Controls.Add(Me.btnchg_baoyou)
        Me.Panel2.Controls.Add(Me.nudmaxbuynum)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.nudctsx)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.nudctrs)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(16, 193)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(433, 336)
        Me.Panel2.TabIndex = 673
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnchg_zk)
        Me.Panel3.Controls.Add(Me.nudzk)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(16, 13)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(432, 74)
        Me.Panel3.TabIndex = 674
        '
        'btnchg_zk
        '
        Me.btnchg_zk.Location = New System.Drawing.Point(225, 13)
        Me.btnchg_zk.Name = "btnchg_zk"
        Me.btnchg_zk.Size = New System.Drawing.Size(87, 35)
        Me.btnchg_zk.TabIndex = 669
        Me.btnchg_zk.Text = "更改"
        Me.btnchg_zk.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_ptsp_edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 543)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmset_hyxcx_ptsp_edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "修改拼团参数"
        CType(Me.nudctrs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudctsx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudmaxbuynum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudzk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudzhj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudctrs As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudctsx As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudmaxbuynum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnchg_baoyou As System.Windows.Forms.Button
    Friend WithEvents chkbaoyou As System.Windows.Forms.CheckBox
    Friend WithEvents DTPstart_rqsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpend_rqsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudzk As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudzhj As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnchg_zhj As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnchg_zk As System.Windows.Forms.Button
End Class
