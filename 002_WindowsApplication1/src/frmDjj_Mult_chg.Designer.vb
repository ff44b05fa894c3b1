<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDjj_Mult_chg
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtmc = New System.Windows.Forms.TextBox()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NUDje = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUDzdxfje = New System.Windows.Forms.NumericUpDown()
        Me.cmbsyfs = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DTPyxq_rq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPyxq_rq1 = New System.Windows.Forms.DateTimePicker()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.cmbzt = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkonlyhy = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnchg_mc = New System.Windows.Forms.Button()
        Me.btnchg_je = New System.Windows.Forms.Button()
        Me.btnchg_yxq = New System.Windows.Forms.Button()
        Me.btnchg_syfs = New System.Windows.Forms.Button()
        Me.btnchg_zdxfje = New System.Windows.Forms.Button()
        Me.btnchg_zt = New System.Windows.Forms.Button()
        Me.btnchg_hykh = New System.Windows.Forms.Button()
        Me.btnchg_onlyhy = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbjhm_Num = New System.Windows.Forms.Label()
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(143, 123)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 759
        Me.Label5.Text = "券名称:"
        '
        'txtmc
        '
        Me.txtmc.Location = New System.Drawing.Point(217, 113)
        Me.txtmc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(124, 25)
        Me.txtmc.TabIndex = 736
        '
        'txthykh
        '
        Me.txthykh.Location = New System.Drawing.Point(215, 437)
        Me.txthykh.Margin = New System.Windows.Forms.Padding(4)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(122, 25)
        Me.txthykh.TabIndex = 746
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(51, 448)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 15)
        Me.Label1.TabIndex = 758
        Me.Label1.Text = "指定使用的会员卡号:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(143, 175)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 15)
        Me.Label9.TabIndex = 757
        Me.Label9.Text = "券金额:"
        '
        'NUDje
        '
        Me.NUDje.DecimalPlaces = 2
        Me.NUDje.Location = New System.Drawing.Point(217, 165)
        Me.NUDje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDje.Name = "NUDje"
        Me.NUDje.Size = New System.Drawing.Size(122, 25)
        Me.NUDje.TabIndex = 740
        Me.NUDje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDje.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 333)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(180, 15)
        Me.Label8.TabIndex = 756
        Me.Label8.Text = "使用券要求最低消费金额:"
        '
        'NUDzdxfje
        '
        Me.NUDzdxfje.DecimalPlaces = 2
        Me.NUDzdxfje.Location = New System.Drawing.Point(217, 323)
        Me.NUDzdxfje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDzdxfje.Name = "NUDzdxfje"
        Me.NUDzdxfje.Size = New System.Drawing.Size(122, 25)
        Me.NUDzdxfje.TabIndex = 744
        Me.NUDzdxfje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NUDzdxfje.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmbsyfs
        '
        Me.cmbsyfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsyfs.FormattingEnabled = True
        Me.cmbsyfs.Location = New System.Drawing.Point(217, 267)
        Me.cmbsyfs.Name = "cmbsyfs"
        Me.cmbsyfs.Size = New System.Drawing.Size(124, 23)
        Me.cmbsyfs.TabIndex = 743
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(128, 275)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 15)
        Me.Label7.TabIndex = 755
        Me.Label7.Text = "使用方式:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(143, 226)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 754
        Me.Label6.Text = "有效期:"
        '
        'DTPyxq_rq2
        '
        Me.DTPyxq_rq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq2.Location = New System.Drawing.Point(443, 217)
        Me.DTPyxq_rq2.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPyxq_rq2.Name = "DTPyxq_rq2"
        Me.DTPyxq_rq2.Size = New System.Drawing.Size(206, 25)
        Me.DTPyxq_rq2.TabIndex = 742
        '
        'DTPyxq_rq1
        '
        Me.DTPyxq_rq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPyxq_rq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyxq_rq1.Location = New System.Drawing.Point(217, 217)
        Me.DTPyxq_rq1.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPyxq_rq1.Name = "DTPyxq_rq1"
        Me.DTPyxq_rq1.Size = New System.Drawing.Size(206, 25)
        Me.DTPyxq_rq1.TabIndex = 741
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(16, 15)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(194, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "批量更改代金券"
        '
        'cmbzt
        '
        Me.cmbzt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbzt.FormattingEnabled = True
        Me.cmbzt.Location = New System.Drawing.Point(217, 380)
        Me.cmbzt.Name = "cmbzt"
        Me.cmbzt.Size = New System.Drawing.Size(124, 23)
        Me.cmbzt.TabIndex = 745
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(158, 388)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(45, 15)
        Me.Label39.TabIndex = 751
        Me.Label39.Text = "状态:"
        '
        'chkonlyhy
        '
        Me.chkonlyhy.AutoSize = True
        Me.chkonlyhy.Location = New System.Drawing.Point(217, 496)
        Me.chkonlyhy.Margin = New System.Windows.Forms.Padding(4)
        Me.chkonlyhy.Name = "chkonlyhy"
        Me.chkonlyhy.Size = New System.Drawing.Size(119, 19)
        Me.chkonlyhy.TabIndex = 747
        Me.chkonlyhy.Text = "仅限会员使用"
        Me.chkonlyhy.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(819, 52)
        Me.Panel5.TabIndex = 750
        '
        'btnchg_mc
        '
        Me.btnchg_mc.Location = New System.Drawing.Point(379, 105)
        Me.btnchg_mc.Name = "btnchg_mc"
        Me.btnchg_mc.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_mc.TabIndex = 760
        Me.btnchg_mc.Text = "更改"
        Me.btnchg_mc.UseVisualStyleBackColor = True
        '
        'btnchg_je
        '
        Me.btnchg_je.Location = New System.Drawing.Point(379, 156)
        Me.btnchg_je.Name = "btnchg_je"
        Me.btnchg_je.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_je.TabIndex = 761
        Me.btnchg_je.Text = "更改"
        Me.btnchg_je.UseVisualStyleBackColor = True
        '
        'btnchg_yxq
        '
        Me.btnchg_yxq.Location = New System.Drawing.Point(673, 209)
        Me.btnchg_yxq.Name = "btnchg_yxq"
        Me.btnchg_yxq.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_yxq.TabIndex = 762
        Me.btnchg_yxq.Text = "更改"
        Me.btnchg_yxq.UseVisualStyleBackColor = True
        '
        'btnchg_syfs
        '
        Me.btnchg_syfs.Location = New System.Drawing.Point(379, 259)
        Me.btnchg_syfs.Name = "btnchg_syfs"
        Me.btnchg_syfs.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_syfs.TabIndex = 763
        Me.btnchg_syfs.Text = "更改"
        Me.btnchg_syfs.UseVisualStyleBackColor = True
        '
        'btnchg_zdxfje
        '
        Me.btnchg_zdxfje.Location = New System.Drawing.Point(379, 314)
        Me.btnchg_zdxfje.Name = "btnchg_zdxfje"
        Me.btnchg_zdxfje.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_zdxfje.TabIndex = 764
        Me.btnchg_zdxfje.Text = "更改"
        Me.btnchg_zdxfje.UseVisualStyleBackColor = True
        '
        'btnchg_zt
        '
        Me.btnchg_zt.Location = New System.Drawing.Point(379, 372)
        Me.btnchg_zt.Name = "btnchg_zt"
        Me.btnchg_zt.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_zt.TabIndex = 765
        Me.btnchg_zt.Text = "更改"
        Me.btnchg_zt.UseVisualStyleBackColor = True
        '
        'btnchg_hykh
        '
        Me.btnchg_hykh.Location = New System.Drawing.Point(379, 429)
        Me.btnchg_hykh.Name = "btnchg_hykh"
        Me.btnchg_hykh.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_hykh.TabIndex = 766
        Me.btnchg_hykh.Text = "更改"
        Me.btnchg_hykh.UseVisualStyleBackColor = True
        '
        'btnchg_onlyhy
        '
        Me.btnchg_onlyhy.Location = New System.Drawing.Point(381, 486)
        Me.btnchg_onlyhy.Name = "btnchg_onlyhy"
        Me.btnchg_onlyhy.Size = New System.Drawing.Size(99, 37)
        Me.btnchg_onlyhy.TabIndex = 767
        Me.btnchg_onlyhy.Text = "更改"
        Me.btnchg_onlyhy.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(143, 65)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 15)
        Me.Label2.TabIndex = 768
        Me.Label2.Text = "当前选中修改的券数量:"
        '
        'lbjhm_Num
        '
        Me.lbjhm_Num.AutoSize = True
        Me.lbjhm_Num.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjhm_Num.Location = New System.Drawing.Point(323, 65)
        Me.lbjhm_Num.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbjhm_Num.Name = "lbjhm_Num"
        Me.lbjhm_Num.Size = New System.Drawing.Size(50, 15)
        Me.lbjhm_Num.TabIndex = 769
        Me.lbjhm_Num.Text = "82 个"
        '
        'frmDjj_Mult_chg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(819, 569)
        Me.Controls.Add(Me.lbjhm_Num)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnchg_onlyhy)
        Me.Controls.Add(Me.btnchg_hykh)
        Me.Controls.Add(Me.btnchg_zt)
        Me.Controls.Add(Me.btnchg_zdxfje)
        Me.Controls.Add(Me.btnchg_syfs)
        Me.Controls.Add(Me.btnchg_yxq)
        Me.Controls.Add(Me.btnchg_je)
        Me.Controls.Add(Me.btnchg_mc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtmc)
        Me.Controls.Add(Me.txthykh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NUDje)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NUDzdxfje)
        Me.Controls.Add(Me.cmbsyfs)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DTPyxq_rq2)
        Me.Controls.Add(Me.DTPyxq_rq1)
        Me.Controls.Add(Me.cmbzt)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.chkonlyhy)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDjj_Mult_chg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量更改代金券"
        CType(Me.NUDje, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDzdxfje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NUDje As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NUDzdxfje As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbsyfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DTPyxq_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPyxq_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents cmbzt As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkonlyhy As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnchg_mc As System.Windows.Forms.Button
    Friend WithEvents btnchg_je As System.Windows.Forms.Button
    Friend WithEvents btnchg_yxq As System.Windows.Forms.Button
    Friend WithEvents btnchg_syfs As System.Windows.Forms.Button
    Friend WithEvents btnchg_zdxfje As System.Windows.Forms.Button
    Friend WithEvents btnchg_zt As System.Windows.Forms.Button
    Friend WithEvents btnchg_hykh As System.Windows.Forms.Button
    Friend WithEvents btnchg_onlyhy As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbjhm_Num As System.Windows.Forms.Label
End Class
