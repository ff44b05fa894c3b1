<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoveORDel_DJ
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
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.chklsd = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkcrj = New System.Windows.Forms.CheckBox
        Me.chkfyzc = New System.Windows.Forms.CheckBox
        Me.chkqtsr = New System.Windows.Forms.CheckBox
        Me.chkkcby = New System.Windows.Forms.CheckBox
        Me.chkkcbs = New System.Windows.Forms.CheckBox
        Me.chkkczc = New System.Windows.Forms.CheckBox
        Me.chkkcpd = New System.Windows.Forms.CheckBox
        Me.chkjhd = New System.Windows.Forms.CheckBox
        Me.chkpfd = New System.Windows.Forms.CheckBox
        Me.btndel = New System.Windows.Forms.Button
        Me.btnmove = New System.Windows.Forms.Button
        Me.btnclose = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkzj = New System.Windows.Forms.CheckBox
        Me.chkdb = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.panselect = New System.Windows.Forms.Panel
        Me.btndellsbfb = New System.Windows.Forms.Button
        Me.nudbfb = New System.Windows.Forms.NumericUpDown
        Me.optbfb = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.nuddeljemax1 = New System.Windows.Forms.NumericUpDown
        Me.btndells_je_max = New System.Windows.Forms.Button
        Me.nuddeljemax2 = New System.Windows.Forms.NumericUpDown
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys
        Me.Uc_kh1 = New WindowsApplication1.Uc_kh
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.panselect.SuspendLayout()
        CType(Me.nudbfb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.nuddeljemax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuddeljemax2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(92, 20)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(210, 21)
        Me.DTPrq1.TabIndex = 0
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(92, 49)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(210, 21)
        Me.DTPrq2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 696
        Me.Label1.Text = "终止时间:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(25, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 695
        Me.Label29.Text = "起始时间:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(389, 35)
        Me.Panel1.TabIndex = 698
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(198, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "移出单据、删除单据"
        '
        'chklsd
        '
        Me.chklsd.AutoSize = True
        Me.chklsd.Checked = True
        Me.chklsd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chklsd.Location = New System.Drawing.Point(45, 112)
        Me.chklsd.Margin = New System.Windows.Forms.Padding(2)
        Me.chklsd.Name = "chklsd"
        Me.chklsd.Size = New System.Drawing.Size(60, 16)
        Me.chklsd.TabIndex = 2
        Me.chklsd.Text = "零售单"
        Me.chklsd.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 83)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 701
        Me.Label2.Text = "单据类型:"
        '
        'chkcrj
        '
        Me.chkcrj.AutoSize = True
        Me.chkcrj.Checked = True
        Me.chkcrj.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkcrj.Location = New System.Drawing.Point(45, 132)
        Me.chkcrj.Margin = New System.Windows.Forms.Padding(2)
        Me.chkcrj.Name = "chkcrj"
        Me.chkcrj.Size = New System.Drawing.Size(84, 16)
        Me.chkcrj.TabIndex = 3
        Me.chkcrj.Text = "出入金记录"
        Me.chkcrj.UseVisualStyleBackColor = True
        '
        'chkfyzc
        '
        Me.chkfyzc.AutoSize = True
        Me.chkfyzc.Checked = True
        Me.chkfyzc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkfyzc.Location = New System.Drawing.Point(45, 172)
        Me.chkfyzc.Margin = New System.Windows.Forms.Padding(2)
        Me.chkfyzc.Name = "chkfyzc"
        Me.chkfyzc.Size = New System.Drawing.Size(72, 16)
        Me.chkfyzc.TabIndex = 5
        Me.chkfyzc.Text = "费用支出"
        Me.chkfyzc.UseVisualStyleBackColor = True
        '
        'chkqtsr
        '
        Me.chkqtsr.AutoSize = True
        Me.chkqtsr.Checked = True
        Me.chkqtsr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkqtsr.Location = New System.Drawing.Point(45, 152)
        Me.chkqtsr.Margin = New System.Windows.Forms.Padding(2)
        Me.chkqtsr.Name = "chkqtsr"
        Me.chkqtsr.Size = New System.Drawing.Size(72, 16)
        Me.chkqtsr.TabIndex = 4
        Me.chkqtsr.Text = "其它收入"
        Me.chkqtsr.UseVisualStyleBackColor = True
        '
        'chkkcby
        '
        Me.chkkcby.AutoSize = True
        Me.chkkcby.Checked = True
        Me.chkkcby.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkkcby.Location = New System.Drawing.Point(205, 172)
        Me.chkkcby.Margin = New System.Windows.Forms.Padding(2)
        Me.chkkcby.Name = "chkkcby"
        Me.chkkcby.Size = New System.Drawing.Size(84, 16)
        Me.chkkcby.TabIndex = 9
        Me.chkkcby.Text = "库存报溢单"
        Me.chkkcby.UseVisualStyleBackColor = True
        '
        'chkkcbs
        '
        Me.chkkcbs.AutoSize = True
        Me.chkkcbs.Checked = True
        Me.chkkcbs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkkcbs.Location = New System.Drawing.Point(205, 152)
        Me.chkkcbs.Margin = New System.Windows.Forms.Padding(2)
        Me.chkkcbs.Name = "chkkcbs"
        Me.chkkcbs.Size = New System.Drawing.Size(84, 16)
        Me.chkkcbs.TabIndex = 8
        Me.chkkcbs.Text = "库存报损单"
        Me.chkkcbs.UseVisualStyleBackColor = True
        '
        'chkkczc
        '
        Me.chkkczc.AutoSize = True
        Me.chkkczc.Checked = True
        Me.chkkczc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkkczc.Location = New System.Drawing.Point(205, 132)
        Me.chkkczc.Margin = New System.Windows.Forms.Padding(2)
        Me.chkkczc.Name = "chkkczc"
        Me.chkkczc.Size = New System.Drawing.Size(84, 16)
        Me.chkkczc.TabIndex = 7
        Me.chkkczc.Text = "库存转仓单"
        Me.chkkczc.UseVisualStyleBackColor = True
        '
        'chkkcpd
        '
        Me.chkkcpd.AutoSize = True
        Me.chkkcpd.Checked = True
        Me.chkkcpd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkkcpd.Location = New System.Drawing.Point(205, 112)
        Me.chkkcpd.Margin = New System.Windows.Forms.Padding(2)
        Me.chkkcpd.Name = "chkkcpd"
        Me.chkkcpd.Size = New System.Drawing.Size(84, 16)
        Me.chkkcpd.TabIndex = 6
        Me.chkkcpd.Text = "库存盘点单"
        Me.chkkcpd.UseVisualStyleBackColor = True
        '
        'chkjhd
        '
        Me.chkjhd.AutoSize = True
        Me.chkjhd.Checked = True
        Me.chkjhd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkjhd.Location = New System.Drawing.Point(45, 297)
        Me.chkjhd.Margin = New System.Windows.Forms.Padding(2)
        Me.chkjhd.Name = "chkjhd"
        Me.chkjhd.Size = New System.Drawing.Size(84, 16)
        Me.chkjhd.TabIndex = 13
        Me.chkjhd.Text = "采购进货单"
        Me.chkjhd.UseVisualStyleBackColor = True
        '
        'chkpfd
        '
        Me.chkpfd.AutoSize = True
        Me.chkpfd.Checked = True
        Me.chkpfd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkpfd.Location = New System.Drawing.Point(45, 225)
        Me.chkpfd.Margin = New System.Windows.Forms.Padding(2)
        Me.chkpfd.Name = "chkpfd"
        Me.chkpfd.Size = New System.Drawing.Size(84, 16)
        Me.chkpfd.TabIndex = 11
        Me.chkpfd.Text = "批发销售单"
        Me.chkpfd.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.Location = New System.Drawing.Point(70, 13)
        Me.btndel.Margin = New System.Windows.Forms.Padding(2)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(74, 33)
        Me.btndel.TabIndex = 1
        Me.btndel.Text = "&D 删除"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'btnmove
        '
        Me.btnmove.Location = New System.Drawing.Point(148, 13)
        Me.btnmove.Margin = New System.Windows.Forms.Padding(2)
        Me.btnmove.Name = "btnmove"
        Me.btnmove.Size = New System.Drawing.Size(74, 33)
        Me.btnmove.TabIndex = 2
        Me.btnmove.Text = "&M 移出"
        Me.btnmove.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(226, 13)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(74, 33)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkzj)
        Me.Panel2.Controls.Add(Me.Uc_Gys1)
        Me.Panel2.Controls.Add(Me.Uc_kh1)
        Me.Panel2.Controls.Add(Me.chkdb)
        Me.Panel2.Controls.Add(Me.chkjhd)
        Me.Panel2.Controls.Add(Me.chkpfd)
        Me.Panel2.Controls.Add(Me.chkkcby)
        Me.Panel2.Controls.Add(Me.chkkcbs)
        Me.Panel2.Controls.Add(Me.chkkczc)
        Me.Panel2.Controls.Add(Me.chkkcpd)
        Me.Panel2.Controls.Add(Me.chkfyzc)
        Me.Panel2.Controls.Add(Me.chkqtsr)
        Me.Panel2.Controls.Add(Me.chkcrj)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.chklsd)
        Me.Panel2.Controls.Add(Me.DTPrq1)
        Me.Panel2.Controls.Add(Me.DTPrq2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Location = New System.Drawing.Point(14, 7)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(359, 363)
        Me.Panel2.TabIndex = 0
        '
        'chkzj
        '
        Me.chkzj.AutoSize = True
        Me.chkzj.Checked = True
        Me.chkzj.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkzj.Location = New System.Drawing.Point(45, 192)
        Me.chkzj.Margin = New System.Windows.Forms.Padding(2)
        Me.chkzj.Name = "chkzj"
        Me.chkzj.Size = New System.Drawing.Size(132, 16)
        Me.chkzj.TabIndex = 702
        Me.chkzj.Text = "租借记录(归还日期)"
        Me.chkzj.UseVisualStyleBackColor = True
        '
        'chkdb
        '
        Me.chkdb.AutoSize = True
        Me.chkdb.Checked = True
        Me.chkdb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkdb.Location = New System.Drawing.Point(205, 192)
        Me.chkdb.Margin = New System.Windows.Forms.Padding(2)
        Me.chkdb.Name = "chkdb"
        Me.chkdb.Size = New System.Drawing.Size(60, 16)
        Me.chkdb.TabIndex = 10
        Me.chkdb.Text = "调拨单"
        Me.chkdb.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(389, 387)
        Me.Panel3.TabIndex = 699
        '
        'panselect
        '
        Me.panselect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panselect.Controls.Add(Me.nuddeljemax2)
        Me.panselect.Controls.Add(Me.btndells_je_max)
        Me.panselect.Controls.Add(Me.nuddeljemax1)
        Me.panselect.Controls.Add(Me.Label3)
        Me.panselect.Controls.Add(Me.btndellsbfb)
        Me.panselect.Controls.Add(Me.nudbfb)
        Me.panselect.Controls.Add(Me.optbfb)
        Me.panselect.Location = New System.Drawing.Point(0, 486)
        Me.panselect.Name = "panselect"
        Me.panselect.Size = New System.Drawing.Size(377, 145)
        Me.panselect.TabIndex = 701
        Me.panselect.Visible = False
        '
        'btndellsbfb
        '
        Me.btndellsbfb.Location = New System.Drawing.Point(118, 41)
        Me.btndellsbfb.Margin = New System.Windows.Forms.Padding(2)
        Me.btndellsbfb.Name = "btndellsbfb"
        Me.btndellsbfb.Size = New System.Drawing.Size(254, 33)
        Me.btndellsbfb.TabIndex = 706
        Me.btndellsbfb.Text = " 删除零售和出入金每天前多少笔交易记录"
        Me.btndellsbfb.UseVisualStyleBackColor = True
        '
        'nudbfb
        '
        Me.nudbfb.Location = New System.Drawing.Point(31, 25)
        Me.nudbfb.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudbfb.Name = "nudbfb"
        Me.nudbfb.Size = New System.Drawing.Size(58, 21)
        Me.nudbfb.TabIndex = 705
        Me.nudbfb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudbfb.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'optbfb
        '
        Me.optbfb.AutoSize = True
        Me.optbfb.Location = New System.Drawing.Point(13, 3)
        Me.optbfb.Name = "optbfb"
        Me.optbfb.Size = New System.Drawing.Size(401, 16)
        Me.optbfb.TabIndex = 704
        Me.optbfb.TabStop = True
        Me.optbfb.Text = "每天单据交易笔数的百分比(计算出单据数,再删除每日的前多少张单据)"
        Me.optbfb.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnclose)
        Me.Panel6.Controls.Add(Me.btnmove)
        Me.Panel6.Controls.Add(Me.btndel)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 422)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(389, 58)
        Me.Panel6.TabIndex = 702
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 12)
        Me.Label3.TabIndex = 707
        Me.Label3.Text = "删除单据合计金额在此范围内的单据:"
        '
        'nuddeljemax1
        '
        Me.nuddeljemax1.Location = New System.Drawing.Point(221, 82)
        Me.nuddeljemax1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nuddeljemax1.Name = "nuddeljemax1"
        Me.nuddeljemax1.Size = New System.Drawing.Size(58, 21)
        Me.nuddeljemax1.TabIndex = 708
        Me.nuddeljemax1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nuddeljemax1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'btndells_je_max
        '
        Me.btndells_je_max.Location = New System.Drawing.Point(118, 108)
        Me.btndells_je_max.Margin = New System.Windows.Forms.Padding(2)
        Me.btndells_je_max.Name = "btndells_je_max"
        Me.btndells_je_max.Size = New System.Drawing.Size(254, 33)
        Me.btndells_je_max.TabIndex = 709
        Me.btndells_je_max.Text = "删除单据合计金额大于此值的单据"
        Me.btndells_je_max.UseVisualStyleBackColor = True
        '
        'nuddeljemax2
        '
        Me.nuddeljemax2.Location = New System.Drawing.Point(296, 82)
        Me.nuddeljemax2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nuddeljemax2.Name = "nuddeljemax2"
        Me.nuddeljemax2.Size = New System.Drawing.Size(58, 21)
        Me.nuddeljemax2.TabIndex = 710
        Me.nuddeljemax2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nuddeljemax2.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(40, 322)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(270, 26)
        Me.Uc_Gys1.TabIndex = 14
        '
        'Uc_kh1
        '
        Me.Uc_kh1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_kh1.Location = New System.Drawing.Point(37, 247)
        Me.Uc_kh1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_kh1.Name = "Uc_kh1"
        Me.Uc_kh1.Size = New System.Drawing.Size(273, 24)
        Me.Uc_kh1.TabIndex = 12
        '
        'frmMoveORDel_DJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(389, 490)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.panselect)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMoveORDel_DJ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "移出单据、删除单据"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.panselect.ResumeLayout(False)
        Me.panselect.PerformLayout()
        CType(Me.nudbfb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.nuddeljemax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuddeljemax2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents chklsd As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkcrj As System.Windows.Forms.CheckBox
    Friend WithEvents chkfyzc As System.Windows.Forms.CheckBox
    Friend WithEvents chkqtsr As System.Windows.Forms.CheckBox
    Friend WithEvents chkkcby As System.Windows.Forms.CheckBox
    Friend WithEvents chkkcbs As System.Windows.Forms.CheckBox
    Friend WithEvents chkkczc As System.Windows.Forms.CheckBox
    Friend WithEvents chkkcpd As System.Windows.Forms.CheckBox
    Friend WithEvents chkjhd As System.Windows.Forms.CheckBox
    Friend WithEvents chkpfd As System.Windows.Forms.CheckBox
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents btnmove As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkdb As System.Windows.Forms.CheckBox
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
    Friend WithEvents Uc_kh1 As WindowsApplication1.Uc_kh
    Friend WithEvents chkzj As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents panselect As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents nudbfb As System.Windows.Forms.NumericUpDown
    Friend WithEvents optbfb As System.Windows.Forms.RadioButton
    Friend WithEvents btndellsbfb As System.Windows.Forms.Button
    Friend WithEvents btndells_je_max As System.Windows.Forms.Button
    Friend WithEvents nuddeljemax1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nuddeljemax2 As System.Windows.Forms.NumericUpDown

End Class
