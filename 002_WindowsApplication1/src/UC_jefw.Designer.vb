<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_jefw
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
        Me.cmbje_Gs = New System.Windows.Forms.ComboBox()
        Me.txtje2 = New System.Windows.Forms.TextBox()
        Me.txtje1 = New System.Windows.Forms.TextBox()
        Me.ChkFind_je = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'cmbje_Gs
        '
        Me.cmbje_Gs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbje_Gs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbje_Gs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbje_Gs.FormattingEnabled = True
        Me.cmbje_Gs.Location = New System.Drawing.Point(113, 6)
        Me.cmbje_Gs.Name = "cmbje_Gs"
        Me.cmbje_Gs.Size = New System.Drawing.Size(88, 20)
        Me.cmbje_Gs.TabIndex = 735
        '
        'txtje2
        '
        Me.txtje2.Location = New System.Drawing.Point(278, 5)
        Me.txtje2.Name = "txtje2"
        Me.txtje2.Size = New System.Drawing.Size(62, 21)
        Me.txtje2.TabIndex = 737
        '
        'txtje1
        '
        Me.txtje1.Location = New System.Drawing.Point(210, 5)
        Me.txtje1.Name = "txtje1"
        Me.txtje1.Size = New System.Drawing.Size(62, 21)
        Me.txtje1.TabIndex = 736
        '
        'ChkFind_je
        '
        Me.ChkFind_je.AutoSize = True
        Me.ChkFind_je.Location = New System.Drawing.Point(5, 10)
        Me.ChkFind_je.Name = "ChkFind_je"
        Me.ChkFind_je.Size = New System.Drawing.Size(102, 16)
        Me.ChkFind_je.TabIndex = 734
        Me.ChkFind_je.Text = "单据金额范围:"
        Me.ChkFind_je.UseVisualStyleBackColor = True
        '
        'uc_jefw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbje_Gs)
        Me.Controls.Add(Me.txtje2)
        Me.Controls.Add(Me.txtje1)
        Me.Controls.Add(Me.ChkFind_je)
        Me.Name = "uc_jefw"
        Me.Size = New System.Drawing.Size(345, 30)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbje_Gs As System.Windows.Forms.ComboBox
    Friend WithEvents txtje2 As System.Windows.Forms.TextBox
    Friend WithEvents txtje1 As System.Windows.Forms.TextBox
    Friend WithEvents ChkFind_je As System.Windows.Forms.CheckBox

End Class
