<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmzj_zjset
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Btnchg = New System.Windows.Forms.Button()
        Me.Btnusergroup = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'Btnchg
        '
        Me.Btnchg.Location = New System.Drawing.Point(12, 10)
        Me.Btnchg.Name = "Btnchg"
        Me.Btnchg.Size = New System.Drawing.Size(160, 30)
        Me.Btnchg.TabIndex = 0
        Me.Btnchg.Text = "&C 修改选中类别的租金"
        Me.Btnchg.UseVisualStyleBackColor = True
        '
        'Btnusergroup
        '
        Me.Btnusergroup.Location = New System.Drawing.Point(180, 10)
        Me.Btnusergroup.Name = "Btnusergroup"
        Me.Btnusergroup.Size = New System.Drawing.Size(130, 30)
        Me.Btnusergroup.TabIndex = 1
        Me.Btnusergroup.Text = "&U 租借用户分类"
        Me.Btnusergroup.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.Location = New System.Drawing.Point(318, 10)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(90, 30)
        Me.Btnclose.TabIndex = 2
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.Location = New System.Drawing.Point(0, 48)
        Me.DGV.Name = "DGV"
        Me.DGV.Size = New System.Drawing.Size(760, 432)
        Me.DGV.TabIndex = 3
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.ReadOnly = True
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'frmzj_zjset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Btnclose)
        Me.Controls.Add(Me.Btnusergroup)
        Me.Controls.Add(Me.Btnchg)
        Me.CancelButton = Me.Btnclose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmzj_zjset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "租金设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btnchg As System.Windows.Forms.Button
    Friend WithEvents Btnusergroup As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
End Class
