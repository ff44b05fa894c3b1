<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_crj_find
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
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.Pandj = New System.Windows.Forms.Panel()
        Me.cmbjsr = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudjefw2 = New System.Windows.Forms.NumericUpDown()
        Me.nudjefw1 = New System.Windows.Forms.NumericUpDown()
        Me.chkjefw = New System.Windows.Forms.CheckBox()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbjqbh = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbStoreName = New System.Windows.Forms.ComboBox()
        Me.cmbgh = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.cmbyw = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txtdjbh = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.btnlook_dj = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Pan_find.SuspendLayout()
        Me.Pandj.SuspendLayout()
        CType(Me.nudjefw2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudjefw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panmain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.Pandj)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1011, 151)
        Me.Pan_find.TabIndex = 0
        '
        'Pandj
        '
        Me.Pandj.Controls.Add(Me.cmbjsr)
        Me.Pandj.Controls.Add(Me.Label9)
        Me.Pandj.Controls.Add(Me.nudjefw2)
        Me.Pandj.Controls.Add(Me.nudjefw1)
        Me.Pandj.Controls.Add(Me.chkjefw)
        Me.Pandj.Controls.Add(Me.cmbdjbz)
        Me.Pandj.Controls.Add(Me.Label8)
        Me.Pandj.Controls.Add(Me.cmbjqbh)
        Me.Pandj.Controls.Add(Me.Label13)
        Me.Pandj.Controls.Add(Me.cmbStoreName)
        Me.Pandj.Controls.Add(Me.cmbgh)
        Me.Pandj.Controls.Add(Me.Label6)
        Me.Pandj.Controls.Add(Me.Label5)
        Me.Pandj.Controls.Add(Me.cmbjsfs)
        Me.Pandj.Controls.Add(Me.Label4)
        Me.Pandj.Controls.Add(Me.Label2)
        Me.Pandj.Controls.Add(Me.txthykh)
        Me.Pandj.Controls.Add(Me.DTPrq2)
        Me.Pandj.Controls.Add(Me.DTPrq1)
        Me.Pandj.Controls.Add(Me.cmbyw)
        Me.Pandj.Controls.Add(Me.Label3)
        Me.Pandj.Controls.Add(Me.Label7)
        Me.Pandj.Controls.Add(Me.Label1)
        Me.Pandj.Controls.Add(Me.Label10)
        Me.Pandj.Controls.Add(Me.Txtdjbh)
        Me.Pandj.Controls.Add(Me.Label29)
        Me.Pandj.Location = New System.Drawing.Point(0, 0)
        Me.Pandj.Name = "Pandj"
        Me.Pandj.Size = New System.Drawing.Size(867, 146)
        Me.Pandj.TabIndex = 0
        '
        'cmbjsr
        '
        Me.cmbjsr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsr.FormattingEnabled = True
        Me.cmbjsr.Location = New System.Drawing.Point(580, 115)
        Me.cmbjsr.Name = "cmbjsr"
        Me.cmbjsr.Size = New System.Drawing.Size(139, 20)
        Me.cmbjsr.TabIndex = 723
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(527, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 724
        Me.Label9.Text = "经手人:"
        '
        'nudjefw2
        '
        Me.nudjefw2.DecimalPlaces = 2
        Me.nudjefw2.Location = New System.Drawing.Point(722, 88)
        Me.nudjefw2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudjefw2.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudjefw2.Name = "nudjefw2"
        Me.nudjefw2.Size = New System.Drawing.Size(71, 21)
        Me.nudjefw2.TabIndex = 722
        Me.nudjefw2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudjefw1
        '
        Me.nudjefw1.DecimalPlaces = 2
        Me.nudjefw1.Location = New System.Drawing.Point(607, 86)
        Me.nudjefw1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudjefw1.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudjefw1.Name = "nudjefw1"
        Me.nudjefw1.Size = New System.Drawing.Size(71, 21)
        Me.nudjefw1.TabIndex = 721
        Me.nudjefw1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkjefw
        '
        Me.chkjefw.AutoSize = True
        Me.chkjefw.Location = New System.Drawing.Point(517, 92)
        Me.chkjefw.Name = "chkjefw"
        Me.chkjefw.Size = New System.Drawing.Size(198, 16)
        Me.chkjefw.TabIndex = 720
        Me.chkjefw.Text = "金额范围：                 到"
        Me.chkjefw.UseVisualStyleBackColor = True
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(580, 59)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(215, 20)
        Me.cmbdjbz.TabIndex = 718
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(515, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 719
        Me.Label8.Text = "备注文字:"
        '
        'cmbjqbh
        '
        Me.cmbjqbh.FormattingEnabled = True
        Me.cmbjqbh.Location = New System.Drawing.Point(580, 34)
        Me.cmbjqbh.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbjqbh.Name = "cmbjqbh"
        Me.cmbjqbh.Size = New System.Drawing.Size(95, 20)
        Me.cmbjqbh.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(515, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 715
        Me.Label13.Text = "机器编号:"
        '
        'cmbStoreName
        '
        Me.cmbStoreName.FormattingEnabled = True
        Me.cmbStoreName.Location = New System.Drawing.Point(346, 86)
        Me.cmbStoreName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbStoreName.Name = "cmbStoreName"
        Me.cmbStoreName.Size = New System.Drawing.Size(139, 20)
        Me.cmbStoreName.TabIndex = 6
        '
        'cmbgh
        '
        Me.cmbgh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbgh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbgh.FormattingEnabled = True
        Me.cmbgh.Location = New System.Drawing.Point(346, 112)
        Me.cmbgh.Name = "cmbgh"
        Me.cmbgh.Size = New System.Drawing.Size(139, 20)
        Me.cmbgh.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(302, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 672
        Me.Label6.Text = "工号:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(279, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 670
        Me.Label5.Text = "门店名称:"
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(91, 111)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(156, 20)
        Me.cmbjsfs.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 668
        Me.Label4.Text = "结算方式:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(302, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 666
        Me.Label2.Text = "卡号:"
        '
        'txthykh
        '
        Me.txthykh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txthykh.Location = New System.Drawing.Point(346, 58)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(138, 21)
        Me.txthykh.TabIndex = 5
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(91, 58)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(156, 21)
        Me.DTPrq2.TabIndex = 1
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(91, 31)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(156, 21)
        Me.DTPrq1.TabIndex = 0
        '
        'cmbyw
        '
        Me.cmbyw.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbyw.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbyw.FormattingEnabled = True
        Me.cmbyw.Location = New System.Drawing.Point(91, 86)
        Me.cmbyw.Name = "cmbyw"
        Me.cmbyw.Size = New System.Drawing.Size(156, 20)
        Me.cmbyw.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 664
        Me.Label3.Text = "业务类型:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 12)
        Me.Label7.TabIndex = 661
        Me.Label7.Text = "单据条件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(52, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 660
        Me.Label1.Text = "终止:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(279, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 658
        Me.Label10.Text = "业务单号:"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtdjbh.Location = New System.Drawing.Point(346, 31)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.Size = New System.Drawing.Size(138, 21)
        Me.Txtdjbh.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 37)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 12)
        Me.Label29.TabIndex = 656
        Me.Label29.Text = "日期  起始:"
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(1011, 35)
        Me.panmain.TabIndex = 18
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(156, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "查询出入金记录"
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(253, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 3
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(166, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 2
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.btnlook_dj)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(766, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(328, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'btnlook_dj
        '
        Me.btnlook_dj.AutoSize = True
        Me.btnlook_dj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlook_dj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlook_dj.Location = New System.Drawing.Point(79, 5)
        Me.btnlook_dj.Name = "btnlook_dj"
        Me.btnlook_dj.Size = New System.Drawing.Size(87, 30)
        Me.btnlook_dj.TabIndex = 1
        Me.btnlook_dj.Text = "查看业务单据"
        Me.btnlook_dj.UseVisualStyleBackColor = True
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
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1011, 44)
        Me.Pan_btn.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 230)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1011, 460)
        Me.Panel4.TabIndex = 20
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
        Me.DGV.Size = New System.Drawing.Size(1011, 460)
        Me.DGV.TabIndex = 0
        '
        'frmqt_crj_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(1011, 690)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt_crj_find"
        Me.Text = "查询出入金记录"
        Me.Pan_find.ResumeLayout(False)
        Me.Pandj.ResumeLayout(False)
        Me.Pandj.PerformLayout()
        CType(Me.nudjefw2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudjefw1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Pandj As System.Windows.Forms.Panel
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbyw As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbgh As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStoreName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbjqbh As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudjefw2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudjefw1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkjefw As System.Windows.Forms.CheckBox
    Friend WithEvents btnlook_dj As System.Windows.Forms.Button
    Friend WithEvents cmbjsr As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
