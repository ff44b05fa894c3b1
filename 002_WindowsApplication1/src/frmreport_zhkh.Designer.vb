<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_zhkh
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
        Me.TabPage_khyszb = New System.Windows.Forms.TabPage()
        Me.TabPage_khwlmx = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabPage_khxshz = New System.Windows.Forms.TabPage()
        Me.TabPage_khxsmx = New System.Windows.Forms.TabPage()
        Me.TabPage_khxssp = New System.Windows.Forms.TabPage()
        Me.TabPage_spxsjcy = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_kh = New System.Windows.Forms.TabPage()
        Me.TabPage_qkcsx = New System.Windows.Forms.TabPage()
        Me.TabPage_cqwjqdj = New System.Windows.Forms.TabPage()
        Me.TabPage_pf = New System.Windows.Forms.TabPage()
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
        Me.LBmain.Text = "客户报表"
        '
        'TabPage_khyszb
        '
        Me.TabPage_khyszb.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_khyszb.Name = "TabPage_khyszb"
        Me.TabPage_khyszb.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_khyszb.TabIndex = 3
        Me.TabPage_khyszb.Text = "客户应收帐簿"
        Me.TabPage_khyszb.UseVisualStyleBackColor = True
        '
        'TabPage_khwlmx
        '
        Me.TabPage_khwlmx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_khwlmx.Name = "TabPage_khwlmx"
        Me.TabPage_khwlmx.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_khwlmx.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_khwlmx.TabIndex = 0
        Me.TabPage_khwlmx.Text = "往来明细帐"
        Me.TabPage_khwlmx.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1068, 50)
        Me.Panel1.TabIndex = 41
        '
        'TabPage_khxshz
        '
        Me.TabPage_khxshz.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_khxshz.Name = "TabPage_khxshz"
        Me.TabPage_khxshz.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_khxshz.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_khxshz.TabIndex = 1
        Me.TabPage_khxshz.Text = "销售汇总"
        Me.TabPage_khxshz.UseVisualStyleBackColor = True
        '
        'TabPage_khxsmx
        '
        Me.TabPage_khxsmx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_khxsmx.Name = "TabPage_khxsmx"
        Me.TabPage_khxsmx.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_khxsmx.TabIndex = 2
        Me.TabPage_khxsmx.Text = "销售明细"
        Me.TabPage_khxsmx.UseVisualStyleBackColor = True
        '
        'TabPage_khxssp
        '
        Me.TabPage_khxssp.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_khxssp.Name = "TabPage_khxssp"
        Me.TabPage_khxssp.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_khxssp.TabIndex = 15
        Me.TabPage_khxssp.Text = "客户销售商品查询"
        Me.TabPage_khxssp.UseVisualStyleBackColor = True
        '
        'TabPage_spxsjcy
        '
        Me.TabPage_spxsjcy.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_spxsjcy.Name = "TabPage_spxsjcy"
        Me.TabPage_spxsjcy.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_spxsjcy.TabIndex = 4
        Me.TabPage_spxsjcy.Text = "商品销售价差异"
        Me.TabPage_spxsjcy.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_kh)
        Me.TabControl1.Controls.Add(Me.TabPage_pf)
        Me.TabControl1.Controls.Add(Me.TabPage_khyszb)
        Me.TabControl1.Controls.Add(Me.TabPage_khwlmx)
        Me.TabControl1.Controls.Add(Me.TabPage_khxshz)
        Me.TabControl1.Controls.Add(Me.TabPage_khxsmx)
        Me.TabControl1.Controls.Add(Me.TabPage_khxssp)
        Me.TabControl1.Controls.Add(Me.TabPage_spxsjcy)
        Me.TabControl1.Controls.Add(Me.TabPage_qkcsx)
        Me.TabControl1.Controls.Add(Me.TabPage_cqwjqdj)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1068, 638)
        Me.TabControl1.TabIndex = 40
        '
        'TabPage_kh
        '
        Me.TabPage_kh.Location = New System.Drawing.Point(4, 83)
        Me.TabPage_kh.Name = "TabPage_kh"
        Me.TabPage_kh.Size = New System.Drawing.Size(1060, 551)
        Me.TabPage_kh.TabIndex = 17
        Me.TabPage_kh.Text = "客户查询"
        Me.TabPage_kh.UseVisualStyleBackColor = True
        '
        'TabPage_qkcsx
        '
        Me.TabPage_qkcsx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_qkcsx.Name = "TabPage_qkcsx"
        Me.TabPage_qkcsx.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_qkcsx.TabIndex = 16
        Me.TabPage_qkcsx.Text = "欠款超上限的客户"
        Me.TabPage_qkcsx.UseVisualStyleBackColor = True
        '
        'TabPage_cqwjqdj
        '
        Me.TabPage_cqwjqdj.Location = New System.Drawing.Point(4, 83)
        Me.TabPage_cqwjqdj.Name = "TabPage_cqwjqdj"
        Me.TabPage_cqwjqdj.Size = New System.Drawing.Size(1060, 551)
        Me.TabPage_cqwjqdj.TabIndex = 5
        Me.TabPage_cqwjqdj.Text = "超期未结清的单据"
        Me.TabPage_cqwjqdj.UseVisualStyleBackColor = True
        '
        'TabPage_pf
        '
        Me.TabPage_pf.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_pf.Name = "TabPage_pf"
        Me.TabPage_pf.Size = New System.Drawing.Size(1060, 592)
        Me.TabPage_pf.TabIndex = 18
        Me.TabPage_pf.Text = "批发单"
        Me.TabPage_pf.UseVisualStyleBackColor = True
        '
        'frmreport_zhkh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1068, 688)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmreport_zhkh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "客户报表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TabPage_khyszb As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_khwlmx As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage_khxshz As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_khxsmx As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_khxssp As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_spxsjcy As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_qkcsx As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_cqwjqdj As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_kh As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_pf As System.Windows.Forms.TabPage
End Class
