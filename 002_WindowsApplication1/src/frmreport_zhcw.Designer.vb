<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_zhcw
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabPage_ywtx = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_szlbtj = New System.Windows.Forms.TabPage()
        Me.TabPage_szlbmx = New System.Windows.Forms.TabPage()
        Me.TabPage_dpyyqk = New System.Windows.Forms.TabPage()
        Me.TabPage_fdjgbj = New System.Windows.Forms.TabPage()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage_ywtx
        '
        Me.TabPage_ywtx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_ywtx.Name = "TabPage_ywtx"
        Me.TabPage_ywtx.Size = New System.Drawing.Size(894, 524)
        Me.TabPage_ywtx.TabIndex = 17
        Me.TabPage_ywtx.Text = "业务提醒"
        Me.TabPage_ywtx.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(902, 50)
        Me.Panel1.TabIndex = 45
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(13, 12)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(142, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "财务、运营"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_ywtx)
        Me.TabControl1.Controls.Add(Me.TabPage_szlbtj)
        Me.TabControl1.Controls.Add(Me.TabPage_szlbmx)
        Me.TabControl1.Controls.Add(Me.TabPage_dpyyqk)
        Me.TabControl1.Controls.Add(Me.TabPage_fdjgbj)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(902, 570)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage_szlbtj
        '
        Me.TabPage_szlbtj.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_szlbtj.Name = "TabPage_szlbtj"
        Me.TabPage_szlbtj.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_szlbtj.Size = New System.Drawing.Size(894, 524)
        Me.TabPage_szlbtj.TabIndex = 1
        Me.TabPage_szlbtj.Text = "收支类别统计"
        Me.TabPage_szlbtj.UseVisualStyleBackColor = True
        '
        'TabPage_szlbmx
        '
        Me.TabPage_szlbmx.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_szlbmx.Name = "TabPage_szlbmx"
        Me.TabPage_szlbmx.Size = New System.Drawing.Size(894, 524)
        Me.TabPage_szlbmx.TabIndex = 2
        Me.TabPage_szlbmx.Text = "收支类别明细"
        Me.TabPage_szlbmx.UseVisualStyleBackColor = True
        '
        'TabPage_dpyyqk
        '
        Me.TabPage_dpyyqk.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_dpyyqk.Name = "TabPage_dpyyqk"
        Me.TabPage_dpyyqk.Size = New System.Drawing.Size(894, 524)
        Me.TabPage_dpyyqk.TabIndex = 15
        Me.TabPage_dpyyqk.Text = "店铺运营情况"
        Me.TabPage_dpyyqk.UseVisualStyleBackColor = True
        '
        'TabPage_fdjgbj
        '
        Me.TabPage_fdjgbj.Location = New System.Drawing.Point(4, 42)
        Me.TabPage_fdjgbj.Name = "TabPage_fdjgbj"
        Me.TabPage_fdjgbj.Size = New System.Drawing.Size(894, 524)
        Me.TabPage_fdjgbj.TabIndex = 18
        Me.TabPage_fdjgbj.Text = "分店价格比较"
        Me.TabPage_fdjgbj.UseVisualStyleBackColor = True
        '
        'frmreport_zhcw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 620)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmreport_zhcw"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "财务、运营"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage_ywtx As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_szlbtj As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_szlbmx As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_dpyyqk As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_fdjgbj As System.Windows.Forms.TabPage
End Class
