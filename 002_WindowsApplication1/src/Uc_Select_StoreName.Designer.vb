<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uc_Select_StoreName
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
        Me.dgvStoreName = New System.Windows.Forms.DataGridView()
        CType(Me.dgvStoreName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvStoreName
        '
        Me.dgvStoreName.AllowUserToAddRows = False
        Me.dgvStoreName.AllowUserToDeleteRows = False
        Me.dgvStoreName.AllowUserToResizeRows = False
        Me.dgvStoreName.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvStoreName.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStoreName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStoreName.Location = New System.Drawing.Point(0, 0)
        Me.dgvStoreName.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvStoreName.Name = "dgvStoreName"
        Me.dgvStoreName.ReadOnly = True
        Me.dgvStoreName.RowHeadersVisible = False
        Me.dgvStoreName.RowTemplate.Height = 23
        Me.dgvStoreName.Size = New System.Drawing.Size(451, 340)
        Me.dgvStoreName.TabIndex = 655
        '
        'Uc_Select_StoreName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgvStoreName)
        Me.Name = "Uc_Select_StoreName"
        Me.Size = New System.Drawing.Size(451, 340)
        CType(Me.dgvStoreName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvStoreName As DataGridView
End Class
