<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_zhcg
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
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_spfind = New System.Windows.Forms.TabPage()
        Me.TabPage_gysfind = New System.Windows.Forms.TabPage()
        Me.TabPage_jh = New System.Windows.Forms.TabPage()
        Me.TabPage_spcghz = New System.Windows.Forms.TabPage()
        Me.TabPage_spcgmx = New System.Windows.Forms.TabPage()
        Me.TabPage_cgph = New System.Windows.Forms.TabPage()
        Me.TabPage_spjxmx = New System.Windows.Forms.TabPage()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.LBmain.Text = "采购报表"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(966, 50)
        Me.Panel1.TabIndex = 47
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_spfind)
        Me.TabControl1.Controls.Add(Me.TabPage_gysfind)
        Me.TabControl1.Controls.Add(Me.TabPage_jh)
        Me.TabControl1.Controls.Add(Me.TabPage_spcghz)
        Me.TabControl1.Controls.Add(Me.TabPage_spcgmx)
        Me.TabControl1.Controls.Add(Me.TabPage_cgph)
        Me.TabControl1.Controls.Add(Me.TabPage_spjxmx)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(966, 565)
        Me.TabControl1.TabIndex = 48
        '
        'TabPage_spfind
        '
        Me.TabPage_spfind.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_spfind.Name = "TabPage_spfind"
        Me.TabPage_spfind.Size = New System.Drawing.Size(958, 519)
        Me.TabPage_spfind.TabIndex = 20
        Me.TabPage_spfind.Text = "商品查询"
        Me.TabPage_spfind.UseVisualStyleBackColor = True
        '
        'TabPage_gysfind
        '
        Me.TabPage_gysfind.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_gysfind.Name = "TabPage_gysfind"
        Me.TabPage_gysfind.Size = New System.Drawing.Size(958, 519)
        Me.TabPage_gysfind.TabIndex = 21
        Me.TabPage_gysfind.Text = "供应商查询"
        Me.TabPage_gysfind.UseVisualStyleBackColor = True
        '
        'TabPage_jh
        '
        Me.TabPage_jh.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_jh.Name = "TabPage_jh"
        Me.TabPage_jh.Size = New System.Drawing.Size(958, 519)
        Me.TabPage_jh.TabIndex = 23
        Me.TabPage_jh.Text = "进货单"
        Me.TabPage_jh.UseVisualStyleBackColor = True
        '
        'TabPage_spcghz
        '
        Me.TabPage_spcghz.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_spcghz.Name = "TabPage_spcghz"
        Me.TabPage_spcghz.Size = New System.Drawing.Size(958, 519)
        Me.TabPage_spcghz.TabIndex = 15
        Me.TabPage_spcghz.Text = "商品采购汇总"
        Me.TabPage_spcghz.UseVisualStyleBackColor = True
        '
        'TabPage_spcgmx
        '
        Me.TabPage_spcgmx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_spcgmx.Name = "TabPage_spcgmx"
        Me.TabPage_spcgmx.Size = New System.Drawing.Size(958, 519)
        Me.TabPage_spcgmx.TabIndex = 4
        Me.TabPage_spcgmx.Text = "商品采购明细"
        Me.TabPage_spcgmx.UseVisualStyleBackColor = True
        '
        'TabPage_cgph
        '
        Me.TabPage_cgph.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_cgph.Name = "TabPage_cgph"
        Me.TabPage_cgph.Size = New System.Drawing.Size(958, 519)
        Me.TabPage_cgph.TabIndex = 22
        Me.TabPage_cgph.Text = "采购排行"
        Me.TabPage_cgph.UseVisualStyleBackColor = True
        '
        'TabPage_spjxmx
        '
        Me.TabPage_spjxmx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_spjxmx.Name = "TabPage_spjxmx"
        Me.TabPage_spjxmx.Size = New System.Drawing.Size(958, 519)
        Me.TabPage_spjxmx.TabIndex = 24
        Me.TabPage_spjxmx.Text = "商品进销明细"
        Me.TabPage_spjxmx.UseVisualStyleBackColor = True
        '
        'frmreport_zhcg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 615)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmreport_zhcg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "采购报表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_spfind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_spcghz As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_spcgmx As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_gysfind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_cgph As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_jh As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_spjxmx As System.Windows.Forms.TabPage
End Class
