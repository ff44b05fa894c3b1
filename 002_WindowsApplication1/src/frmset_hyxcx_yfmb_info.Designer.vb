<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_yfmb_info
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
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.nudpsmoney_ddje2 = New System.Windows.Forms.NumericUpDown
        Me.nudpsmoney_psje1 = New System.Windows.Forms.NumericUpDown
        Me.nudpsmoney_ddje1 = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.btnadd = New System.Windows.Forms.Button
        Me.btnchg = New System.Windows.Forms.Button
        Me.btndel = New System.Windows.Forms.Button
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudpsmoney_ddje2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudpsmoney_psje1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudpsmoney_ddje1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Location = New System.Drawing.Point(34, 280)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(744, 220)
        Me.DGV.TabIndex = 48
        '
        'nudpsmoney_ddje2
        '
        Me.nudpsmoney_ddje2.DecimalPlaces = 2
        Me.nudpsmoney_ddje2.Location = New System.Drawing.Point(189, 93)
        Me.nudpsmoney_ddje2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudpsmoney_ddje2.Name = "nudpsmoney_ddje2"
        Me.nudpsmoney_ddje2.Size = New System.Drawing.Size(77, 21)
        Me.nudpsmoney_ddje2.TabIndex = 677
        Me.nudpsmoney_ddje2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudpsmoney_psje1
        '
        Me.nudpsmoney_psje1.DecimalPlaces = 2
        Me.nudpsmoney_psje1.Location = New System.Drawing.Point(323, 93)
        Me.nudpsmoney_psje1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudpsmoney_psje1.Name = "nudpsmoney_psje1"
        Me.nudpsmoney_psje1.Size = New System.Drawing.Size(77, 21)
        Me.nudpsmoney_psje1.TabIndex = 675
        Me.nudpsmoney_psje1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudpsmoney_ddje1
        '
        Me.nudpsmoney_ddje1.Location = New System.Drawing.Point(69, 93)
        Me.nudpsmoney_ddje1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudpsmoney_ddje1.Name = "nudpsmoney_ddje1"
        Me.nudpsmoney_ddje1.Size = New System.Drawing.Size(77, 21)
        Me.nudpsmoney_ddje1.TabIndex = 674
        Me.nudpsmoney_ddje1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudpsmoney_ddje1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(67, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(185, 12)
        Me.Label15.TabIndex = 673
        Me.Label15.Text = "订单的商品数量      订单的金额"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(429, 12)
        Me.Label19.TabIndex = 672
        Me.Label19.Text = "默认运费(当订单的数量小于要求或是金额小于要求值,则收取相应的运费)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(321, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 680
        Me.Label2.Text = "运费"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Location = New System.Drawing.Point(189, 125)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(77, 21)
        Me.NumericUpDown1.TabIndex = 684
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 2
        Me.NumericUpDown2.Location = New System.Drawing.Point(323, 125)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(77, 21)
        Me.NumericUpDown2.TabIndex = 683
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(69, 125)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(77, 21)
        Me.NumericUpDown3.TabIndex = 682
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.DecimalPlaces = 2
        Me.NumericUpDown4.Location = New System.Drawing.Point(189, 157)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(77, 21)
        Me.NumericUpDown4.TabIndex = 687
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.DecimalPlaces = 2
        Me.NumericUpDown5.Location = New System.Drawing.Point(323, 157)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(77, 21)
        Me.NumericUpDown5.TabIndex = 686
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(69, 157)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(77, 21)
        Me.NumericUpDown6.TabIndex = 685
        Me.NumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(34, 210)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(96, 16)
        Me.CheckBox1.TabIndex = 688
        Me.CheckBox1.Text = "指定包邮区域"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.Location = New System.Drawing.Point(34, 236)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(72, 38)
        Me.btnadd.TabIndex = 689
        Me.btnadd.Text = "增加"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btnchg
        '
        Me.btnchg.Location = New System.Drawing.Point(112, 236)
        Me.btnchg.Name = "btnchg"
        Me.btnchg.Size = New System.Drawing.Size(72, 38)
        Me.btnchg.TabIndex = 690
        Me.btnchg.Text = "更改"
        Me.btnchg.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.Location = New System.Drawing.Point(189, 236)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(72, 38)
        Me.btndel.TabIndex = 691
        Me.btndel.Text = "删除"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_yfmb_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 558)
        Me.Controls.Add(Me.btndel)
        Me.Controls.Add(Me.btnchg)
        Me.Controls.Add(Me.btnadd)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.NumericUpDown4)
        Me.Controls.Add(Me.NumericUpDown5)
        Me.Controls.Add(Me.NumericUpDown6)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.NumericUpDown3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nudpsmoney_ddje2)
        Me.Controls.Add(Me.nudpsmoney_psje1)
        Me.Controls.Add(Me.nudpsmoney_ddje1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.DGV)
        Me.Name = "frmset_hyxcx_yfmb_info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "运费模板"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudpsmoney_ddje2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudpsmoney_psje1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudpsmoney_ddje1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents nudpsmoney_ddje2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudpsmoney_psje1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudpsmoney_ddje1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btnchg As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
End Class
