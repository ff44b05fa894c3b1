<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmselect_hjh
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
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.lbmc = New System.Windows.Forms.Label()
        Me.txthjh = New System.Windows.Forms.TextBox()
        Me.btnselecthjh = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(243, 84)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(70, 32)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(169, 84)
        Me.btnok.Margin = New System.Windows.Forms.Padding(2)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(70, 32)
        Me.btnok.TabIndex = 2
        Me.btnok.Text = "&Y 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'lbmc
        '
        Me.lbmc.Location = New System.Drawing.Point(18, 51)
        Me.lbmc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbmc.Name = "lbmc"
        Me.lbmc.Size = New System.Drawing.Size(77, 12)
        Me.lbmc.TabIndex = 8
        Me.lbmc.Text = "请选择:"
        Me.lbmc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txthjh
        '
        Me.txthjh.Location = New System.Drawing.Point(104, 42)
        Me.txthjh.Name = "txthjh"
        Me.txthjh.Size = New System.Drawing.Size(209, 21)
        Me.txthjh.TabIndex = 0
        '
        'btnselecthjh
        '
        Me.btnselecthjh.Image = My.Resources.Resources.放大镜
        Me.btnselecthjh.Location = New System.Drawing.Point(319, 41)
        Me.btnselecthjh.Name = "btnselecthjh"
        Me.btnselecthjh.Size = New System.Drawing.Size(23, 21)
        Me.btnselecthjh.TabIndex = 1
        Me.btnselecthjh.TabStop = False
        Me.btnselecthjh.UseVisualStyleBackColor = True
        '
        'frmselect_hjh
        '
        Me.AcceptButton = Me.btnok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(381, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnselecthjh)
        Me.Controls.Add(Me.txthjh)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.lbmc)
        Me.Name = "frmselect_hjh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品存放货架位置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents lbmc As System.Windows.Forms.Label
    Friend WithEvents txthjh As System.Windows.Forms.TextBox
    Friend WithEvents btnselecthjh As System.Windows.Forms.Button
End Class
