<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMdbDb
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMdbDb))
        Me.TxtDbPath = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnbak = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.btnrestore = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.BtnSelectFile = New System.Windows.Forms.Button
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtDbPath
        '
        Me.TxtDbPath.Location = New System.Drawing.Point(160, 101)
        Me.TxtDbPath.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDbPath.Name = "TxtDbPath"
        Me.TxtDbPath.Size = New System.Drawing.Size(453, 25)
        Me.TxtDbPath.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 111)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 15)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "数据库存放路径："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(250, 187)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(315, 15)
        Me.Label6.TabIndex = 142
        Me.Label6.Text = "功能:将主机上的数据库文件备份到本机电脑上"
        '
        'btnbak
        '
        Me.btnbak.AutoSize = True
        Me.btnbak.Location = New System.Drawing.Point(28, 171)
        Me.btnbak.Name = "btnbak"
        Me.btnbak.Size = New System.Drawing.Size(191, 47)
        Me.btnbak.TabIndex = 138
        Me.btnbak.Text = "备份数据库到本机"
        Me.btnbak.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(748, 62)
        Me.Panel5.TabIndex = 140
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.BackColor = System.Drawing.Color.Transparent
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(13, 21)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(282, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "ACCESS MDB数据库工具"
        '
        'btnrestore
        '
        Me.btnrestore.AutoSize = True
        Me.btnrestore.Location = New System.Drawing.Point(28, 236)
        Me.btnrestore.Name = "btnrestore"
        Me.btnrestore.Size = New System.Drawing.Size(191, 47)
        Me.btnrestore.TabIndex = 139
        Me.btnrestore.Text = "从备份文件恢复数据库"
        Me.btnrestore.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(250, 252)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(240, 15)
        Me.Label8.TabIndex = 144
        Me.Label8.Text = "功能:将备份文件恢复到数据库路径"
        '
        'BtnSelectFile
        '
        Me.BtnSelectFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelectFile.Location = New System.Drawing.Point(621, 97)
        Me.BtnSelectFile.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.Size = New System.Drawing.Size(58, 28)
        Me.BtnSelectFile.TabIndex = 145
        Me.BtnSelectFile.Text = " 选择"
        Me.BtnSelectFile.UseVisualStyleBackColor = True
        '
        'frmMdbDb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 337)
        Me.Controls.Add(Me.BtnSelectFile)
        Me.Controls.Add(Me.TxtDbPath)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnbak)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.btnrestore)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMdbDb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ACCESS MDB数据库工具"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtDbPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnbak As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btnrestore As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnSelectFile As System.Windows.Forms.Button
End Class
