<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_chg_dj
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmqt_chg_dj))
        Me.PanKey = New System.Windows.Forms.Panel()
        Me.Uc_input_Num1 = New WindowsApplication1.Uc_input_Num()
        Me.Paninput = New System.Windows.Forms.Panel()
        Me.btndj = New System.Windows.Forms.Button()
        Me.txtsl = New System.Windows.Forms.TextBox()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.Lbzl = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.PanKey.SuspendLayout()
        Me.Paninput.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanKey
        '
        Me.PanKey.BackColor = System.Drawing.Color.White
        Me.PanKey.Controls.Add(Me.Uc_input_Num1)
        Me.PanKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanKey.Location = New System.Drawing.Point(0, 134)
        Me.PanKey.Margin = New System.Windows.Forms.Padding(2)
        Me.PanKey.Name = "PanKey"
        Me.PanKey.Size = New System.Drawing.Size(362, 226)
        Me.PanKey.TabIndex = 4
        '
        'Uc_input_Num1
        '
        Me.Uc_input_Num1.BackColor = System.Drawing.Color.White
        Me.Uc_input_Num1.Input_Box = Nothing
        Me.Uc_input_Num1.Location = New System.Drawing.Point(81, 16)
        Me.Uc_input_Num1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_input_Num1.Name = "Uc_input_Num1"
        Me.Uc_input_Num1.Size = New System.Drawing.Size(208, 194)
        Me.Uc_input_Num1.TabIndex = 0
        '
        'Paninput
        '
        Me.Paninput.BackColor = System.Drawing.Color.Transparent
        Me.Paninput.Controls.Add(Me.btndj)
        Me.Paninput.Controls.Add(Me.txtsl)
        Me.Paninput.Controls.Add(Me.btncancel)
        Me.Paninput.Controls.Add(Me.Lbzl)
        Me.Paninput.Controls.Add(Me.btnok)
        Me.Paninput.Dock = System.Windows.Forms.DockStyle.Top
        Me.Paninput.Location = New System.Drawing.Point(0, 0)
        Me.Paninput.Margin = New System.Windows.Forms.Padding(2)
        Me.Paninput.Name = "Paninput"
        Me.Paninput.Size = New System.Drawing.Size(362, 134)
        Me.Paninput.TabIndex = 0
        '
        'btndj
        '
        Me.btndj.BackgroundImage = CType(resources.GetObject("btndj.BackgroundImage"), System.Drawing.Image)
        Me.btndj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndj.Location = New System.Drawing.Point(317, 22)
        Me.btndj.Name = "btndj"
        Me.btndj.Size = New System.Drawing.Size(34, 30)
        Me.btndj.TabIndex = 720
        Me.btndj.UseVisualStyleBackColor = True
        '
        'txtsl
        '
        Me.txtsl.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtsl.Location = New System.Drawing.Point(196, 20)
        Me.txtsl.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsl.Name = "txtsl"
        Me.txtsl.Size = New System.Drawing.Size(116, 35)
        Me.txtsl.TabIndex = 0
        Me.txtsl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btncancel
        '
        Me.btncancel.AutoSize = True
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Location = New System.Drawing.Point(240, 78)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(72, 40)
        Me.btncancel.TabIndex = 2
        Me.btncancel.Text = "F5 取消"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'Lbzl
        '
        Me.Lbzl.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbzl.Location = New System.Drawing.Point(16, 30)
        Me.Lbzl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbzl.Name = "Lbzl"
        Me.Lbzl.Size = New System.Drawing.Size(176, 24)
        Me.Lbzl.TabIndex = 719
        Me.Lbzl.Text = "录入单价:"
        Me.Lbzl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Location = New System.Drawing.Point(157, 78)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(72, 40)
        Me.btnok.TabIndex = 1
        Me.btnok.Text = "F2 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'frmqt_chg_dj
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(362, 360)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanKey)
        Me.Controls.Add(Me.Paninput)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt_chg_dj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更改单价"
        Me.PanKey.ResumeLayout(False)
        Me.Paninput.ResumeLayout(False)
        Me.Paninput.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanKey As System.Windows.Forms.Panel
    Friend WithEvents Uc_input_Num1 As WindowsApplication1.Uc_input_Num
    Friend WithEvents Paninput As System.Windows.Forms.Panel
    Friend WithEvents txtsl As System.Windows.Forms.TextBox
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents Lbzl As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btndj As System.Windows.Forms.Button
End Class
