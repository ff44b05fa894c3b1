Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_chat_send_img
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.btnpaste = New System.Windows.Forms.Button()
        Me.btnpastefile = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.btnpastefile)
        Me.Panel2.Controls.Add(Me.btnpaste)
        Me.Panel2.Controls.Add(Me.btnadd)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(8, 20, 8, 0)
        Me.Panel2.Size = New System.Drawing.Size(231, 250)
        Me.Panel2.TabIndex = 1
        '
        'btnadd
        '
        Me.btnadd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnadd.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnadd.Location = New System.Drawing.Point(8, 20)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(215, 52)
        Me.btnadd.TabIndex = 0
        Me.btnadd.Text = "选择图片文件"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'btnpaste
        '
        Me.btnpaste.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnpaste.Location = New System.Drawing.Point(8, 72)
        Me.btnpaste.Name = "btnpaste"
        Me.btnpaste.Size = New System.Drawing.Size(215, 52)
        Me.btnpaste.TabIndex = 1
        Me.btnpaste.Text = "从截图导入"
        Me.btnpaste.UseVisualStyleBackColor = True
        '
        'btnpastefile
        '
        Me.btnpastefile.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnpastefile.Location = New System.Drawing.Point(8, 124)
        Me.btnpastefile.Name = "btnpastefile"
        Me.btnpastefile.Size = New System.Drawing.Size(215, 52)
        Me.btnpastefile.TabIndex = 2
        Me.btnpastefile.Text = "从复制文件导入"
        Me.btnpastefile.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnclose.Location = New System.Drawing.Point(8, 176)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(215, 52)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "取 消"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_chat_send_img
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(231, 258)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Name = "frmset_hyxcx_chat_send_img"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "发送图片"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnpastefile As System.Windows.Forms.Button
    Friend WithEvents btnpaste As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
