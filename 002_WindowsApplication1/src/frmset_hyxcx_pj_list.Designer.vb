<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_pj_list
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.btnfk_dgvset = New System.Windows.Forms.Button()
        Me.Btnfk_del = New System.Windows.Forms.Button()
        Me.btnfk_hf = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnlookdd = New System.Windows.Forms.Button()
        Me.btnlooksp = New System.Windows.Forms.Button()
        Me.btnfk_find = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panfind = New System.Windows.Forms.Panel()
        Me.cmbhf_state = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panfind.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(454, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 7
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 158)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1012, 523)
        Me.DGV.TabIndex = 47
        '
        'btnfk_dgvset
        '
        Me.btnfk_dgvset.AutoSize = True
        Me.btnfk_dgvset.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfk_dgvset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfk_dgvset.Location = New System.Drawing.Point(379, 5)
        Me.btnfk_dgvset.Name = "btnfk_dgvset"
        Me.btnfk_dgvset.Size = New System.Drawing.Size(75, 30)
        Me.btnfk_dgvset.TabIndex = 5
        Me.btnfk_dgvset.Text = "表格设置"
        Me.btnfk_dgvset.UseVisualStyleBackColor = True
        '
        'Btnfk_del
        '
        Me.Btnfk_del.AutoSize = True
        Me.Btnfk_del.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnfk_del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnfk_del.Location = New System.Drawing.Point(154, 5)
        Me.Btnfk_del.Name = "Btnfk_del"
        Me.Btnfk_del.Size = New System.Drawing.Size(75, 30)
        Me.Btnfk_del.TabIndex = 6
        Me.Btnfk_del.Text = "删除"
        Me.Btnfk_del.UseVisualStyleBackColor = True
        '
        'btnfk_hf
        '
        Me.btnfk_hf.AutoSize = True
        Me.btnfk_hf.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfk_hf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfk_hf.Location = New System.Drawing.Point(79, 5)
        Me.btnfk_hf.Name = "btnfk_hf"
        Me.btnfk_hf.Size = New System.Drawing.Size(75, 30)
        Me.btnfk_hf.TabIndex = 2
        Me.btnfk_hf.Text = "查看\回复"
        Me.btnfk_hf.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1012, 35)
        Me.Panel1.TabIndex = 46
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(178, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "客户评价 和 回复"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnclose)
        Me.Panel5.Controls.Add(Me.btnfk_dgvset)
        Me.Panel5.Controls.Add(Me.btnlookdd)
        Me.Panel5.Controls.Add(Me.btnlooksp)
        Me.Panel5.Controls.Add(Me.Btnfk_del)
        Me.Panel5.Controls.Add(Me.btnfk_hf)
        Me.Panel5.Controls.Add(Me.btnfk_find)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Size = New System.Drawing.Size(668, 40)
        Me.Panel5.TabIndex = 1
        '
        'btnlookdd
        '
        Me.btnlookdd.AutoSize = True
        Me.btnlookdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlookdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlookdd.Location = New System.Drawing.Point(304, 5)
        Me.btnlookdd.Name = "btnlookdd"
        Me.btnlookdd.Size = New System.Drawing.Size(75, 30)
        Me.btnlookdd.TabIndex = 9
        Me.btnlookdd.Text = "查看订单"
        Me.btnlookdd.UseVisualStyleBackColor = True
        '
        'btnlooksp
        '
        Me.btnlooksp.AutoSize = True
        Me.btnlooksp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlooksp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooksp.Location = New System.Drawing.Point(229, 5)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(75, 30)
        Me.btnlooksp.TabIndex = 8
        Me.btnlooksp.Text = "查看商品"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'btnfk_find
        '
        Me.btnfk_find.AutoSize = True
        Me.btnfk_find.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfk_find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfk_find.Location = New System.Drawing.Point(4, 5)
        Me.btnfk_find.Name = "btnfk_find"
        Me.btnfk_find.Size = New System.Drawing.Size(75, 30)
        Me.btnfk_find.TabIndex = 0
        Me.btnfk_find.Text = "刷新"
        Me.btnfk_find.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1012, 44)
        Me.Panel3.TabIndex = 48
        '
        'Panfind
        '
        Me.Panfind.BackColor = System.Drawing.Color.Gainsboro
        Me.Panfind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panfind.Controls.Add(Me.cmbhf_state)
        Me.Panfind.Controls.Add(Me.Label2)
        Me.Panfind.Controls.Add(Me.Label10)
        Me.Panfind.Controls.Add(Me.txthykh)
        Me.Panfind.Controls.Add(Me.DTPrq2)
        Me.Panfind.Controls.Add(Me.DTPrq1)
        Me.Panfind.Controls.Add(Me.Label1)
        Me.Panfind.Controls.Add(Me.Label29)
        Me.Panfind.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panfind.Location = New System.Drawing.Point(0, 79)
        Me.Panfind.Name = "Panfind"
        Me.Panfind.Size = New System.Drawing.Size(1012, 79)
        Me.Panfind.TabIndex = 53
        '
        'cmbhf_state
        '
        Me.cmbhf_state.FormattingEnabled = True
        Me.cmbhf_state.Location = New System.Drawing.Point(653, 20)
        Me.cmbhf_state.Name = "cmbhf_state"
        Me.cmbhf_state.Size = New System.Drawing.Size(152, 20)
        Me.cmbhf_state.TabIndex = 692
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(564, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 691
        Me.Label2.Text = "评价回复状态:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(282, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 690
        Me.Label10.Text = "会员卡号:"
        '
        'txthykh
        '
        Me.txthykh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthykh.Location = New System.Drawing.Point(348, 20)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(134, 21)
        Me.txthykh.TabIndex = 687
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(79, 44)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq2.TabIndex = 686
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(79, 16)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq1.TabIndex = 685
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 689
        Me.Label1.Text = "终止日期:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(14, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 688
        Me.Label29.Text = "起始日期:"
        '
        'frmset_hyxcx_pj_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1012, 681)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panfind)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx_pj_list"
        Me.Text = "frmset_hyxcx_pj_list"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panfind.ResumeLayout(False)
        Me.Panfind.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents btnfk_dgvset As System.Windows.Forms.Button
    Friend WithEvents Btnfk_del As System.Windows.Forms.Button
    Friend WithEvents btnfk_hf As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnfk_find As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnlooksp As System.Windows.Forms.Button
    Friend WithEvents btnlookdd As System.Windows.Forms.Button
    Friend WithEvents Panfind As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbhf_state As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
