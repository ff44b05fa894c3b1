<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_sp_group_list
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
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtmc = New System.Windows.Forms.TextBox
        Me.btnfk_find = New System.Windows.Forms.Button
        Me.LBmain = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnclose = New System.Windows.Forms.Button
        Me.btnfk_dgvset = New System.Windows.Forms.Button
        Me.Btndel = New System.Windows.Forms.Button
        Me.btnlook = New System.Windows.Forms.Button
        Me.btnadd = New System.Windows.Forms.Button
        Me.Panfind = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtspmc = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txttxm = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panfind.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 221)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(956, 434)
        Me.DGV.TabIndex = 54
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 690
        Me.Label10.Text = "分组名称:"
        '
        'txtmc
        '
        Me.txtmc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmc.Location = New System.Drawing.Point(79, 18)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(234, 21)
        Me.txtmc.TabIndex = 687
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
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品分组清单"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnclose)
        Me.Panel5.Controls.Add(Me.btnfk_dgvset)
        Me.Panel5.Controls.Add(Me.Btndel)
        Me.Panel5.Controls.Add(Me.btnlook)
        Me.Panel5.Controls.Add(Me.btnadd)
        Me.Panel5.Controls.Add(Me.btnfk_find)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Size = New System.Drawing.Size(668, 40)
        Me.Panel5.TabIndex = 1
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
        Me.Btndel.Location = New System.Drawing.Point(229, 5)
        Me.Btndel.Name = "Btndel"
        Me.Btndel.Size = New System.Drawing.Size(75, 30)
        Me.Btndel.TabIndex = 6
        Me.Btndel.Text = "删除"
        Me.Btndel.UseVisualStyleBackColor = True
        '
        'btnlook
        '
        Me.btnlook.AutoSize = True
        Me.btnlook.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlook.Location = New System.Drawing.Point(154, 5)
        Me.btnlook.Name = "btnlook"
        Me.btnlook.Size = New System.Drawing.Size(75, 30)
        Me.btnlook.TabIndex = 8
        Me.btnlook.Text = "查看/更改"
        Me.btnlook.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.AutoSize = True
        Me.btnadd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnadd.Location = New System.Drawing.Point(79, 5)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(75, 30)
        Me.btnadd.TabIndex = 9
        Me.btnadd.Text = "新增"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'Panfind
        '
        Me.Panfind.BackColor = System.Drawing.Color.Gainsboro
        Me.Panfind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panfind.Controls.Add(Me.Label4)
        Me.Panfind.Controls.Add(Me.Label3)
        Me.Panfind.Controls.Add(Me.Label2)
        Me.Panfind.Controls.Add(Me.txtspmc)
        Me.Panfind.Controls.Add(Me.Label1)
        Me.Panfind.Controls.Add(Me.txttxm)
        Me.Panfind.Controls.Add(Me.Label10)
        Me.Panfind.Controls.Add(Me.txtmc)
        Me.Panfind.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panfind.ForeColor = System.Drawing.Color.Black
        Me.Panfind.Location = New System.Drawing.Point(0, 79)
        Me.Panfind.Name = "Panfind"
        Me.Panfind.Size = New System.Drawing.Size(956, 142)
        Me.Panfind.TabIndex = 56
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(368, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 694
        Me.Label2.Text = "包含商品---品名:"
        '
        'txtspmc
        '
        Me.txtspmc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtspmc.Location = New System.Drawing.Point(487, 50)
        Me.txtspmc.Name = "txtspmc"
        Me.txtspmc.Size = New System.Drawing.Size(234, 21)
        Me.txtspmc.TabIndex = 693
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(368, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 692
        Me.Label1.Text = "包含商品---条形码:"
        '
        'txttxm
        '
        Me.txttxm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttxm.Location = New System.Drawing.Point(487, 16)
        Me.txttxm.Name = "txttxm"
        Me.txttxm.Size = New System.Drawing.Size(234, 21)
        Me.txttxm.TabIndex = 691
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 35)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(956, 44)
        Me.Panel3.TabIndex = 55
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(956, 35)
        Me.Panel1.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(11, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(761, 12)
        Me.Label3.TabIndex = 695
        Me.Label3.Text = "将多种同类商品分为一组，在【微商城】里选中其中一个商品下单购买时，会显示此组内其它商品的规格名称，可选择其中的一个商品下单购买"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(11, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(905, 12)
        Me.Label4.TabIndex = 696
        Me.Label4.Text = "如：一款商品有 红，黄，蓝 三种 ，在大洋软件里是创建为三个独立的商品档案， 当将它们成为一组后，搜索到其中一个商品，在下单时可选择组内的所有款式进行购买"
        '
        'frmset_hyxcx_sp_group_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(956, 655)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panfind)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx_sp_group_list"
        Me.Text = "frmset_hyxcx_sp_group_list"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panfind.ResumeLayout(False)
        Me.Panfind.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents btnfk_find As System.Windows.Forms.Button
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnfk_dgvset As System.Windows.Forms.Button
    Friend WithEvents Btndel As System.Windows.Forms.Button
    Friend WithEvents btnlook As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents Panfind As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtspmc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txttxm As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
