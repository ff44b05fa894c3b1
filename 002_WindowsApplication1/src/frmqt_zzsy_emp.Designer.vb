<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_zzsy_emp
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
        Me.btnhyjs = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnnohyjs = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.panbtn = New System.Windows.Forms.Panel()
        Me.lbexit = New System.Windows.Forms.Label()
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        Me.panbtn.SuspendLayout()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnhyjs
        '
        Me.btnhyjs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnhyjs.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhyjs.ForeColor = System.Drawing.Color.White
        Me.btnhyjs.Location = New System.Drawing.Point(200, 8)
        Me.btnhyjs.Name = "btnhyjs"
        Me.btnhyjs.Size = New System.Drawing.Size(175, 81)
        Me.btnhyjs.TabIndex = 2
        Me.btnhyjs.Text = "会员结算"
        Me.btnhyjs.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(365, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 36)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "-- 欢迎使用自助收银 --"
        '
        'btnnohyjs
        '
        Me.btnnohyjs.BackColor = System.Drawing.Color.Green
        Me.btnnohyjs.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnnohyjs.ForeColor = System.Drawing.Color.White
        Me.btnnohyjs.Location = New System.Drawing.Point(8, 8)
        Me.btnnohyjs.Name = "btnnohyjs"
        Me.btnnohyjs.Size = New System.Drawing.Size(175, 81)
        Me.btnnohyjs.TabIndex = 1
        Me.btnnohyjs.Text = "非会员结算"
        Me.btnnohyjs.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Controls.Add(Me.panbtn)
        Me.Panel2.Controls.Add(Me.lbexit)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 556)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1024, 212)
        Me.Panel2.TabIndex = 6
        '
        'panbtn
        '
        Me.panbtn.Controls.Add(Me.btnhyjs)
        Me.panbtn.Controls.Add(Me.btnnohyjs)
        Me.panbtn.Location = New System.Drawing.Point(320, 82)
        Me.panbtn.Name = "panbtn"
        Me.panbtn.Size = New System.Drawing.Size(382, 94)
        Me.panbtn.TabIndex = 21
        '
        'lbexit
        '
        Me.lbexit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbexit.AutoSize = True
        Me.lbexit.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbexit.ForeColor = System.Drawing.Color.Blue
        Me.lbexit.Location = New System.Drawing.Point(955, 176)
        Me.lbexit.Name = "lbexit"
        Me.lbexit.Size = New System.Drawing.Size(58, 24)
        Me.lbexit.TabIndex = 20
        Me.lbexit.Text = "退出"
        '
        'pic
        '
        Me.pic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic.Location = New System.Drawing.Point(0, 0)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(1024, 556)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic.TabIndex = 7
        Me.pic.TabStop = False
        '
        'frmqt_zzsy_emp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmqt_zzsy_emp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panbtn.ResumeLayout(False)
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnhyjs As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnnohyjs As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents lbexit As System.Windows.Forms.Label
    Friend WithEvents panbtn As System.Windows.Forms.Panel
End Class
