<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_DPZK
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmqt_DPZK))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbsl = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnok = New System.Windows.Forms.Button
        Me.btncancel = New System.Windows.Forms.Button
        Me.lblowdj = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.nuddj = New System.Windows.Forms.NumericUpDown
        Me.nudzk = New System.Windows.Forms.NumericUpDown
        Me.nudje = New System.Windows.Forms.NumericUpDown
        Me.lblowzk = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnchgdj = New System.Windows.Forms.Button
        Me.btnje = New System.Windows.Forms.Button
        Me.btnzk = New System.Windows.Forms.Button
        CType(Me.nuddj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudzk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudje, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 38)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "数量:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(57, 125)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "折扣:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(57, 89)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "单价:"
        '
        'lbsl
        '
        Me.lbsl.AutoSize = True
        Me.lbsl.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsl.Location = New System.Drawing.Point(136, 38)
        Me.lbsl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbsl.Name = "lbsl"
        Me.lbsl.Size = New System.Drawing.Size(71, 16)
        Me.lbsl.TabIndex = 8
        Me.lbsl.Text = "1234.56"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(20, 63)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 2)
        Me.Panel1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(238, 89)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "元"
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Location = New System.Drawing.Point(62, 195)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(86, 46)
        Me.btnok.TabIndex = 2
        Me.btnok.Text = "F2 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Location = New System.Drawing.Point(162, 195)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(86, 46)
        Me.btncancel.TabIndex = 3
        Me.btncancel.Text = "F5 取消"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'lblowdj
        '
        Me.lblowdj.AutoSize = True
        Me.lblowdj.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblowdj.Location = New System.Drawing.Point(200, 284)
        Me.lblowdj.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblowdj.Name = "lblowdj"
        Me.lblowdj.Size = New System.Drawing.Size(71, 16)
        Me.lblowdj.TabIndex = 12
        Me.lblowdj.Text = "1234.56"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(38, 284)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "最低允许销售的金额:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(238, 160)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "元"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(57, 160)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "金额:"
        '
        'nuddj
        '
        Me.nuddj.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nuddj.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nuddj.Location = New System.Drawing.Point(121, 81)
        Me.nuddj.Margin = New System.Windows.Forms.Padding(2)
        Me.nuddj.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nuddj.Name = "nuddj"
        Me.nuddj.ReadOnly = True
        Me.nuddj.Size = New System.Drawing.Size(111, 26)
        Me.nuddj.TabIndex = 4
        Me.nuddj.TabStop = False
        Me.nuddj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudzk
        '
        Me.nudzk.DecimalPlaces = 4
        Me.nudzk.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudzk.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudzk.Location = New System.Drawing.Point(121, 117)
        Me.nudzk.Margin = New System.Windows.Forms.Padding(2)
        Me.nudzk.Name = "nudzk"
        Me.nudzk.Size = New System.Drawing.Size(111, 26)
        Me.nudzk.TabIndex = 0
        Me.nudzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudje
        '
        Me.nudje.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.nudje.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudje.Location = New System.Drawing.Point(121, 152)
        Me.nudje.Margin = New System.Windows.Forms.Padding(2)
        Me.nudje.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudje.Name = "nudje"
        Me.nudje.Size = New System.Drawing.Size(111, 26)
        Me.nudje.TabIndex = 1
        Me.nudje.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblowzk
        '
        Me.lblowzk.AutoSize = True
        Me.lblowzk.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblowzk.Location = New System.Drawing.Point(200, 258)
        Me.lblowzk.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblowzk.Name = "lblowzk"
        Me.lblowzk.Size = New System.Drawing.Size(71, 16)
        Me.lblowzk.TabIndex = 18
        Me.lblowzk.Text = "1234.56"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(38, 258)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "最低允许销售的折扣:"
        '
        'btnchgdj
        '
        Me.btnchgdj.AutoSize = True
        Me.btnchgdj.Location = New System.Drawing.Point(272, 75)
        Me.btnchgdj.Margin = New System.Windows.Forms.Padding(2)
        Me.btnchgdj.Name = "btnchgdj"
        Me.btnchgdj.Size = New System.Drawing.Size(75, 37)
        Me.btnchgdj.TabIndex = 4
        Me.btnchgdj.Text = "* 更改单价"
        Me.btnchgdj.UseVisualStyleBackColor = True
        '
        'btnje
        '
        Me.btnje.BackgroundImage = CType(resources.GetObject("btnje.BackgroundImage"), System.Drawing.Image)
        Me.btnje.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnje.Location = New System.Drawing.Point(313, 152)
        Me.btnje.Name = "btnje"
        Me.btnje.Size = New System.Drawing.Size(34, 30)
        Me.btnje.TabIndex = 21
        Me.btnje.UseVisualStyleBackColor = True
        '
        'btnzk
        '
        Me.btnzk.BackgroundImage = CType(resources.GetObject("btnzk.BackgroundImage"), System.Drawing.Image)
        Me.btnzk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnzk.Location = New System.Drawing.Point(313, 117)
        Me.btnzk.Name = "btnzk"
        Me.btnzk.Size = New System.Drawing.Size(34, 30)
        Me.btnzk.TabIndex = 20
        Me.btnzk.UseVisualStyleBackColor = True
        '
        'frmqt_DPZK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(368, 314)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnje)
        Me.Controls.Add(Me.btnzk)
        Me.Controls.Add(Me.btnchgdj)
        Me.Controls.Add(Me.lblowzk)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.nudje)
        Me.Controls.Add(Me.nudzk)
        Me.Controls.Add(Me.nuddj)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblowdj)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbsl)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt_DPZK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更改折扣"
        CType(Me.nuddj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudzk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudje, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbsl As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents lblowdj As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nuddj As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudzk As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudje As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblowzk As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnchgdj As System.Windows.Forms.Button
    Friend WithEvents btnje As System.Windows.Forms.Button
    Friend WithEvents btnzk As System.Windows.Forms.Button
End Class
