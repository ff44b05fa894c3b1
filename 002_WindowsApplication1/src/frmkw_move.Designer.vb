<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmkw_move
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
        Me.btnselectkw = New System.Windows.Forms.Button()
        Me.txtkw = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.btnselectnewkw = New System.Windows.Forms.Button()
        Me.txtnewkw = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnselectkw
        '
        Me.btnselectkw.Image = My.Resources.Resources.放大镜
        Me.btnselectkw.Location = New System.Drawing.Point(395, 90)
        Me.btnselectkw.Name = "btnselectkw"
        Me.btnselectkw.Size = New System.Drawing.Size(25, 22)
        Me.btnselectkw.TabIndex = 1
        Me.btnselectkw.TabStop = False
        Me.btnselectkw.UseVisualStyleBackColor = True
        '
        'txtkw
        '
        Me.txtkw.Location = New System.Drawing.Point(83, 90)
        Me.txtkw.Name = "txtkw"
        Me.txtkw.Size = New System.Drawing.Size(305, 21)
        Me.txtkw.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "原库位："
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.LBmain)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(462, 50)
        Me.Panel7.TabIndex = 622
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "库位移动"
        '
        'btnselectnewkw
        '
        Me.btnselectnewkw.Image = My.Resources.Resources.放大镜
        Me.btnselectnewkw.Location = New System.Drawing.Point(395, 148)
        Me.btnselectnewkw.Name = "btnselectnewkw"
        Me.btnselectnewkw.Size = New System.Drawing.Size(25, 22)
        Me.btnselectnewkw.TabIndex = 3
        Me.btnselectnewkw.TabStop = False
        Me.btnselectnewkw.UseVisualStyleBackColor = True
        '
        'txtnewkw
        '
        Me.txtnewkw.Location = New System.Drawing.Point(83, 148)
        Me.txtnewkw.Name = "txtnewkw"
        Me.txtnewkw.Size = New System.Drawing.Size(305, 21)
        Me.txtnewkw.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 623
        Me.Label2.Text = "新库位："
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(200, 205)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(91, 45)
        Me.btnok.TabIndex = 4
        Me.btnok.Text = "移 动"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(297, 205)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(91, 45)
        Me.btnclose.TabIndex = 5
        Me.btnclose.Text = "取 消"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'frmkw_move
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.btnselectnewkw)
        Me.Controls.Add(Me.txtnewkw)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.btnselectkw)
        Me.Controls.Add(Me.txtkw)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmkw_move"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "库位移动"
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnselectkw As System.Windows.Forms.Button
    Friend WithEvents txtkw As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnselectnewkw As System.Windows.Forms.Button
    Friend WithEvents txtnewkw As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
