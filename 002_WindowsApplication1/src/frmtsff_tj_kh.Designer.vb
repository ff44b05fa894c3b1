<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmtsff_tj_kh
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVkh = New System.Windows.Forms.DataGridView()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.btnlook_sp = New System.Windows.Forms.Button()
        Me.btnlook_kh = New System.Windows.Forms.Button()
        Me.BtnPrnkh = New System.Windows.Forms.Button()
        Me.DGVbk = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.BtnPrnbk = New System.Windows.Forms.Button()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.DGVkh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGVbk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panmain.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVkh
        '
        Me.DGVkh.AllowUserToAddRows = False
        Me.DGVkh.AllowUserToDeleteRows = False
        Me.DGVkh.AllowUserToOrderColumns = True
        Me.DGVkh.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVkh.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVkh.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVkh.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVkh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVkh.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVkh.Location = New System.Drawing.Point(0, 49)
        Me.DGVkh.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVkh.Name = "DGVkh"
        Me.DGVkh.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVkh.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVkh.RowTemplate.Height = 23
        Me.DGVkh.Size = New System.Drawing.Size(433, 467)
        Me.DGVkh.TabIndex = 3
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel1)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 58)
        Me.Pan_btn.Margin = New System.Windows.Forms.Padding(4)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(6)
        Me.Pan_btn.Size = New System.Drawing.Size(991, 54)
        Me.Pan_btn.TabIndex = 676
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.btnlook_sp)
        Me.Panel1.Controls.Add(Me.btnlook_kh)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(909, 38)
        Me.Panel1.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(216, 0)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(100, 38)
        Me.Btnclose.TabIndex = 8
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnlook_sp
        '
        Me.btnlook_sp.AutoSize = True
        Me.btnlook_sp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook_sp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlook_sp.Location = New System.Drawing.Point(108, 0)
        Me.btnlook_sp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnlook_sp.Name = "btnlook_sp"
        Me.btnlook_sp.Size = New System.Drawing.Size(108, 38)
        Me.btnlook_sp.TabIndex = 10
        Me.btnlook_sp.Text = "查看商品"
        Me.btnlook_sp.UseVisualStyleBackColor = True
        '
        'btnlook_kh
        '
        Me.btnlook_kh.AutoSize = True
        Me.btnlook_kh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook_kh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlook_kh.Location = New System.Drawing.Point(0, 0)
        Me.btnlook_kh.Margin = New System.Windows.Forms.Padding(4)
        Me.btnlook_kh.Name = "btnlook_kh"
        Me.btnlook_kh.Size = New System.Drawing.Size(108, 38)
        Me.btnlook_kh.TabIndex = 9
        Me.btnlook_kh.Text = "查看客户"
        Me.btnlook_kh.UseVisualStyleBackColor = True
        '
        'BtnPrnkh
        '
        Me.BtnPrnkh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrnkh.AutoSize = True
        Me.BtnPrnkh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnkh.Location = New System.Drawing.Point(321, 7)
        Me.BtnPrnkh.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrnkh.Name = "BtnPrnkh"
        Me.BtnPrnkh.Size = New System.Drawing.Size(108, 38)
        Me.BtnPrnkh.TabIndex = 5
        Me.BtnPrnkh.Text = "&P 打印、导出"
        Me.BtnPrnkh.UseVisualStyleBackColor = True
        '
        'DGVbk
        '
        Me.DGVbk.AllowUserToAddRows = False
        Me.DGVbk.AllowUserToDeleteRows = False
        Me.DGVbk.AllowUserToOrderColumns = True
        Me.DGVbk.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVbk.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVbk.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVbk.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGVbk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVbk.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVbk.Location = New System.Drawing.Point(0, 80)
        Me.DGVbk.Margin = New System.Windows.Forms.Padding(4)
        Me.DGVbk.Name = "DGVbk"
        Me.DGVbk.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVbk.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVbk.RowTemplate.Height = 23
        Me.DGVbk.Size = New System.Drawing.Size(554, 436)
        Me.DGVbk.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "分发的客户:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BtnPrnbk)
        Me.Panel4.Controls.Add(Me.cmbck)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(554, 80)
        Me.Panel4.TabIndex = 1
        '
        'BtnPrnbk
        '
        Me.BtnPrnbk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrnbk.AutoSize = True
        Me.BtnPrnbk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnbk.Location = New System.Drawing.Point(433, 7)
        Me.BtnPrnbk.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnPrnbk.Name = "BtnPrnbk"
        Me.BtnPrnbk.Size = New System.Drawing.Size(108, 38)
        Me.BtnPrnbk.TabIndex = 11
        Me.BtnPrnbk.Text = "&P 打印、导出"
        Me.BtnPrnbk.UseVisualStyleBackColor = True
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(176, 41)
        Me.cmbck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(170, 23)
        Me.cmbck.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "商品库存所在的仓库:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "接受分发的商品:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.BtnPrnkh)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(433, 49)
        Me.Panel2.TabIndex = 0
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Margin = New System.Windows.Forms.Padding(4)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(991, 58)
        Me.Panmain.TabIndex = 677
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(16, 19)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(260, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品分发_按客户统计"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 112)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGVkh)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGVbk)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
        Me.SplitContainer1.Size = New System.Drawing.Size(991, 516)
        Me.SplitContainer1.SplitterDistance = 433
        Me.SplitContainer1.TabIndex = 678
        '
        'frmtsff_tj_kh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 628)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Name = "frmtsff_tj_kh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品分发_按客户统计"
        CType(Me.DGVkh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGVbk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVkh As System.Windows.Forms.DataGridView
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrnkh As System.Windows.Forms.Button
    Friend WithEvents DGVbk As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnlook_sp As System.Windows.Forms.Button
    Friend WithEvents btnlook_kh As System.Windows.Forms.Button
    Friend WithEvents BtnPrnbk As System.Windows.Forms.Button
End Class
