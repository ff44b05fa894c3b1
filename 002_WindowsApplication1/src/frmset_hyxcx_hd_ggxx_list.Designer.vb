<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_hd_ggxx_list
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
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Btnhd_DgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnsaveorder = New System.Windows.Forms.Button()
        Me.btndgv_move_up = New System.Windows.Forms.Button()
        Me.btndgv_move_down = New System.Windows.Forms.Button()
        Me.Btnhd_del = New System.Windows.Forms.Button()
        Me.Btnhd_chg = New System.Windows.Forms.Button()
        Me.Btnhd_add = New System.Windows.Forms.Button()
        Me.btnselect = New System.Windows.Forms.Button()
        Me.Btnhd_Find = New System.Windows.Forms.Button()
        Me.Pansplist = New System.Windows.Forms.Panel()
        Me.lbreadme = New System.Windows.Forms.Label()
        Me.chkaloow_zx = New System.Windows.Forms.CheckBox()
        Me.btncreatqrcode_sjhdbh = New System.Windows.Forms.Button()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Pansplist.SuspendLayout()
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
        Me.DGV.Location = New System.Drawing.Point(0, 100)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(976, 606)
        Me.DGV.TabIndex = 41
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(976, 44)
        Me.Panel3.TabIndex = 42
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.Btnhd_DgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btnsaveorder)
        Me.Panel2.Controls.Add(Me.btndgv_move_up)
        Me.Panel2.Controls.Add(Me.btndgv_move_down)
        Me.Panel2.Controls.Add(Me.Btnhd_del)
        Me.Panel2.Controls.Add(Me.btncreatqrcode_sjhdbh)
        Me.Panel2.Controls.Add(Me.Btnhd_chg)
        Me.Panel2.Controls.Add(Me.Btnhd_add)
        Me.Panel2.Controls.Add(Me.btnselect)
        Me.Panel2.Controls.Add(Me.Btnhd_Find)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(972, 40)
        Me.Panel2.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(828, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 11
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Btnhd_DgvSet
        '
        Me.Btnhd_DgvSet.AutoSize = True
        Me.Btnhd_DgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnhd_DgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhd_DgvSet.Location = New System.Drawing.Point(753, 5)
        Me.Btnhd_DgvSet.Name = "Btnhd_DgvSet"
        Me.Btnhd_DgvSet.Size = New System.Drawing.Size(75, 30)
        Me.Btnhd_DgvSet.TabIndex = 10
        Me.Btnhd_DgvSet.Text = "表格设置"
        Me.Btnhd_DgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(666, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 9
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnsaveorder
        '
        Me.btnsaveorder.AutoSize = True
        Me.btnsaveorder.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsaveorder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsaveorder.Location = New System.Drawing.Point(579, 5)
        Me.btnsaveorder.Name = "btnsaveorder"
        Me.btnsaveorder.Size = New System.Drawing.Size(87, 30)
        Me.btnsaveorder.TabIndex = 8
        Me.btnsaveorder.Text = "保存前后顺序"
        Me.btnsaveorder.UseVisualStyleBackColor = True
        '
        'btndgv_move_up
        '
        Me.btndgv_move_up.AutoSize = True
        Me.btndgv_move_up.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_move_up.Location = New System.Drawing.Point(511, 5)
        Me.btndgv_move_up.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_up.Name = "btndgv_move_up"
        Me.btndgv_move_up.Size = New System.Drawing.Size(68, 30)
        Me.btndgv_move_up.TabIndex = 7
        Me.btndgv_move_up.Text = "&U 上移"
        Me.btndgv_move_up.UseVisualStyleBackColor = True
        '
        'btndgv_move_down
        '
        Me.btndgv_move_down.AutoSize = True
        Me.btndgv_move_down.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndgv_move_down.Location = New System.Drawing.Point(443, 5)
        Me.btndgv_move_down.Margin = New System.Windows.Forms.Padding(2)
        Me.btndgv_move_down.Name = "btndgv_move_down"
        Me.btndgv_move_down.Size = New System.Drawing.Size(68, 30)
        Me.btndgv_move_down.TabIndex = 6
        Me.btndgv_move_down.Text = "&B 下移"
        Me.btndgv_move_down.UseVisualStyleBackColor = True
        '
        'Btnhd_del
        '
        Me.Btnhd_del.AutoSize = True
        Me.Btnhd_del.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnhd_del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhd_del.Location = New System.Drawing.Point(389, 5)
        Me.Btnhd_del.Name = "Btnhd_del"
        Me.Btnhd_del.Size = New System.Drawing.Size(54, 30)
        Me.Btnhd_del.TabIndex = 5
        Me.Btnhd_del.Text = "删除"
        Me.Btnhd_del.UseVisualStyleBackColor = True
        '
        'Btnhd_chg
        '
        Me.Btnhd_chg.AutoSize = True
        Me.Btnhd_chg.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnhd_chg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhd_chg.Location = New System.Drawing.Point(197, 5)
        Me.Btnhd_chg.Name = "Btnhd_chg"
        Me.Btnhd_chg.Size = New System.Drawing.Size(93, 30)
        Me.Btnhd_chg.TabIndex = 3
        Me.Btnhd_chg.Text = "查看\更改信息"
        Me.Btnhd_chg.UseVisualStyleBackColor = True
        '
        'Btnhd_add
        '
        Me.Btnhd_add.AutoSize = True
        Me.Btnhd_add.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnhd_add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhd_add.Location = New System.Drawing.Point(122, 5)
        Me.Btnhd_add.Name = "Btnhd_add"
        Me.Btnhd_add.Size = New System.Drawing.Size(75, 30)
        Me.Btnhd_add.TabIndex = 2
        Me.Btnhd_add.Text = "添加信息"
        Me.Btnhd_add.UseVisualStyleBackColor = True
        '
        'btnselect
        '
        Me.btnselect.AutoSize = True
        Me.btnselect.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnselect.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnselect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnselect.Location = New System.Drawing.Point(58, 5)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(64, 30)
        Me.btnselect.TabIndex = 1
        Me.btnselect.Text = "选取"
        Me.btnselect.UseVisualStyleBackColor = True
        Me.btnselect.Visible = False
        '
        'Btnhd_Find
        '
        Me.Btnhd_Find.AutoSize = True
        Me.Btnhd_Find.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnhd_Find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhd_Find.Location = New System.Drawing.Point(4, 5)
        Me.Btnhd_Find.Name = "Btnhd_Find"
        Me.Btnhd_Find.Size = New System.Drawing.Size(54, 30)
        Me.Btnhd_Find.TabIndex = 0
        Me.Btnhd_Find.Text = "刷新"
        Me.Btnhd_Find.UseVisualStyleBackColor = True
        '
        'Pansplist
        '
        Me.Pansplist.Controls.Add(Me.lbreadme)
        Me.Pansplist.Controls.Add(Me.chkaloow_zx)
        Me.Pansplist.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pansplist.Location = New System.Drawing.Point(0, 44)
        Me.Pansplist.Name = "Pansplist"
        Me.Pansplist.Size = New System.Drawing.Size(976, 56)
        Me.Pansplist.TabIndex = 43
        '
        'lbreadme
        '
        Me.lbreadme.AutoSize = True
        Me.lbreadme.ForeColor = System.Drawing.Color.Blue
        Me.lbreadme.Location = New System.Drawing.Point(272, 21)
        Me.lbreadme.Name = "lbreadme"
        Me.lbreadme.Size = New System.Drawing.Size(41, 12)
        Me.lbreadme.TabIndex = 2
        Me.lbreadme.Text = "Label1"
        '
        'chkaloow_zx
        '
        Me.chkaloow_zx.AutoSize = True
        Me.chkaloow_zx.Location = New System.Drawing.Point(32, 20)
        Me.chkaloow_zx.Name = "chkaloow_zx"
        Me.chkaloow_zx.Size = New System.Drawing.Size(168, 16)
        Me.chkaloow_zx.TabIndex = 0
        Me.chkaloow_zx.Text = "仅显示当前期间有效的活动"
        Me.chkaloow_zx.UseVisualStyleBackColor = True
        '
        'btncreatqrcode_sjhdbh
        '
        Me.btncreatqrcode_sjhdbh.AutoSize = True
        Me.btncreatqrcode_sjhdbh.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncreatqrcode_sjhdbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreatqrcode_sjhdbh.Location = New System.Drawing.Point(290, 5)
        Me.btncreatqrcode_sjhdbh.Name = "btncreatqrcode_sjhdbh"
        Me.btncreatqrcode_sjhdbh.Size = New System.Drawing.Size(99, 30)
        Me.btncreatqrcode_sjhdbh.TabIndex = 4
        Me.btncreatqrcode_sjhdbh.Text = "生成活动二维码"
        Me.btncreatqrcode_sjhdbh.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_hd_ggxx_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(976, 706)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pansplist)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmset_hyxcx_hd_ggxx_list"
        Me.Text = "发布 : 公告信息 或 活动信息"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pansplist.ResumeLayout(False)
        Me.Pansplist.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnhd_DgvSet As System.Windows.Forms.Button
    Friend WithEvents Btnhd_del As System.Windows.Forms.Button
    Friend WithEvents Btnhd_chg As System.Windows.Forms.Button
    Friend WithEvents Btnhd_add As System.Windows.Forms.Button
    Friend WithEvents Btnhd_Find As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Pansplist As System.Windows.Forms.Panel
    Friend WithEvents chkaloow_zx As System.Windows.Forms.CheckBox
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents lbreadme As System.Windows.Forms.Label
    Friend WithEvents btndgv_move_up As System.Windows.Forms.Button
    Friend WithEvents btndgv_move_down As System.Windows.Forms.Button
    Friend WithEvents btnsaveorder As System.Windows.Forms.Button
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents btncreatqrcode_sjhdbh As System.Windows.Forms.Button
End Class
