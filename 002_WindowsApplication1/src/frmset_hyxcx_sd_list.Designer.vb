<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_sd_list
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Pansplist = New System.Windows.Forms.Panel()
        Me.btnsd_disptext_set = New System.Windows.Forms.Button()
        Me.cmbsd_sdmc = New System.Windows.Forms.ComboBox()
        Me.chkend = New System.Windows.Forms.CheckBox()
        Me.chkstart = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpend2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpend1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btntj = New System.Windows.Forms.Button()
        Me.btnpsb = New System.Windows.Forms.Button()
        Me.btncreat_ewm = New System.Windows.Forms.Button()
        Me.btndel = New System.Windows.Forms.Button()
        Me.btnchg = New System.Windows.Forms.Button()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.panmain.SuspendLayout()
        Me.Pansplist.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(37, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 696
        Me.Label10.Text = "书单名称:"
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(1040, 35)
        Me.panmain.TabIndex = 46
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "书单列表"
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(880, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 9
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(325, 36)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq2.TabIndex = 692
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(736, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 8
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(126, 36)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(150, 21)
        Me.DTPrq1.TabIndex = 691
        '
        'Pansplist
        '
        Me.Pansplist.Controls.Add(Me.btnsd_disptext_set)
        Me.Pansplist.Controls.Add(Me.cmbsd_sdmc)
        Me.Pansplist.Controls.Add(Me.chkend)
        Me.Pansplist.Controls.Add(Me.chkstart)
        Me.Pansplist.Controls.Add(Me.Label3)
        Me.Pansplist.Controls.Add(Me.Label2)
        Me.Pansplist.Controls.Add(Me.dtpend2)
        Me.Pansplist.Controls.Add(Me.dtpend1)
        Me.Pansplist.Controls.Add(Me.Label10)
        Me.Pansplist.Controls.Add(Me.DTPrq2)
        Me.Pansplist.Controls.Add(Me.DTPrq1)
        Me.Pansplist.Controls.Add(Me.Label1)
        Me.Pansplist.Controls.Add(Me.Label29)
        Me.Pansplist.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pansplist.Location = New System.Drawing.Point(0, 79)
        Me.Pansplist.Name = "Pansplist"
        Me.Pansplist.Size = New System.Drawing.Size(1040, 100)
        Me.Pansplist.TabIndex = 48
        '
        'btnsd_disptext_set
        '
        Me.btnsd_disptext_set.AutoSize = True
        Me.btnsd_disptext_set.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsd_disptext_set.Location = New System.Drawing.Point(564, 10)
        Me.btnsd_disptext_set.Name = "btnsd_disptext_set"
        Me.btnsd_disptext_set.Size = New System.Drawing.Size(79, 62)
        Me.btnsd_disptext_set.TabIndex = 730
        Me.btnsd_disptext_set.Text = "书单设置"
        Me.btnsd_disptext_set.UseVisualStyleBackColor = True
        '
        'cmbsd_sdmc
        '
        Me.cmbsd_sdmc.FormattingEnabled = True
        Me.cmbsd_sdmc.Location = New System.Drawing.Point(103, 10)
        Me.cmbsd_sdmc.Name = "cmbsd_sdmc"
        Me.cmbsd_sdmc.Size = New System.Drawing.Size(372, 20)
        Me.cmbsd_sdmc.TabIndex = 729
        '
        'chkend
        '
        Me.chkend.AutoSize = True
        Me.chkend.Location = New System.Drawing.Point(38, 72)
        Me.chkend.Name = "chkend"
        Me.chkend.Size = New System.Drawing.Size(15, 14)
        Me.chkend.TabIndex = 702
        Me.chkend.UseVisualStyleBackColor = True
        '
        'chkstart
        '
        Me.chkstart.AutoSize = True
        Me.chkstart.Location = New System.Drawing.Point(38, 42)
        Me.chkstart.Name = "chkstart"
        Me.chkstart.Size = New System.Drawing.Size(15, 14)
        Me.chkstart.TabIndex = 701
        Me.chkstart.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(292, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 700
        Me.Label3.Text = "到"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(292, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 699
        Me.Label2.Text = "到"
        '
        'dtpend2
        '
        Me.dtpend2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpend2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpend2.Location = New System.Drawing.Point(325, 66)
        Me.dtpend2.Name = "dtpend2"
        Me.dtpend2.Size = New System.Drawing.Size(150, 21)
        Me.dtpend2.TabIndex = 698
        '
        'dtpend1
        '
        Me.dtpend1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dtpend1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpend1.Location = New System.Drawing.Point(126, 66)
        Me.dtpend1.Name = "dtpend1"
        Me.dtpend1.Size = New System.Drawing.Size(150, 21)
        Me.dtpend1.TabIndex = 697
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 695
        Me.Label1.Text = "终止日期:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(61, 42)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 694
        Me.Label29.Text = "起始日期:"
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
        Me.BtnFind.Text = "&F 查找"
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
        Me.DGV.Location = New System.Drawing.Point(0, 179)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(1040, 456)
        Me.DGV.TabIndex = 47
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1040, 44)
        Me.Pan_btn.TabIndex = 45
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btntj)
        Me.Panel2.Controls.Add(Me.btnpsb)
        Me.Panel2.Controls.Add(Me.btncreat_ewm)
        Me.Panel2.Controls.Add(Me.btndel)
        Me.Panel2.Controls.Add(Me.btnchg)
        Me.Panel2.Controls.Add(Me.btnadd)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(1002, 40)
        Me.Panel2.TabIndex = 0
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(649, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 7
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btntj
        '
        Me.btntj.AutoSize = True
        Me.btntj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btntj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntj.Location = New System.Drawing.Point(526, 5)
        Me.btntj.Name = "btntj"
        Me.btntj.Size = New System.Drawing.Size(123, 30)
        Me.btntj.TabIndex = 6
        Me.btntj.Text = "书单统计表（班级）"
        Me.btntj.UseVisualStyleBackColor = True
        '
        'btnpsb
        '
        Me.btnpsb.AutoSize = True
        Me.btnpsb.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnpsb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnpsb.Location = New System.Drawing.Point(439, 5)
        Me.btnpsb.Name = "btnpsb"
        Me.btnpsb.Size = New System.Drawing.Size(87, 30)
        Me.btnpsb.TabIndex = 5
        Me.btnpsb.Text = "生成配送表"
        Me.btnpsb.UseVisualStyleBackColor = True
        '
        'btncreat_ewm
        '
        Me.btncreat_ewm.AutoSize = True
        Me.btncreat_ewm.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncreat_ewm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreat_ewm.Location = New System.Drawing.Point(340, 5)
        Me.btncreat_ewm.Name = "btncreat_ewm"
        Me.btncreat_ewm.Size = New System.Drawing.Size(99, 30)
        Me.btncreat_ewm.TabIndex = 4
        Me.btncreat_ewm.Text = "生成书单二维码"
        Me.btncreat_ewm.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.AutoSize = True
        Me.btndel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndel.Location = New System.Drawing.Point(253, 5)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(87, 30)
        Me.btndel.TabIndex = 3
        Me.btndel.Text = "删除书单"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'btnchg
        '
        Me.btnchg.AutoSize = True
        Me.btnchg.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchg.Location = New System.Drawing.Point(166, 5)
        Me.btnchg.Name = "btnchg"
        Me.btnchg.Size = New System.Drawing.Size(87, 30)
        Me.btnchg.TabIndex = 2
        Me.btnchg.Text = "查看\更改"
        Me.btnchg.UseVisualStyleBackColor = True
        '
        'btnadd
        '
        Me.btnadd.AutoSize = True
        Me.btnadd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnadd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnadd.Location = New System.Drawing.Point(79, 5)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(87, 30)
        Me.btnadd.TabIndex = 1
        Me.btnadd.Text = "新增书单"
        Me.btnadd.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(811, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(69, 30)
        Me.BtnHelp.TabIndex = 10
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'frmset_hyxcx_sd_list
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1040, 635)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pansplist)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "frmset_hyxcx_sd_list"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "书单列表"
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Pansplist.ResumeLayout(False)
        Me.Pansplist.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Pansplist As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpend2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpend1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnchg As System.Windows.Forms.Button
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents chkend As System.Windows.Forms.CheckBox
    Friend WithEvents chkstart As System.Windows.Forms.CheckBox
    Friend WithEvents btncreat_ewm As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents btnpsb As System.Windows.Forms.Button
    Friend WithEvents cmbsd_sdmc As System.Windows.Forms.ComboBox
    Friend WithEvents btnsd_disptext_set As System.Windows.Forms.Button
    Friend WithEvents btntj As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
End Class
