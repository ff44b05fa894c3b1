<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uc_input_Num
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.BtnNumDel = New System.Windows.Forms.Button()
        Me.BtnNumDot = New System.Windows.Forms.Button()
        Me.BtnNum00 = New System.Windows.Forms.Button()
        Me.BtnNum0 = New System.Windows.Forms.Button()
        Me.BtnNum3 = New System.Windows.Forms.Button()
        Me.BtnNum2 = New System.Windows.Forms.Button()
        Me.BtnNum1 = New System.Windows.Forms.Button()
        Me.BtnNum6 = New System.Windows.Forms.Button()
        Me.BtnNum5 = New System.Windows.Forms.Button()
        Me.BtnNum4 = New System.Windows.Forms.Button()
        Me.BtnNumCls = New System.Windows.Forms.Button()
        Me.BtnNum9 = New System.Windows.Forms.Button()
        Me.BtnNum8 = New System.Windows.Forms.Button()
        Me.BtnNum7 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnNumDel
        '
        Me.BtnNumDel.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNumDel.Location = New System.Drawing.Point(202, 119)
        Me.BtnNumDel.Name = "BtnNumDel"
        Me.BtnNumDel.Size = New System.Drawing.Size(64, 116)
        Me.BtnNumDel.TabIndex = 27
        Me.BtnNumDel.Text = "删除"
        Me.BtnNumDel.UseVisualStyleBackColor = True
        '
        'BtnNumDot
        '
        Me.BtnNumDot.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNumDot.Location = New System.Drawing.Point(135, 177)
        Me.BtnNumDot.Name = "BtnNumDot"
        Me.BtnNumDot.Size = New System.Drawing.Size(64, 57)
        Me.BtnNumDot.TabIndex = 25
        Me.BtnNumDot.Text = "."
        Me.BtnNumDot.UseVisualStyleBackColor = True
        '
        'BtnNum00
        '
        Me.BtnNum00.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum00.Location = New System.Drawing.Point(69, 177)
        Me.BtnNum00.Name = "BtnNum00"
        Me.BtnNum00.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum00.TabIndex = 24
        Me.BtnNum00.Text = "00"
        Me.BtnNum00.UseVisualStyleBackColor = True
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(3, 177)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum0.TabIndex = 23
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseVisualStyleBackColor = True
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(135, 119)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum3.TabIndex = 22
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseVisualStyleBackColor = True
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(69, 119)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum2.TabIndex = 21
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseVisualStyleBackColor = True
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(3, 119)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum1.TabIndex = 20
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseVisualStyleBackColor = True
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(135, 61)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum6.TabIndex = 19
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseVisualStyleBackColor = True
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(69, 61)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum5.TabIndex = 18
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseVisualStyleBackColor = True
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(3, 61)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum4.TabIndex = 17
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseVisualStyleBackColor = True
        '
        'BtnNumCls
        '
        Me.BtnNumCls.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNumCls.Location = New System.Drawing.Point(202, 3)
        Me.BtnNumCls.Name = "BtnNumCls"
        Me.BtnNumCls.Size = New System.Drawing.Size(64, 115)
        Me.BtnNumCls.TabIndex = 26
        Me.BtnNumCls.Text = "清空"
        Me.BtnNumCls.UseVisualStyleBackColor = True
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(135, 3)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum9.TabIndex = 16
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseVisualStyleBackColor = True
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(69, 3)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum8.TabIndex = 15
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseVisualStyleBackColor = True
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(3, 3)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(64, 57)
        Me.BtnNum7.TabIndex = 14
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseVisualStyleBackColor = True
        '
        'Uc_input_Num
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.BtnNumDel)
        Me.Controls.Add(Me.BtnNumDot)
        Me.Controls.Add(Me.BtnNum00)
        Me.Controls.Add(Me.BtnNum0)
        Me.Controls.Add(Me.BtnNum3)
        Me.Controls.Add(Me.BtnNum2)
        Me.Controls.Add(Me.BtnNum1)
        Me.Controls.Add(Me.BtnNum6)
        Me.Controls.Add(Me.BtnNum5)
        Me.Controls.Add(Me.BtnNum4)
        Me.Controls.Add(Me.BtnNumCls)
        Me.Controls.Add(Me.BtnNum9)
        Me.Controls.Add(Me.BtnNum8)
        Me.Controls.Add(Me.BtnNum7)
        Me.Name = "Uc_input_Num"
        Me.Size = New System.Drawing.Size(272, 239)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnNumDel As System.Windows.Forms.Button
    Friend WithEvents BtnNumDot As System.Windows.Forms.Button
    Friend WithEvents BtnNum00 As System.Windows.Forms.Button
    Friend WithEvents BtnNum0 As System.Windows.Forms.Button
    Friend WithEvents BtnNum3 As System.Windows.Forms.Button
    Friend WithEvents BtnNum2 As System.Windows.Forms.Button
    Friend WithEvents BtnNum1 As System.Windows.Forms.Button
    Friend WithEvents BtnNum6 As System.Windows.Forms.Button
    Friend WithEvents BtnNum5 As System.Windows.Forms.Button
    Friend WithEvents BtnNum4 As System.Windows.Forms.Button
    Friend WithEvents BtnNumCls As System.Windows.Forms.Button
    Friend WithEvents BtnNum9 As System.Windows.Forms.Button
    Friend WithEvents BtnNum8 As System.Windows.Forms.Button
    Friend WithEvents BtnNum7 As System.Windows.Forms.Button

End Class
