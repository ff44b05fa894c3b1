<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_zh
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_pic = New System.Windows.Forms.TabPage()
        Me.TabPage_para = New System.Windows.Forms.TabPage()
        Me.TabPage_lbt = New System.Windows.Forms.TabPage()
        Me.TabPage_gnq = New System.Windows.Forms.TabPage()
        Me.TabPage_twhd = New System.Windows.Forms.TabPage()
        Me.TabPage_wzhd = New System.Windows.Forms.TabPage()
        Me.TabPage_splist = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_pic)
        Me.TabControl1.Controls.Add(Me.TabPage_para)
        Me.TabControl1.Controls.Add(Me.TabPage_lbt)
        Me.TabControl1.Controls.Add(Me.TabPage_gnq)
        Me.TabControl1.Controls.Add(Me.TabPage_twhd)
        Me.TabControl1.Controls.Add(Me.TabPage_wzhd)
        Me.TabControl1.Controls.Add(Me.TabPage_splist)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1008, 658)
        Me.TabControl1.TabIndex = 49
        '
        'TabPage_pic
        '
        Me.TabPage_pic.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_pic.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_pic.Name = "TabPage_pic"
        Me.TabPage_pic.Size = New System.Drawing.Size(1000, 615)
        Me.TabPage_pic.TabIndex = 20
        Me.TabPage_pic.Text = "商城图例"
        Me.TabPage_pic.UseVisualStyleBackColor = True
        '
        'TabPage_para
        '
        Me.TabPage_para.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_para.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_para.Name = "TabPage_para"
        Me.TabPage_para.Size = New System.Drawing.Size(1000, 615)
        Me.TabPage_para.TabIndex = 21
        Me.TabPage_para.Text = "商城参数"
        Me.TabPage_para.UseVisualStyleBackColor = True
        '
        'TabPage_lbt
        '
        Me.TabPage_lbt.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_lbt.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_lbt.Name = "TabPage_lbt"
        Me.TabPage_lbt.Size = New System.Drawing.Size(1000, 615)
        Me.TabPage_lbt.TabIndex = 23
        Me.TabPage_lbt.Text = "1.轮播图"
        Me.TabPage_lbt.UseVisualStyleBackColor = True
        '
        'TabPage_gnq
        '
        Me.TabPage_gnq.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_gnq.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_gnq.Name = "TabPage_gnq"
        Me.TabPage_gnq.Size = New System.Drawing.Size(1000, 615)
        Me.TabPage_gnq.TabIndex = 15
        Me.TabPage_gnq.Text = "2.功能列表区"
        Me.TabPage_gnq.UseVisualStyleBackColor = True
        '
        'TabPage_twhd
        '
        Me.TabPage_twhd.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_twhd.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_twhd.Name = "TabPage_twhd"
        Me.TabPage_twhd.Size = New System.Drawing.Size(1000, 615)
        Me.TabPage_twhd.TabIndex = 4
        Me.TabPage_twhd.Text = "3.图文活动展示区"
        Me.TabPage_twhd.UseVisualStyleBackColor = True
        '
        'TabPage_wzhd
        '
        Me.TabPage_wzhd.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_wzhd.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_wzhd.Name = "TabPage_wzhd"
        Me.TabPage_wzhd.Size = New System.Drawing.Size(1000, 615)
        Me.TabPage_wzhd.TabIndex = 22
        Me.TabPage_wzhd.Text = "4.文字活动展示区"
        Me.TabPage_wzhd.UseVisualStyleBackColor = True
        '
        'TabPage_splist
        '
        Me.TabPage_splist.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_splist.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_splist.Name = "TabPage_splist"
        Me.TabPage_splist.Size = New System.Drawing.Size(1000, 615)
        Me.TabPage_splist.TabIndex = 24
        Me.TabPage_splist.Text = "5.商品展示区"
        Me.TabPage_splist.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 40)
        Me.Panel1.TabIndex = 50
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商城图例"
        '
        'frmset_hyxcx_zh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 698)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx_zh"
        Me.Text = "frmset_hyxcx_zh"
        Me.TabControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_pic As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_para As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_lbt As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_gnq As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_twhd As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_wzhd As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_splist As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
End Class
