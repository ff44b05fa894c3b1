<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_ywyhzb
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
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.btnchart = New System.Windows.Forms.Button()
        Me.Btnlookmx = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.pandj = New System.Windows.Forms.Panel()
        Me.Uc_kh1 = New WindowsApplication1.Uc_kh()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbkhlb = New System.Windows.Forms.ComboBox()
        Me.chkpf = New System.Windows.Forms.CheckBox()
        Me.chkls = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkInFdlZero = New System.Windows.Forms.CheckBox()
        Me.cmbywy = New System.Windows.Forms.ComboBox()
        Me.lbywy = New System.Windows.Forms.Label()
        Me.btnfind_sp = New System.Windows.Forms.Button()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.Pankh = New System.Windows.Forms.Panel()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.pandj.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.Pankh.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(154, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 2
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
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
        Me.DGV.Location = New System.Drawing.Point(0, 311)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(993, 140)
        Me.DGV.TabIndex = 2
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(177, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "业务员业绩汇总表"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(993, 44)
        Me.Pan_btn.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.btnchart)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.Btnlookmx)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(758, 40)
        Me.Panel2.TabIndex = 11
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(391, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(316, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 4
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'btnchart
        '
        Me.btnchart.AutoSize = True
        Me.btnchart.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchart.Location = New System.Drawing.Point(241, 5)
        Me.btnchart.Name = "btnchart"
        Me.btnchart.Size = New System.Drawing.Size(75, 30)
        Me.btnchart.TabIndex = 3
        Me.btnchart.Text = "显示图表"
        Me.btnchart.UseVisualStyleBackColor = True
        '
        'Btnlookmx
        '
        Me.Btnlookmx.AutoSize = True
        Me.Btnlookmx.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnlookmx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnlookmx.Location = New System.Drawing.Point(79, 5)
        Me.Btnlookmx.Name = "Btnlookmx"
        Me.Btnlookmx.Size = New System.Drawing.Size(75, 30)
        Me.Btnlookmx.TabIndex = 1
        Me.Btnlookmx.Text = "&L 查看明细"
        Me.Btnlookmx.UseVisualStyleBackColor = True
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
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(4, 116)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(550, 106)
        Me.UC_find_windows_sp1.TabIndex = 1
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(993, 40)
        Me.Panmain.TabIndex = 32
        '
        'pandj
        '
        Me.pandj.Controls.Add(Me.Pankh)
        Me.pandj.Controls.Add(Me.chkpf)
        Me.pandj.Controls.Add(Me.chkls)
        Me.pandj.Controls.Add(Me.Label2)
        Me.pandj.Controls.Add(Me.cmbStoreName)
        Me.pandj.Controls.Add(Me.Label5)
        Me.pandj.Controls.Add(Me.chkInFdlZero)
        Me.pandj.Controls.Add(Me.cmbywy)
        Me.pandj.Controls.Add(Me.lbywy)
        Me.pandj.Controls.Add(Me.btnfind_sp)
        Me.pandj.Controls.Add(Me.DTPrq2)
        Me.pandj.Controls.Add(Me.DTPrq1)
        Me.pandj.Controls.Add(Me.Label1)
        Me.pandj.Controls.Add(Me.Label29)
        Me.pandj.Location = New System.Drawing.Point(5, 4)
        Me.pandj.Margin = New System.Windows.Forms.Padding(2)
        Me.pandj.Name = "pandj"
        Me.pandj.Size = New System.Drawing.Size(951, 110)
        Me.pandj.TabIndex = 0
        '
        'Uc_kh1
        '
        Me.Uc_kh1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_kh1.Location = New System.Drawing.Point(22, 4)
        Me.Uc_kh1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_kh1.Name = "Uc_kh1"
        Me.Uc_kh1.Size = New System.Drawing.Size(248, 27)
        Me.Uc_kh1.TabIndex = 723
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 722
        Me.Label3.Text = "客户类别:"
        '
        'cmbkhlb
        '
        Me.cmbkhlb.FormattingEnabled = True
        Me.cmbkhlb.Location = New System.Drawing.Point(70, 32)
        Me.cmbkhlb.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbkhlb.Name = "cmbkhlb"
        Me.cmbkhlb.Size = New System.Drawing.Size(200, 20)
        Me.cmbkhlb.TabIndex = 721
        '
        'chkpf
        '
        Me.chkpf.AutoSize = True
        Me.chkpf.Checked = True
        Me.chkpf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkpf.Location = New System.Drawing.Point(673, 34)
        Me.chkpf.Margin = New System.Windows.Forms.Padding(2)
        Me.chkpf.Name = "chkpf"
        Me.chkpf.Size = New System.Drawing.Size(72, 16)
        Me.chkpf.TabIndex = 720
        Me.chkpf.Text = "批销业务"
        Me.chkpf.UseVisualStyleBackColor = True
        '
        'chkls
        '
        Me.chkls.AutoSize = True
        Me.chkls.Checked = True
        Me.chkls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkls.Location = New System.Drawing.Point(673, 12)
        Me.chkls.Margin = New System.Windows.Forms.Padding(2)
        Me.chkls.Name = "chkls"
        Me.chkls.Size = New System.Drawing.Size(72, 16)
        Me.chkls.TabIndex = 719
        Me.chkls.Text = "零售业务"
        Me.chkls.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(543, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 12)
        Me.Label2.TabIndex = 718
        Me.Label2.Text = "选择统计的业务类型:"
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(70, 38)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(156, 20)
        Me.cmbStoreName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 711
        Me.Label5.Text = "门店名称:"
        '
        'chkInFdlZero
        '
        Me.chkInFdlZero.AutoSize = True
        Me.chkInFdlZero.Location = New System.Drawing.Point(340, 67)
        Me.chkInFdlZero.Margin = New System.Windows.Forms.Padding(2)
        Me.chkInFdlZero.Name = "chkInFdlZero"
        Me.chkInFdlZero.Size = New System.Drawing.Size(132, 16)
        Me.chkInFdlZero.TabIndex = 4
        Me.chkInFdlZero.Text = "包含返点率=0的商品"
        Me.chkInFdlZero.UseVisualStyleBackColor = True
        '
        'cmbywy
        '
        Me.cmbywy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbywy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbywy.FormattingEnabled = True
        Me.cmbywy.Location = New System.Drawing.Point(70, 10)
        Me.cmbywy.Name = "cmbywy"
        Me.cmbywy.Size = New System.Drawing.Size(156, 20)
        Me.cmbywy.TabIndex = 0
        '
        'lbywy
        '
        Me.lbywy.AutoSize = True
        Me.lbywy.Location = New System.Drawing.Point(18, 14)
        Me.lbywy.Name = "lbywy"
        Me.lbywy.Size = New System.Drawing.Size(47, 12)
        Me.lbywy.TabIndex = 686
        Me.lbywy.Text = "业务员:"
        '
        'btnfind_sp
        '
        Me.btnfind_sp.Location = New System.Drawing.Point(8, 82)
        Me.btnfind_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.btnfind_sp.Name = "btnfind_sp"
        Me.btnfind_sp.Size = New System.Drawing.Size(134, 23)
        Me.btnfind_sp.TabIndex = 5
        Me.btnfind_sp.Text = "增加商品筛选条件▼"
        Me.btnfind_sp.UseVisualStyleBackColor = True
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(339, 37)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(164, 21)
        Me.DTPrq2.TabIndex = 3
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(339, 8)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(164, 21)
        Me.DTPrq1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(277, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 680
        Me.Label1.Text = "终止日期:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(277, 14)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 679
        Me.Label29.Text = "起始日期:"
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Controls.Add(Me.pandj)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 84)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(993, 227)
        Me.Pan_find.TabIndex = 1
        '
        'Pankh
        '
        Me.Pankh.Controls.Add(Me.Uc_kh1)
        Me.Pankh.Controls.Add(Me.Label3)
        Me.Pankh.Controls.Add(Me.cmbkhlb)
        Me.Pankh.Location = New System.Drawing.Point(663, 50)
        Me.Pankh.Name = "Pankh"
        Me.Pankh.Size = New System.Drawing.Size(283, 57)
        Me.Pankh.TabIndex = 724
        '
        'frmreport_ywyhzb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(993, 451)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmreport_ywyhzb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "业务员业绩汇总表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.pandj.ResumeLayout(False)
        Me.pandj.PerformLayout()
        Me.Pan_find.ResumeLayout(False)
        Me.Pankh.ResumeLayout(False)
        Me.Pankh.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents Btnlookmx As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents UC_find_windows_sp1 As WindowsApplication1.UC_find_windows_sp
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents pandj As System.Windows.Forms.Panel
    Friend WithEvents btnfind_sp As System.Windows.Forms.Button
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents cmbywy As System.Windows.Forms.ComboBox
    Friend WithEvents lbywy As System.Windows.Forms.Label
    Friend WithEvents chkInFdlZero As System.Windows.Forms.CheckBox
    Friend WithEvents btnchart As System.Windows.Forms.Button
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Uc_kh1 As WindowsApplication1.Uc_kh
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbkhlb As System.Windows.Forms.ComboBox
    Friend WithEvents chkpf As System.Windows.Forms.CheckBox
    Friend WithEvents chkls As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Pankh As System.Windows.Forms.Panel
End Class
