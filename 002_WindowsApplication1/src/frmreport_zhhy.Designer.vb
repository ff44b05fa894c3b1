<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_zhhy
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
        Me.TabPage_Sr = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.TabPage_hyczxfmx = New System.Windows.Forms.TabPage
        Me.TabPage_gwhz_hy = New System.Windows.Forms.TabPage
        Me.TabPage_hyFind = New System.Windows.Forms.TabPage
        Me.TabPage_gwhz_sp = New System.Windows.Forms.TabPage
        Me.TabPage_gwmx = New System.Windows.Forms.TabPage
        Me.TabPage_jfhz = New System.Windows.Forms.TabPage
        Me.TabPage_jfmx = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage_yetjb = New System.Windows.Forms.TabPage
        Me.TabPage_wxf = New System.Windows.Forms.TabPage
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage_Sr
        '
        Me.TabPage_Sr.Location = New System.Drawing.Point(4, 83)
        Me.TabPage_Sr.Name = "TabPage_Sr"
        Me.TabPage_Sr.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Sr.Size = New System.Drawing.Size(907, 524)
        Me.TabPage_Sr.TabIndex = 0
        Me.TabPage_Sr.Text = "生日会员"
        Me.TabPage_Sr.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 50)
        Me.Panel1.TabIndex = 39
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(13, 12)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员报表"
        '
        'TabPage_hyczxfmx
        '
        Me.TabPage_hyczxfmx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_hyczxfmx.Name = "TabPage_hyczxfmx"
        Me.TabPage_hyczxfmx.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_hyczxfmx.Size = New System.Drawing.Size(907, 565)
        Me.TabPage_hyczxfmx.TabIndex = 1
        Me.TabPage_hyczxfmx.Text = "充值消费明细"
        Me.TabPage_hyczxfmx.UseVisualStyleBackColor = True
        '
        'TabPage_gwhz_hy
        '
        Me.TabPage_gwhz_hy.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_gwhz_hy.Name = "TabPage_gwhz_hy"
        Me.TabPage_gwhz_hy.Size = New System.Drawing.Size(907, 565)
        Me.TabPage_gwhz_hy.TabIndex = 2
        Me.TabPage_gwhz_hy.Text = "购物汇总【会员】"
        Me.TabPage_gwhz_hy.UseVisualStyleBackColor = True
        '
        'TabPage_hyFind
        '
        Me.TabPage_hyFind.Location = New System.Drawing.Point(4, 83)
        Me.TabPage_hyFind.Name = "TabPage_hyFind"
        Me.TabPage_hyFind.Size = New System.Drawing.Size(907, 524)
        Me.TabPage_hyFind.TabIndex = 3
        Me.TabPage_hyFind.Text = "会员查询"
        Me.TabPage_hyFind.UseVisualStyleBackColor = True
        '
        'TabPage_gwhz_sp
        '
        Me.TabPage_gwhz_sp.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_gwhz_sp.Name = "TabPage_gwhz_sp"
        Me.TabPage_gwhz_sp.Size = New System.Drawing.Size(907, 565)
        Me.TabPage_gwhz_sp.TabIndex = 15
        Me.TabPage_gwhz_sp.Text = "购物汇总【商品】"
        Me.TabPage_gwhz_sp.UseVisualStyleBackColor = True
        '
        'TabPage_gwmx
        '
        Me.TabPage_gwmx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_gwmx.Name = "TabPage_gwmx"
        Me.TabPage_gwmx.Size = New System.Drawing.Size(907, 565)
        Me.TabPage_gwmx.TabIndex = 4
        Me.TabPage_gwmx.Text = "购物明细"
        Me.TabPage_gwmx.UseVisualStyleBackColor = True
        '
        'TabPage_jfhz
        '
        Me.TabPage_jfhz.Location = New System.Drawing.Point(4, 83)
        Me.TabPage_jfhz.Name = "TabPage_jfhz"
        Me.TabPage_jfhz.Size = New System.Drawing.Size(907, 524)
        Me.TabPage_jfhz.TabIndex = 16
        Me.TabPage_jfhz.Text = "积分汇总"
        Me.TabPage_jfhz.UseVisualStyleBackColor = True
        '
        'TabPage_jfmx
        '
        Me.TabPage_jfmx.Location = New System.Drawing.Point(4, 83)
        Me.TabPage_jfmx.Name = "TabPage_jfmx"
        Me.TabPage_jfmx.Size = New System.Drawing.Size(907, 524)
        Me.TabPage_jfmx.TabIndex = 5
        Me.TabPage_jfmx.Text = "积分明细"
        Me.TabPage_jfmx.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_hyFind)
        Me.TabControl1.Controls.Add(Me.TabPage_Sr)
        Me.TabControl1.Controls.Add(Me.TabPage_wxf)
        Me.TabControl1.Controls.Add(Me.TabPage_yetjb)
        Me.TabControl1.Controls.Add(Me.TabPage_hyczxfmx)
        Me.TabControl1.Controls.Add(Me.TabPage_gwhz_hy)
        Me.TabControl1.Controls.Add(Me.TabPage_gwhz_sp)
        Me.TabControl1.Controls.Add(Me.TabPage_gwmx)
        Me.TabControl1.Controls.Add(Me.TabPage_jfhz)
        Me.TabControl1.Controls.Add(Me.TabPage_jfmx)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(915, 611)
        Me.TabControl1.TabIndex = 38
        '
        'TabPage_yetjb
        '
        Me.TabPage_yetjb.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_yetjb.Name = "TabPage_yetjb"
        Me.TabPage_yetjb.Size = New System.Drawing.Size(907, 565)
        Me.TabPage_yetjb.TabIndex = 17
        Me.TabPage_yetjb.Text = "余额统计"
        Me.TabPage_yetjb.UseVisualStyleBackColor = True
        '
        'TabPage_wxf
        '
        Me.TabPage_wxf.Location = New System.Drawing.Point(4, 83)
        Me.TabPage_wxf.Name = "TabPage_wxf"
        Me.TabPage_wxf.Size = New System.Drawing.Size(907, 524)
        Me.TabPage_wxf.TabIndex = 18
        Me.TabPage_wxf.Text = "长期未消费会员"
        Me.TabPage_wxf.UseVisualStyleBackColor = True
        '
        'frmreport_zhhy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 661)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmreport_zhhy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员报表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage_Sr As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TabPage_hyczxfmx As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_gwhz_hy As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_hyFind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_gwhz_sp As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_gwmx As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_jfhz As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_jfmx As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_yetjb As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_wxf As System.Windows.Forms.TabPage
End Class
