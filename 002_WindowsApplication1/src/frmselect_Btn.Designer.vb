<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_Btn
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmselect_Btn))
        Me.FlowLayoutDoc = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.btndoc_down = New System.Windows.Forms.Button()
        Me.btndoc_up = New System.Windows.Forms.Button()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutDoc
        '
        Me.FlowLayoutDoc.AutoScroll = True
        Me.FlowLayoutDoc.BackColor = System.Drawing.Color.Gainsboro
        Me.FlowLayoutDoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutDoc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutDoc.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutDoc.Margin = New System.Windows.Forms.Padding(1)
        Me.FlowLayoutDoc.Name = "FlowLayoutDoc"
        Me.FlowLayoutDoc.Size = New System.Drawing.Size(400, 355)
        Me.FlowLayoutDoc.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Panel4.Controls.Add(Me.btnexit)
        Me.Panel4.Controls.Add(Me.btndoc_down)
        Me.Panel4.Controls.Add(Me.btndoc_up)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(400, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(82, 355)
        Me.Panel4.TabIndex = 7
        '
        'btnexit
        '
        Me.btnexit.AutoSize = True
        Me.btnexit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnexit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnexit.Location = New System.Drawing.Point(0, 297)
        Me.btnexit.Margin = New System.Windows.Forms.Padding(1)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(82, 58)
        Me.btnexit.TabIndex = 35
        Me.btnexit.Text = "Esc取消"
        Me.btnexit.UseVisualStyleBackColor = True
        '
        'btndoc_down
        '
        Me.btndoc_down.BackColor = System.Drawing.Color.Transparent
        Me.btndoc_down.BackgroundImage = CType(resources.GetObject("btndoc_down.BackgroundImage"), System.Drawing.Image)
        Me.btndoc_down.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndoc_down.FlatAppearance.BorderSize = 0
        Me.btndoc_down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndoc_down.Location = New System.Drawing.Point(17, 89)
        Me.btndoc_down.Margin = New System.Windows.Forms.Padding(2)
        Me.btndoc_down.Name = "btndoc_down"
        Me.btndoc_down.Size = New System.Drawing.Size(54, 71)
        Me.btndoc_down.TabIndex = 10
        Me.btndoc_down.UseVisualStyleBackColor = False
        '
        'btndoc_up
        '
        Me.btndoc_up.BackColor = System.Drawing.Color.Transparent
        Me.btndoc_up.BackgroundImage = CType(resources.GetObject("btndoc_up.BackgroundImage"), System.Drawing.Image)
        Me.btndoc_up.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndoc_up.FlatAppearance.BorderSize = 0
        Me.btndoc_up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndoc_up.Location = New System.Drawing.Point(17, 11)
        Me.btndoc_up.Margin = New System.Windows.Forms.Padding(2)
        Me.btndoc_up.Name = "btndoc_up"
        Me.btndoc_up.Size = New System.Drawing.Size(54, 71)
        Me.btndoc_up.TabIndex = 9
        Me.btndoc_up.UseVisualStyleBackColor = False
        '
        'frmselect_Btn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnexit
        Me.ClientSize = New System.Drawing.Size(482, 355)
        Me.ControlBox = False
        Me.Controls.Add(Me.FlowLayoutDoc)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "frmselect_Btn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选取"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutDoc As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btndoc_down As System.Windows.Forms.Button
    Friend WithEvents btndoc_up As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
End Class
