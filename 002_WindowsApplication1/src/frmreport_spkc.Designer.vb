<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_spkc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmreport_spkc))
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnPrn = New System.Windows.Forms.Button
        Me.BtnDgvSet = New System.Windows.Forms.Button
        Me.Pan_find = New System.Windows.Forms.Panel
        Me.chkkhao_sp_hide = New System.Windows.Forms.CheckBox
        Me.cmbflhz = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkHidezero = New System.Windows.Forms.CheckBox
        Me.cmbdj = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbck = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp
        Me.btnlooksp = New System.Windows.Forms.Button
        Me.BtnFind = New System.Windows.Forms.Button
        Me.Panmain = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btndispkw = New System.Windows.Forms.Button
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.DGV = New WindowsApplication1.RowMergeView()
        Me.btnprnpos = New System.Windows.Forms.Button
        Me.Pan_find.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(538, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 6
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(301, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 3
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(463, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 5
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.chkkhao_sp_hide)
        Me.Pan_find.Controls.Add(Me.cmbflhz)
        Me.Pan_find.Controls.Add(Me.Label2)
        Me.Pan_find.Controls.Add(Me.chkHidezero)
        Me.Pan_find.Controls.Add(Me.cmbdj)
        Me.Pan_find.Controls.Add(Me.Label1)
        Me.Pan_find.Controls.Add(Me.cmbck)
        Me.Pan_find.Controls.Add(Me.Label15)
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 84)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(841, 90)
        Me.Pan_find.TabIndex = 1
        '
        'chkkhao_sp_hide
        '
        Me.chkkhao_sp_hide.AutoSize = True
        Me.chkkhao_sp_hide.Location = New System.Drawing.Point(695, 64)
        Me.chkkhao_sp_hide.Margin = New System.Windows.Forms.Padding(2)
        Me.chkkhao_sp_hide.Name = "chkkhao_sp_hide"
        Me.chkkhao_sp_hide.Size = New System.Drawing.Size(96, 16)
        Me.chkkhao_sp_hide.TabIndex = 669
        Me.chkkhao_sp_hide.Text = "隐藏商品明细"
        Me.chkkhao_sp_hide.UseVisualStyleBackColor = True
        '
        'cmbflhz
        '
        Me.cmbflhz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbflhz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbflhz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbflhz.FormattingEnabled = True
        Me.cmbflhz.Location = New System.Drawing.Point(561, 62)
        Me.cmbflhz.Name = "cmbflhz"
        Me.cmbflhz.Size = New System.Drawing.Size(116, 20)
        Me.cmbflhz.TabIndex = 667
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(496, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 668
        Me.Label2.Text = "分类汇总:"
        '
        'chkHidezero
        '
        Me.chkHidezero.AutoSize = True
        Me.chkHidezero.Location = New System.Drawing.Point(695, 38)
        Me.chkHidezero.Margin = New System.Windows.Forms.Padding(2)
        Me.chkHidezero.Name = "chkHidezero"
        Me.chkHidezero.Size = New System.Drawing.Size(120, 16)
        Me.chkHidezero.TabIndex = 4
        Me.chkHidezero.Text = "隐藏数量=0的商品"
        Me.chkHidezero.UseVisualStyleBackColor = True
        '
        'cmbdj
        '
        Me.cmbdj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbdj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbdj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdj.FormattingEnabled = True
        Me.cmbdj.Location = New System.Drawing.Point(561, 37)
        Me.cmbdj.Name = "cmbdj"
        Me.cmbdj.Size = New System.Drawing.Size(116, 20)
        Me.cmbdj.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(496, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 658
        Me.Label1.Text = "单价取值:"
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(561, 13)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(116, 20)
        Me.cmbck.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(496, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 656
        Me.Label15.Text = "所在仓库:"
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(4, 6)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(485, 79)
        Me.UC_find_windows_sp1.TabIndex = 0
        '
        'btnlooksp
        '
        Me.btnlooksp.AutoSize = True
        Me.btnlooksp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlooksp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooksp.Location = New System.Drawing.Point(79, 5)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(75, 30)
        Me.btnlooksp.TabIndex = 1
        Me.btnlooksp.Text = "&L 查看商品"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 统计"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(841, 40)
        Me.Panmain.TabIndex = 2
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品库存查询"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.btnprnpos)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btndispkw)
        Me.Panel2.Controls.Add(Me.btnlooksp)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(778, 40)
        Me.Panel2.TabIndex = 0
        '
        'btndispkw
        '
        Me.btndispkw.AutoSize = True
        Me.btndispkw.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndispkw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndispkw.Location = New System.Drawing.Point(154, 5)
        Me.btndispkw.Name = "btndispkw"
        Me.btndispkw.Size = New System.Drawing.Size(147, 30)
        Me.btndispkw.TabIndex = 2
        Me.btndispkw.Text = "显示商品的存放库位信息"
        Me.btndispkw.UseVisualStyleBackColor = True
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(841, 44)
        Me.Pan_btn.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Controls.Add(Me.Pan_find)
        Me.Panel4.Controls.Add(Me.Pan_btn)
        Me.Panel4.Controls.Add(Me.Panmain)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(841, 620)
        Me.Panel4.TabIndex = 24
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 174)
        Me.DGV.MergeColumnHeaderBackColor = System.Drawing.SystemColors.Control
        Me.DGV.MergeColumnNames = CType(resources.GetObject("DGV.MergeColumnNames"), System.Collections.Generic.List(Of String))
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(841, 446)
        Me.DGV.TabIndex = 2
        '
        'btnprnpos
        '
        Me.btnprnpos.AutoSize = True
        Me.btnprnpos.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnprnpos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnprnpos.Location = New System.Drawing.Point(388, 5)
        Me.btnprnpos.Name = "btnprnpos"
        Me.btnprnpos.Size = New System.Drawing.Size(75, 30)
        Me.btnprnpos.TabIndex = 4
        Me.btnprnpos.Text = "打印小票"
        Me.btnprnpos.UseVisualStyleBackColor = True
        '
        'frmreport_spkc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(841, 620)
        Me.Controls.Add(Me.Panel4)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmreport_spkc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品库存查询"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents btnlooksp As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DGV As WindowsApplication1.RowMergeView
    Friend WithEvents cmbdj As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkHidezero As System.Windows.Forms.CheckBox
    Friend WithEvents chkkhao_sp_hide As System.Windows.Forms.CheckBox
    Friend WithEvents cmbflhz As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btndispkw As System.Windows.Forms.Button
    Friend WithEvents btnprnpos As System.Windows.Forms.Button
End Class
