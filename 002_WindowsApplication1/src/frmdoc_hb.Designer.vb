<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdoc_hb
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
        Me.lbmzspbh = New System.Windows.Forms.Label()
        Me.lbsoubkid = New System.Windows.Forms.Label()
        Me.lbsouspinfo = New System.Windows.Forms.Label()
        Me.BtnSelect_sp2 = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.BtnSelect_sp1 = New System.Windows.Forms.Button()
        Me.lbdsgspinfo = New System.Windows.Forms.Label()
        Me.lbhdspbh = New System.Windows.Forms.Label()
        Me.lbdsgbkid = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panmain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbmzspbh
        '
        Me.lbmzspbh.AutoSize = True
        Me.lbmzspbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbmzspbh.Location = New System.Drawing.Point(20, 31)
        Me.lbmzspbh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbmzspbh.Name = "lbmzspbh"
        Me.lbmzspbh.Size = New System.Drawing.Size(90, 15)
        Me.lbmzspbh.TabIndex = 724
        Me.lbmzspbh.Text = "选择原商品:"
        Me.lbmzspbh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbsoubkid
        '
        Me.lbsoubkid.AutoSize = True
        Me.lbsoubkid.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsoubkid.Location = New System.Drawing.Point(165, 31)
        Me.lbsoubkid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbsoubkid.Name = "lbsoubkid"
        Me.lbsoubkid.Size = New System.Drawing.Size(16, 15)
        Me.lbsoubkid.TabIndex = 735
        Me.lbsoubkid.Text = "0"
        Me.lbsoubkid.Visible = False
        '
        'lbsouspinfo
        '
        Me.lbsouspinfo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsouspinfo.Location = New System.Drawing.Point(40, 64)
        Me.lbsouspinfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbsouspinfo.Name = "lbsouspinfo"
        Me.lbsouspinfo.Size = New System.Drawing.Size(232, 159)
        Me.lbsouspinfo.TabIndex = 0
        Me.lbsouspinfo.Text = "品名、单位"
        '
        'BtnSelect_sp2
        '
        Me.BtnSelect_sp2.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_sp2.Location = New System.Drawing.Point(125, 21)
        Me.BtnSelect_sp2.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_sp2.Name = "BtnSelect_sp2"
        Me.BtnSelect_sp2.Size = New System.Drawing.Size(32, 25)
        Me.BtnSelect_sp2.TabIndex = 1
        Me.BtnSelect_sp2.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(106, 6)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(100, 38)
        Me.Btnclose.TabIndex = 1
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(16, 19)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品合并"
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Margin = New System.Windows.Forms.Padding(4)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(670, 58)
        Me.Panmain.TabIndex = 728
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(6, 6)
        Me.btnsave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(100, 38)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "&S 开始合并"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.btnsave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(6)
        Me.Panel1.Size = New System.Drawing.Size(803, 50)
        Me.Panel1.TabIndex = 0
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel1)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 58)
        Me.Pan_btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(670, 54)
        Me.Pan_btn.TabIndex = 0
        '
        'BtnSelect_sp1
        '
        Me.BtnSelect_sp1.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_sp1.Location = New System.Drawing.Point(195, 21)
        Me.BtnSelect_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_sp1.Name = "BtnSelect_sp1"
        Me.BtnSelect_sp1.Size = New System.Drawing.Size(32, 25)
        Me.BtnSelect_sp1.TabIndex = 0
        Me.BtnSelect_sp1.UseVisualStyleBackColor = True
        '
        'lbdsgspinfo
        '
        Me.lbdsgspinfo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdsgspinfo.Location = New System.Drawing.Point(30, 64)
        Me.lbdsgspinfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbdsgspinfo.Name = "lbdsgspinfo"
        Me.lbdsgspinfo.Size = New System.Drawing.Size(232, 157)
        Me.lbdsgspinfo.TabIndex = 733
        Me.lbdsgspinfo.Text = "品名、单位"
        '
        'lbhdspbh
        '
        Me.lbhdspbh.AutoSize = True
        Me.lbhdspbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhdspbh.Location = New System.Drawing.Point(30, 31)
        Me.lbhdspbh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbhdspbh.Name = "lbhdspbh"
        Me.lbhdspbh.Size = New System.Drawing.Size(150, 15)
        Me.lbhdspbh.TabIndex = 737
        Me.lbhdspbh.Text = "选择合并后的新商品:"
        Me.lbhdspbh.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbdsgbkid
        '
        Me.lbdsgbkid.AutoSize = True
        Me.lbdsgbkid.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdsgbkid.Location = New System.Drawing.Point(235, 31)
        Me.lbdsgbkid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbdsgbkid.Name = "lbdsgbkid"
        Me.lbdsgbkid.Size = New System.Drawing.Size(16, 15)
        Me.lbdsgbkid.TabIndex = 738
        Me.lbdsgbkid.Text = "0"
        Me.lbdsgbkid.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbsoubkid)
        Me.Panel2.Controls.Add(Me.lbsouspinfo)
        Me.Panel2.Controls.Add(Me.BtnSelect_sp2)
        Me.Panel2.Controls.Add(Me.lbmzspbh)
        Me.Panel2.Location = New System.Drawing.Point(30, 128)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(289, 280)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lbdsgbkid)
        Me.Panel3.Controls.Add(Me.lbhdspbh)
        Me.Panel3.Controls.Add(Me.lbdsgspinfo)
        Me.Panel3.Controls.Add(Me.BtnSelect_sp1)
        Me.Panel3.Location = New System.Drawing.Point(337, 128)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(308, 280)
        Me.Panel3.TabIndex = 2
        '
        'frmdoc_hb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 426)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmdoc_hb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品合并"
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbmzspbh As System.Windows.Forms.Label
    Friend WithEvents lbsoubkid As System.Windows.Forms.Label
    Friend WithEvents lbsouspinfo As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_sp2 As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents BtnSelect_sp1 As System.Windows.Forms.Button
    Friend WithEvents lbdsgspinfo As System.Windows.Forms.Label
    Friend WithEvents lbhdspbh As System.Windows.Forms.Label
    Friend WithEvents lbdsgbkid As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
