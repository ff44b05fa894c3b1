<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_yfmb_list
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnchg = New System.Windows.Forms.Button()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnfk_dgvset = New System.Windows.Forms.Button()
        Me.Btndel = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.Panfind = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnfk_find = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panfind.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 690
        Me.Label10.Text = "模板名称:"
        '
        'btnchg
        '
        Me.btnchg.AutoSize = True
        Me.btnchg.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchg.Location = New System.Drawing.Point(229, 5)
        Me.btnchg.Name = "btnchg"
        Me.btnchg.Size = New System.Drawing.Size(75, 30)
        Me.btnchg.TabIndex = 8
        Me.btnchg.Text = "更改"
        Me.btnchg.UseVisualStyleBackColor = True
        '
        'txthykh
        '
        Me.txthykh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthykh.Location = New System.Drawing.Point(88, 13)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(441, 21)
        Me.txthykh.TabIndex = 687
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 134)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(883, 405)
        Me.DGV.TabIndex = 55
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(379, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 7
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnfk_dgvset
        '
        Me.btnfk_dgvset.AutoSize = True
        Me.btnfk_dgvset.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfk_dgvset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfk_dgvset.Location = New System.Drawing.Point(304, 5)
        Me.btnfk_dgvset.Name = "btnfk_dgvset"
        Me.btnfk_dgvset.Size = New System.Drawing.Size(75, 30)
        Me.btnfk_dgvset.TabIndex = 5
        Me.btnfk_dgvset.Text = "表格设置"
        Me.btnfk_dgvset.UseVisualStyleBackColor = True
        '
        'Btndel
        '
        Me.Btndel.AutoSize = True
        Me.Btndel.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btndel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btndel.Location = New System.Drawing.Point(154, 5)
        Me.Btndel.Name = "Btndel"
        Me.Btndel.Size = New System.Drawing.Size(75, 30)
        Me.Btndel.TabIndex = 6
        Me.Btndel.Text = "删除"
        Me.Btndel.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.AutoSize = True
        Me.btnadd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnadd.Location = New System.Drawing.Point(79, 5)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(75, 30)
        Me.btnadd.TabIndex = 2
        Me.btnadd.Text = "新增"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'Panfind
        '
        Me.Panfind.BackColor = System.Drawing.Color.Gainsboro
        Me.Panfind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panfind.Controls.Add(Me.Label10)
        Me.Panfind.Controls.Add(Me.txthykh)
        Me.Panfind.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panfind.Location = New System.Drawing.Point(0, 79)
        Me.Panfind.Name = "Panfind"
        Me.Panfind.Size = New System.Drawing.Size(883, 55)
        Me.Panfind.TabIndex = 57
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(883, 35)
        Me.Panel1.TabIndex = 54
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "运费模板"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnclose)
        Me.Panel5.Controls.Add(Me.btnfk_dgvset)
        Me.Panel5.Controls.Add(Me.btnchg)
        Me.Panel5.Controls.Add(Me.Btndel)
        Me.Panel5.Controls.Add(Me.btnadd)
        Me.Panel5.Controls.Add(Me.btnfk_find)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Size = New System.Drawing.Size(668, 40)
        Me.Panel5.TabIndex = 1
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
        Me.Panel3.Size = New System.Drawing.Size(883, 44)
        Me.Panel3.TabIndex = 56
        '
        'frmset_hyxcx_yfmb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(883, 539)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panfind)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_hyxcx_yfmb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "运费模板"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panfind.ResumeLayout(False)
        Me.Panfind.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnchg As System.Windows.Forms.Button
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnfk_dgvset As System.Windows.Forms.Button
    Friend WithEvents Btndel As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents Panfind As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnfk_find As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
