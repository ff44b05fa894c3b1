<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_Select_Ck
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DGVCK = New System.Windows.Forms.DataGridView
        Me.Lbtitle = New System.Windows.Forms.Label
        Me.PanTitle = New System.Windows.Forms.Panel
        Me.cmbck = New System.Windows.Forms.ComboBox
        CType(Me.DGVCK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVCK
        '
        Me.DGVCK.AllowUserToAddRows = False
        Me.DGVCK.AllowUserToDeleteRows = False
        Me.DGVCK.AllowUserToResizeRows = False
        Me.DGVCK.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVCK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVCK.Location = New System.Drawing.Point(0, 25)
        Me.DGVCK.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVCK.Name = "DGVCK"
        Me.DGVCK.ReadOnly = True
        Me.DGVCK.RowHeadersVisible = False
        Me.DGVCK.RowTemplate.Height = 23
        Me.DGVCK.Size = New System.Drawing.Size(271, 219)
        Me.DGVCK.TabIndex = 652
        '
        'Lbtitle
        '
        Me.Lbtitle.AutoSize = True
        Me.Lbtitle.Location = New System.Drawing.Point(1, 6)
        Me.Lbtitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbtitle.Name = "Lbtitle"
        Me.Lbtitle.Size = New System.Drawing.Size(157, 15)
        Me.Lbtitle.TabIndex = 653
        Me.Lbtitle.Text = "显示指定仓库的库存:"
        '
        'PanTitle
        '
        Me.PanTitle.Controls.Add(Me.cmbck)
        Me.PanTitle.Controls.Add(Me.Lbtitle)
        Me.PanTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanTitle.Name = "PanTitle"
        Me.PanTitle.Size = New System.Drawing.Size(271, 25)
        Me.PanTitle.TabIndex = 654
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(275, 12)
        Me.cmbck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(135, 23)
        Me.cmbck.TabIndex = 655
        Me.cmbck.Visible = False
        '
        'UC_Select_Ck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.DGVCK)
        Me.Controls.Add(Me.PanTitle)
        Me.Name = "UC_Select_Ck"
        Me.Size = New System.Drawing.Size(271, 244)
        CType(Me.DGVCK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanTitle.ResumeLayout(False)
        Me.PanTitle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVCK As System.Windows.Forms.DataGridView
    Friend WithEvents Lbtitle As System.Windows.Forms.Label
    Friend WithEvents PanTitle As System.Windows.Forms.Panel
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox

End Class
