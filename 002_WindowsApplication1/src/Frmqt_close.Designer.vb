<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmqt_close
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frmqt_close))
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnCloseComputer = New System.Windows.Forms.Button()
        Me.BtnExitSystem = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Pan_Btn = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnDz_ExitSystem = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Pan_Btn.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.AutoSize = True
        Me.BtnClose.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnClose.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(6, 6)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(242, 61)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.Text = "关闭零售窗口"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnCloseComputer
        '
        Me.BtnCloseComputer.AutoSize = True
        Me.BtnCloseComputer.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnCloseComputer.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnCloseComputer.Location = New System.Drawing.Point(6, 219)
        Me.BtnCloseComputer.Name = "BtnCloseComputer"
        Me.BtnCloseComputer.Size = New System.Drawing.Size(242, 61)
        Me.BtnCloseComputer.TabIndex = 3
        Me.BtnCloseComputer.Text = "关闭计算机"
        Me.BtnCloseComputer.UseVisualStyleBackColor = True
        '
        'BtnExitSystem
        '
        Me.BtnExitSystem.AutoSize = True
        Me.BtnExitSystem.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnExitSystem.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnExitSystem.Location = New System.Drawing.Point(6, 148)
        Me.BtnExitSystem.Name = "BtnExitSystem"
        Me.BtnExitSystem.Size = New System.Drawing.Size(242, 61)
        Me.BtnExitSystem.TabIndex = 2
        Me.BtnExitSystem.Text = "退出收银系统"
        Me.BtnExitSystem.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.AutoSize = True
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnCancel.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(6, 290)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(242, 61)
        Me.BtnCancel.TabIndex = 4
        Me.BtnCancel.Text = "取消 ESC"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Pan_Btn
        '
        Me.Pan_Btn.AutoSize = True
        Me.Pan_Btn.Controls.Add(Me.BtnCancel)
        Me.Pan_Btn.Controls.Add(Me.Panel1)
        Me.Pan_Btn.Controls.Add(Me.BtnCloseComputer)
        Me.Pan_Btn.Controls.Add(Me.Panel2)
        Me.Pan_Btn.Controls.Add(Me.BtnExitSystem)
        Me.Pan_Btn.Controls.Add(Me.Panel3)
        Me.Pan_Btn.Controls.Add(Me.BtnDz_ExitSystem)
        Me.Pan_Btn.Controls.Add(Me.Panel4)
        Me.Pan_Btn.Controls.Add(Me.BtnClose)
        Me.Pan_Btn.Location = New System.Drawing.Point(40, 49)
        Me.Pan_Btn.Margin = New System.Windows.Forms.Padding(6)
        Me.Pan_Btn.Name = "Pan_Btn"
        Me.Pan_Btn.Padding = New System.Windows.Forms.Padding(6)
        Me.Pan_Btn.Size = New System.Drawing.Size(254, 357)
        Me.Pan_Btn.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(6, 280)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(242, 10)
        Me.Panel1.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(6, 209)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(242, 10)
        Me.Panel2.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(6, 138)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(242, 10)
        Me.Panel3.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(44, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "您想要。。。"
        '
        'BtnDz_ExitSystem
        '
        Me.BtnDz_ExitSystem.AutoSize = True
        Me.BtnDz_ExitSystem.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnDz_ExitSystem.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnDz_ExitSystem.Location = New System.Drawing.Point(6, 77)
        Me.BtnDz_ExitSystem.Name = "BtnDz_ExitSystem"
        Me.BtnDz_ExitSystem.Size = New System.Drawing.Size(242, 61)
        Me.BtnDz_ExitSystem.TabIndex = 1
        Me.BtnDz_ExitSystem.Text = "对帐并退出收银系统"
        Me.BtnDz_ExitSystem.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(6, 67)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(242, 10)
        Me.Panel4.TabIndex = 10
        '
        'Frmqt_close
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(334, 437)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Pan_Btn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frmqt_close"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "关闭零售窗口"
        Me.Pan_Btn.ResumeLayout(False)
        Me.Pan_Btn.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnCloseComputer As System.Windows.Forms.Button
    Friend WithEvents BtnExitSystem As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Pan_Btn As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnDz_ExitSystem As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
End Class
