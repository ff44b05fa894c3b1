<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmfk_find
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
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnPrn = New System.Windows.Forms.Button
        Me.BtnDgvSet = New System.Windows.Forms.Button
        Me.Btnlook = New System.Windows.Forms.Button
        Me.BtnFind = New System.Windows.Forms.Button
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.LBmain = New System.Windows.Forms.Label
        Me.panmain = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.btnzf = New System.Windows.Forms.Button
        Me.Pan_find = New System.Windows.Forms.Panel
        Me.chkstate_zf = New System.Windows.Forms.CheckBox
        Me.chkstate_yx = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbywy = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbjsr = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys
        Me.chkywlx_qtsl = New System.Windows.Forms.CheckBox
        Me.cmbjsfs = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Txtdjbh = New System.Windows.Forms.TextBox
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker
        Me.chkywlx_fkd = New System.Windows.Forms.CheckBox
        Me.chkywlx_fyzc = New System.Windows.Forms.CheckBox
        Me.chkywlx_jhd = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.chkdisp_0_rec = New System.Windows.Forms.CheckBox
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panmain.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(466, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(304, 5)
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
        Me.BtnDgvSet.Location = New System.Drawing.Point(391, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 4
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'Btnlook
        '
        Me.Btnlook.AutoSize = True
        Me.Btnlook.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnlook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnlook.Location = New System.Drawing.Point(79, 5)
        Me.Btnlook.Name = "Btnlook"
        Me.Btnlook.Size = New System.Drawing.Size(75, 30)
        Me.Btnlook.TabIndex = 1
        Me.Btnlook.Text = "&L 查看单据"
        Me.Btnlook.UseVisualStyleBackColor = True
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
        Me.BtnFind.Text = "&F 查询"
        Me.BtnFind.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(899, 279)
        Me.DGV.TabIndex = 0
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(114, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "查询付款单"
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(899, 35)
        Me.panmain.TabIndex = 8
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 197)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(899, 279)
        Me.Panel4.TabIndex = 10
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnDgvSet)
        Me.Pan_btn.Controls.Add(Me.BtnPrn)
        Me.Pan_btn.Controls.Add(Me.btnzf)
        Me.Pan_btn.Controls.Add(Me.Btnlook)
        Me.Pan_btn.Controls.Add(Me.BtnFind)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 0)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(899, 44)
        Me.Pan_btn.TabIndex = 8
        '
        'btnzf
        '
        Me.btnzf.AutoSize = True
        Me.btnzf.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnzf.ForeColor = System.Drawing.Color.Red
        Me.btnzf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnzf.Location = New System.Drawing.Point(154, 5)
        Me.btnzf.Name = "btnzf"
        Me.btnzf.Size = New System.Drawing.Size(150, 30)
        Me.btnzf.TabIndex = 2
        Me.btnzf.Text = "付款单、预付款单作废"
        Me.btnzf.UseVisualStyleBackColor = True
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.chkdisp_0_rec)
        Me.Pan_find.Controls.Add(Me.chkstate_zf)
        Me.Pan_find.Controls.Add(Me.chkstate_yx)
        Me.Pan_find.Controls.Add(Me.Label2)
        Me.Pan_find.Controls.Add(Me.cmbywy)
        Me.Pan_find.Controls.Add(Me.Label18)
        Me.Pan_find.Controls.Add(Me.cmbjsr)
        Me.Pan_find.Controls.Add(Me.Label16)
        Me.Pan_find.Controls.Add(Me.Uc_Gys1)
        Me.Pan_find.Controls.Add(Me.chkywlx_qtsl)
        Me.Pan_find.Controls.Add(Me.cmbjsfs)
        Me.Pan_find.Controls.Add(Me.Label17)
        Me.Pan_find.Controls.Add(Me.Label10)
        Me.Pan_find.Controls.Add(Me.Txtdjbh)
        Me.Pan_find.Controls.Add(Me.DTPrq2)
        Me.Pan_find.Controls.Add(Me.DTPrq1)
        Me.Pan_find.Controls.Add(Me.chkywlx_fkd)
        Me.Pan_find.Controls.Add(Me.chkywlx_fyzc)
        Me.Pan_find.Controls.Add(Me.chkywlx_jhd)
        Me.Pan_find.Controls.Add(Me.Label3)
        Me.Pan_find.Controls.Add(Me.Label1)
        Me.Pan_find.Controls.Add(Me.Label29)
        Me.Pan_find.Controls.Add(Me.Pan_btn)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 35)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(899, 162)
        Me.Pan_find.TabIndex = 0
        '
        'chkstate_zf
        '
        Me.chkstate_zf.AutoSize = True
        Me.chkstate_zf.Checked = True
        Me.chkstate_zf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkstate_zf.Location = New System.Drawing.Point(694, 110)
        Me.chkstate_zf.Name = "chkstate_zf"
        Me.chkstate_zf.Size = New System.Drawing.Size(48, 16)
        Me.chkstate_zf.TabIndex = 717
        Me.chkstate_zf.Text = "作废"
        Me.chkstate_zf.UseVisualStyleBackColor = True
        '
        'chkstate_yx
        '
        Me.chkstate_yx.AutoSize = True
        Me.chkstate_yx.Checked = True
        Me.chkstate_yx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkstate_yx.Location = New System.Drawing.Point(633, 110)
        Me.chkstate_yx.Name = "chkstate_yx"
        Me.chkstate_yx.Size = New System.Drawing.Size(48, 16)
        Me.chkstate_yx.TabIndex = 716
        Me.chkstate_yx.Text = "有效"
        Me.chkstate_yx.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(567, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 718
        Me.Label2.Text = "单据状态:"
        '
        'cmbywy
        '
        Me.cmbywy.FormattingEnabled = True
        Me.cmbywy.Location = New System.Drawing.Point(633, 79)
        Me.cmbywy.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbywy.Name = "cmbywy"
        Me.cmbywy.Size = New System.Drawing.Size(100, 20)
        Me.cmbywy.TabIndex = 714
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(579, 85)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 12)
        Me.Label18.TabIndex = 715
        Me.Label18.Text = "业务员:"
        '
        'cmbjsr
        '
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(633, 50)
        Me.cmbjsr.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(100, 20)
        Me.cmbjsr.TabIndex = 712
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(579, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 12)
        Me.Label16.TabIndex = 713
        Me.Label16.Text = "经手人:"
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(24, 48)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(264, 26)
        Me.Uc_Gys1.TabIndex = 0
        '
        'chkywlx_qtsl
        '
        Me.chkywlx_qtsl.AutoSize = True
        Me.chkywlx_qtsl.Checked = True
        Me.chkywlx_qtsl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkywlx_qtsl.Location = New System.Drawing.Point(466, 134)
        Me.chkywlx_qtsl.Name = "chkywlx_qtsl"
        Me.chkywlx_qtsl.Size = New System.Drawing.Size(72, 16)
        Me.chkywlx_qtsl.TabIndex = 708
        Me.chkywlx_qtsl.Text = "其它收入"
        Me.chkywlx_qtsl.UseVisualStyleBackColor = True
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(388, 80)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(134, 20)
        Me.cmbjsfs.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(322, 87)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 707
        Me.Label17.Text = "结算方式:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(322, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 684
        Me.Label10.Text = "付款单号:"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtdjbh.Location = New System.Drawing.Point(388, 51)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.Size = New System.Drawing.Size(134, 21)
        Me.Txtdjbh.TabIndex = 3
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(81, 106)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq2.TabIndex = 2
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(81, 78)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq1.TabIndex = 1
        '
        'chkywlx_fkd
        '
        Me.chkywlx_fkd.AutoSize = True
        Me.chkywlx_fkd.Checked = True
        Me.chkywlx_fkd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkywlx_fkd.Location = New System.Drawing.Point(388, 134)
        Me.chkywlx_fkd.Name = "chkywlx_fkd"
        Me.chkywlx_fkd.Size = New System.Drawing.Size(60, 16)
        Me.chkywlx_fkd.TabIndex = 6
        Me.chkywlx_fkd.Text = "付款单"
        Me.chkywlx_fkd.UseVisualStyleBackColor = True
        '
        'chkywlx_fyzc
        '
        Me.chkywlx_fyzc.AutoSize = True
        Me.chkywlx_fyzc.Checked = True
        Me.chkywlx_fyzc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkywlx_fyzc.Location = New System.Drawing.Point(466, 113)
        Me.chkywlx_fyzc.Name = "chkywlx_fyzc"
        Me.chkywlx_fyzc.Size = New System.Drawing.Size(72, 16)
        Me.chkywlx_fyzc.TabIndex = 7
        Me.chkywlx_fyzc.Text = "费用支出"
        Me.chkywlx_fyzc.UseVisualStyleBackColor = True
        '
        'chkywlx_jhd
        '
        Me.chkywlx_jhd.AutoSize = True
        Me.chkywlx_jhd.Checked = True
        Me.chkywlx_jhd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkywlx_jhd.Location = New System.Drawing.Point(388, 113)
        Me.chkywlx_jhd.Name = "chkywlx_jhd"
        Me.chkywlx_jhd.Size = New System.Drawing.Size(60, 16)
        Me.chkywlx_jhd.TabIndex = 5
        Me.chkywlx_jhd.Text = "进货单"
        Me.chkywlx_jhd.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(322, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 681
        Me.Label3.Text = "单据类型:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 680
        Me.Label1.Text = "终止日期:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 679
        Me.Label29.Text = "起始日期:"
        '
        'chkdisp_0_rec
        '
        Me.chkdisp_0_rec.AutoSize = True
        Me.chkdisp_0_rec.Location = New System.Drawing.Point(81, 136)
        Me.chkdisp_0_rec.Name = "chkdisp_0_rec"
        Me.chkdisp_0_rec.Size = New System.Drawing.Size(174, 16)
        Me.chkdisp_0_rec.TabIndex = 724
        Me.chkdisp_0_rec.Text = "显示付款、去零都为0的记录"
        Me.chkdisp_0_rec.UseVisualStyleBackColor = True
        '
        'Frmfk_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(899, 476)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.panmain)
        Me.Name = "Frmfk_find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查询付款单"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents Btnlook As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkywlx_fkd As System.Windows.Forms.CheckBox
    Friend WithEvents chkywlx_fyzc As System.Windows.Forms.CheckBox
    Friend WithEvents chkywlx_jhd As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkywlx_qtsl As System.Windows.Forms.CheckBox
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
    Friend WithEvents cmbywy As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnzf As System.Windows.Forms.Button
    Friend WithEvents chkstate_zf As System.Windows.Forms.CheckBox
    Friend WithEvents chkstate_yx As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkdisp_0_rec As System.Windows.Forms.CheckBox
End Class
