<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uc_Gys
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.components = New System.ComponentModel.Container()
        Me.btngys_add_look = New System.Windows.Forms.Button()
        Me.BtnGEt = New System.Windows.Forms.Button()
        Me.lbmc = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_gys = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.查看供应商信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新增供应商ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmbgys = New WindowsApplication1.ComboboxBhMc()
        Me.ContextMenuStrip_gys.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btngys_add_look
        '
        Me.btngys_add_look.Font = New System.Drawing.Font("宋体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btngys_add_look.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btngys_add_look.Location = New System.Drawing.Point(42, 3)
        Me.btngys_add_look.Margin = New System.Windows.Forms.Padding(4)
        Me.btngys_add_look.Name = "btngys_add_look"
        Me.btngys_add_look.Size = New System.Drawing.Size(29, 25)
        Me.btngys_add_look.TabIndex = 1
        Me.btngys_add_look.Text = "▼"
        Me.btngys_add_look.UseVisualStyleBackColor = True
        '
        'BtnGEt
        '
        Me.BtnGEt.Image = My.Resources.Resources.放大镜
        Me.BtnGEt.Location = New System.Drawing.Point(6, 3)
        Me.BtnGEt.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnGEt.Name = "BtnGEt"
        Me.BtnGEt.Size = New System.Drawing.Size(35, 25)
        Me.BtnGEt.TabIndex = 0
        Me.BtnGEt.UseVisualStyleBackColor = True
        '
        'lbmc
        '
        Me.lbmc.AutoSize = True
        Me.lbmc.Location = New System.Drawing.Point(4, 10)
        Me.lbmc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbmc.Name = "lbmc"
        Me.lbmc.Size = New System.Drawing.Size(67, 15)
        Me.lbmc.TabIndex = 60
        Me.lbmc.Text = "供应商:"
        '
        'ContextMenuStrip_gys
        '
        Me.ContextMenuStrip_gys.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看供应商信息ToolStripMenuItem, Me.新增供应商ToolStripMenuItem})
        Me.ContextMenuStrip_gys.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip_gys.Size = New System.Drawing.Size(154, 52)
        '
        '查看供应商信息ToolStripMenuItem
        '
        Me.查看供应商信息ToolStripMenuItem.Name = "查看供应商信息ToolStripMenuItem"
        Me.查看供应商信息ToolStripMenuItem.Size = New System.Drawing.Size(153, 24)
        Me.查看供应商信息ToolStripMenuItem.Text = "查看供应商"
        '
        '新增供应商ToolStripMenuItem
        '
        Me.新增供应商ToolStripMenuItem.Name = "新增供应商ToolStripMenuItem"
        Me.新增供应商ToolStripMenuItem.Size = New System.Drawing.Size(153, 24)
        Me.新增供应商ToolStripMenuItem.Text = "新增供应商"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbmc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(75, 32)
        Me.Panel1.TabIndex = 62
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btngys_add_look)
        Me.Panel2.Controls.Add(Me.BtnGEt)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(263, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(75, 32)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmbgys)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(75, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.Panel3.Size = New System.Drawing.Size(188, 32)
        Me.Panel3.TabIndex = 0
        '
        'cmbgys
        '
        Me.cmbgys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbgys.FormattingEnabled = True
        Me.cmbgys.Location = New System.Drawing.Point(0, 4)
        Me.cmbgys.Name = "cmbgys"
        Me.cmbgys.Size = New System.Drawing.Size(188, 23)
        Me.cmbgys.TabIndex = 0
        '
        'Uc_Gys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Uc_Gys"
        Me.Size = New System.Drawing.Size(338, 32)
        Me.ContextMenuStrip_gys.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btngys_add_look As System.Windows.Forms.Button
    Friend WithEvents BtnGEt As System.Windows.Forms.Button
    Friend WithEvents lbmc As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip_gys As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 查看供应商信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新增供应商ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmbgys As ComboboxBhMc
End Class
