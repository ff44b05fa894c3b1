<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_zhkc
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
    '可以使用 Windows 窗体设计器修改它。  不要 
    '使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabPage_kcfind = New System.Windows.Forms.TabPage()
        Me.TabPage_kchzb = New System.Windows.Forms.TabPage()
        Me.TabPage_kcmxb = New System.Windows.Forms.TabPage()
        Me.TabPage_kcbj = New System.Windows.Forms.TabPage()
        Me.TabPage_zxsp = New System.Windows.Forms.TabPage()
        Me.TabPage_dbstj = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_kcdb = New System.Windows.Forms.TabPage()
        Me.TabPage_zhyw = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.TabPage_thtx = New System.Windows.Forms.TabPage()
        Me.TabControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage_kcfind
        '
        Me.TabPage_kcfind.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_kcfind.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_kcfind.Name = "TabPage_kcfind"
        Me.TabPage_kcfind.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_kcfind.TabIndex = 17
        Me.TabPage_kcfind.Text = "库存查询"
        Me.TabPage_kcfind.UseVisualStyleBackColor = True
        '
        'TabPage_kchzb
        '
        Me.TabPage_kchzb.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_kchzb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_kchzb.Name = "TabPage_kchzb"
        Me.TabPage_kchzb.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_kchzb.TabIndex = 3
        Me.TabPage_kchzb.Text = "库存汇总"
        Me.TabPage_kchzb.UseVisualStyleBackColor = True
        '
        'TabPage_kcmxb
        '
        Me.TabPage_kcmxb.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_kcmxb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_kcmxb.Name = "TabPage_kcmxb"
        Me.TabPage_kcmxb.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_kcmxb.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_kcmxb.TabIndex = 0
        Me.TabPage_kcmxb.Text = "库存明细"
        Me.TabPage_kcmxb.UseVisualStyleBackColor = True
        '
        'TabPage_kcbj
        '
        Me.TabPage_kcbj.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_kcbj.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_kcbj.Name = "TabPage_kcbj"
        Me.TabPage_kcbj.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_kcbj.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_kcbj.TabIndex = 1
        Me.TabPage_kcbj.Text = "库存不足提醒"
        Me.TabPage_kcbj.UseVisualStyleBackColor = True
        '
        'TabPage_zxsp
        '
        Me.TabPage_zxsp.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_zxsp.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_zxsp.Name = "TabPage_zxsp"
        Me.TabPage_zxsp.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_zxsp.TabIndex = 2
        Me.TabPage_zxsp.Text = "滞销商品"
        Me.TabPage_zxsp.UseVisualStyleBackColor = True
        '
        'TabPage_dbstj
        '
        Me.TabPage_dbstj.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_dbstj.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_dbstj.Name = "TabPage_dbstj"
        Me.TabPage_dbstj.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_dbstj.TabIndex = 4
        Me.TabPage_dbstj.Text = "调拨数统计"
        Me.TabPage_dbstj.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_kcfind)
        Me.TabControl1.Controls.Add(Me.TabPage_kchzb)
        Me.TabControl1.Controls.Add(Me.TabPage_kcmxb)
        Me.TabControl1.Controls.Add(Me.TabPage_kcbj)
        Me.TabControl1.Controls.Add(Me.TabPage_thtx)
        Me.TabControl1.Controls.Add(Me.TabPage_zxsp)
        Me.TabControl1.Controls.Add(Me.TabPage_dbstj)
        Me.TabControl1.Controls.Add(Me.TabPage_kcdb)
        Me.TabControl1.Controls.Add(Me.TabPage_zhyw)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(799, 515)
        Me.TabControl1.TabIndex = 42
        '
        'TabPage_kcdb
        '
        Me.TabPage_kcdb.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_kcdb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_kcdb.Name = "TabPage_kcdb"
        Me.TabPage_kcdb.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_kcdb.TabIndex = 16
        Me.TabPage_kcdb.Text = "库存对比"
        Me.TabPage_kcdb.UseVisualStyleBackColor = True
        '
        'TabPage_zhyw
        '
        Me.TabPage_zhyw.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_zhyw.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_zhyw.Name = "TabPage_zhyw"
        Me.TabPage_zhyw.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_zhyw.TabIndex = 18
        Me.TabPage_zhyw.Text = "综合业务表"
        Me.TabPage_zhyw.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 40)
        Me.Panel1.TabIndex = 43
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "库存报表"
        '
        'TabPage_thtx
        '
        Me.TabPage_thtx.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_thtx.Name = "TabPage_thtx"
        Me.TabPage_thtx.Size = New System.Drawing.Size(791, 472)
        Me.TabPage_thtx.TabIndex = 19
        Me.TabPage_thtx.Text = "退货日期提醒"
        Me.TabPage_thtx.UseVisualStyleBackColor = True
        '
        'frmreport_zhkc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 555)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmreport_zhkc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "库存报表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage_kcfind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_kchzb As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_kcmxb As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_kcbj As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_zxsp As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_dbstj As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_kcdb As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TabPage_zhyw As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_thtx As System.Windows.Forms.TabPage
End Class
