<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsjyd_input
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.lbhykh = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbhjsysl = New System.Windows.Forms.Label()
        Me.lbhjyqsl = New System.Windows.Forms.Label()
        Me.lbhjmy = New System.Windows.Forms.Label()
        Me.LBhjsl = New System.Windows.Forms.Label()
        Me.txtjqbh = New System.Windows.Forms.TextBox()
        Me.txtgh = New System.Windows.Forms.TextBox()
        Me.Txtdjbh = New System.Windows.Forms.TextBox()
        Me.txtStoreName = New System.Windows.Forms.TextBox()
        Me.lbqhsj = New System.Windows.Forms.Label()
        Me.lbqhlsdh = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbjd = New System.Windows.Forms.Label()
        Me.lbytdj = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbsydj = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudsqdj = New System.Windows.Forms.NumericUpDown()
        Me.lbcrjjr = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbdjbz = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtdz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtdh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtlxr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkuse = New System.Windows.Forms.CheckBox()
        Me.DTPrq = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.BtnHelp = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.Btndelrow = New System.Windows.Forms.Button()
        Me.Btncls = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.lbsykyed = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.UC_input_key1 = New WindowsApplication1.UC_input_key()
        Me.Pan_find.SuspendLayout()
        CType(Me.nudsqdj, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.Gainsboro
        Me.Pan_find.Controls.Add(Me.lbsykyed)
        Me.Pan_find.Controls.Add(Me.Label22)
        Me.Pan_find.Controls.Add(Me.lbhykh)
        Me.Pan_find.Controls.Add(Me.Label20)
        Me.Pan_find.Controls.Add(Me.lbhjsysl)
        Me.Pan_find.Controls.Add(Me.lbhjyqsl)
        Me.Pan_find.Controls.Add(Me.lbhjmy)
        Me.Pan_find.Controls.Add(Me.LBhjsl)
        Me.Pan_find.Controls.Add(Me.txtjqbh)
        Me.Pan_find.Controls.Add(Me.txtgh)
        Me.Pan_find.Controls.Add(Me.Txtdjbh)
        Me.Pan_find.Controls.Add(Me.txtStoreName)
        Me.Pan_find.Controls.Add(Me.lbqhsj)
        Me.Pan_find.Controls.Add(Me.lbqhlsdh)
        Me.Pan_find.Controls.Add(Me.Label21)
        Me.Pan_find.Controls.Add(Me.Label18)
        Me.Pan_find.Controls.Add(Me.lbjd)
        Me.Pan_find.Controls.Add(Me.lbytdj)
        Me.Pan_find.Controls.Add(Me.Label19)
        Me.Pan_find.Controls.Add(Me.lbsydj)
        Me.Pan_find.Controls.Add(Me.Label13)
        Me.Pan_find.Controls.Add(Me.Label5)
        Me.Pan_find.Controls.Add(Me.nudsqdj)
        Me.Pan_find.Controls.Add(Me.lbcrjjr)
        Me.Pan_find.Controls.Add(Me.Label7)
        Me.Pan_find.Controls.Add(Me.cmbjsfs)
        Me.Pan_find.Controls.Add(Me.Label3)
        Me.Pan_find.Controls.Add(Me.Label4)
        Me.Pan_find.Controls.Add(Me.cmbdjbz)
        Me.Pan_find.Controls.Add(Me.Label10)
        Me.Pan_find.Controls.Add(Me.Label11)
        Me.Pan_find.Controls.Add(Me.Label14)
        Me.Pan_find.Controls.Add(Me.Label15)
        Me.Pan_find.Controls.Add(Me.Label16)
        Me.Pan_find.Controls.Add(Me.Label17)
        Me.Pan_find.Controls.Add(Me.Label12)
        Me.Pan_find.Controls.Add(Me.Label9)
        Me.Pan_find.Controls.Add(Me.txtdz)
        Me.Pan_find.Controls.Add(Me.Label6)
        Me.Pan_find.Controls.Add(Me.txtdh)
        Me.Pan_find.Controls.Add(Me.Label1)
        Me.Pan_find.Controls.Add(Me.txtlxr)
        Me.Pan_find.Controls.Add(Me.Label2)
        Me.Pan_find.Controls.Add(Me.chkuse)
        Me.Pan_find.Controls.Add(Me.DTPrq)
        Me.Pan_find.Controls.Add(Me.Label29)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 84)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(806, 150)
        Me.Pan_find.TabIndex = 0
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Font = New System.Drawing.Font("宋体", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhykh.ForeColor = System.Drawing.Color.Blue
        Me.lbhykh.Location = New System.Drawing.Point(555, 46)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(0, 12)
        Me.lbhykh.TabIndex = 774
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(490, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 773
        Me.Label20.Text = "结算卡号:"
        '
        'lbhjsysl
        '
        Me.lbhjsysl.AutoSize = True
        Me.lbhjsysl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjsysl.Location = New System.Drawing.Point(555, 129)
        Me.lbhjsysl.Name = "lbhjsysl"
        Me.lbhjsysl.Size = New System.Drawing.Size(29, 12)
        Me.lbhjsysl.TabIndex = 766
        Me.lbhjsysl.Text = "0.00"
        '
        'lbhjyqsl
        '
        Me.lbhjyqsl.AutoSize = True
        Me.lbhjyqsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjyqsl.Location = New System.Drawing.Point(555, 109)
        Me.lbhjyqsl.Name = "lbhjyqsl"
        Me.lbhjyqsl.Size = New System.Drawing.Size(29, 12)
        Me.lbhjyqsl.TabIndex = 758
        Me.lbhjyqsl.Text = "0.00"
        '
        'lbhjmy
        '
        Me.lbhjmy.AutoSize = True
        Me.lbhjmy.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjmy.Location = New System.Drawing.Point(555, 71)
        Me.lbhjmy.Name = "lbhjmy"
        Me.lbhjmy.Size = New System.Drawing.Size(29, 12)
        Me.lbhjmy.TabIndex = 754
        Me.lbhjmy.Text = "0.00"
        '
        'LBhjsl
        '
        Me.LBhjsl.AutoSize = True
        Me.LBhjsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBhjsl.Location = New System.Drawing.Point(555, 90)
        Me.LBhjsl.Name = "LBhjsl"
        Me.LBhjsl.Size = New System.Drawing.Size(29, 12)
        Me.LBhjsl.TabIndex = 743
        Me.LBhjsl.Text = "0.00"
        '
        'txtjqbh
        '
        Me.txtjqbh.BackColor = System.Drawing.Color.Gainsboro
        Me.txtjqbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjqbh.Location = New System.Drawing.Point(678, 109)
        Me.txtjqbh.Name = "txtjqbh"
        Me.txtjqbh.ReadOnly = True
        Me.txtjqbh.Size = New System.Drawing.Size(104, 14)
        Me.txtjqbh.TabIndex = 749
        Me.txtjqbh.Text = "344"
        '
        'txtgh
        '
        Me.txtgh.BackColor = System.Drawing.Color.Gainsboro
        Me.txtgh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtgh.Location = New System.Drawing.Point(678, 130)
        Me.txtgh.Name = "txtgh"
        Me.txtgh.ReadOnly = True
        Me.txtgh.Size = New System.Drawing.Size(104, 14)
        Me.txtgh.TabIndex = 747
        Me.txtgh.TabStop = False
        Me.txtgh.Text = "344"
        '
        'Txtdjbh
        '
        Me.Txtdjbh.BackColor = System.Drawing.Color.Gainsboro
        Me.Txtdjbh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtdjbh.Location = New System.Drawing.Point(678, 70)
        Me.Txtdjbh.Name = "Txtdjbh"
        Me.Txtdjbh.ReadOnly = True
        Me.Txtdjbh.Size = New System.Drawing.Size(104, 14)
        Me.Txtdjbh.TabIndex = 738
        Me.Txtdjbh.TabStop = False
        Me.Txtdjbh.Text = "344"
        '
        'txtStoreName
        '
        Me.txtStoreName.BackColor = System.Drawing.Color.Gainsboro
        Me.txtStoreName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStoreName.Location = New System.Drawing.Point(678, 89)
        Me.txtStoreName.Name = "txtStoreName"
        Me.txtStoreName.ReadOnly = True
        Me.txtStoreName.Size = New System.Drawing.Size(104, 14)
        Me.txtStoreName.TabIndex = 745
        Me.txtStoreName.TabStop = False
        Me.txtStoreName.Text = "344"
        '
        'lbqhsj
        '
        Me.lbqhsj.AutoSize = True
        Me.lbqhsj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbqhsj.Location = New System.Drawing.Point(678, 25)
        Me.lbqhsj.Name = "lbqhsj"
        Me.lbqhsj.Size = New System.Drawing.Size(29, 12)
        Me.lbqhsj.TabIndex = 772
        Me.lbqhsj.Text = "0.00"
        '
        'lbqhlsdh
        '
        Me.lbqhlsdh.AutoSize = True
        Me.lbqhlsdh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbqhlsdh.Location = New System.Drawing.Point(678, 7)
        Me.lbqhlsdh.Name = "lbqhlsdh"
        Me.lbqhlsdh.Size = New System.Drawing.Size(29, 12)
        Me.lbqhlsdh.TabIndex = 770
        Me.lbqhlsdh.Text = "0.00"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.Location = New System.Drawing.Point(613, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 12)
        Me.Label21.TabIndex = 771
        Me.Label21.Text = "取货时间:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.Location = New System.Drawing.Point(589, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 12)
        Me.Label18.TabIndex = 769
        Me.Label18.Text = "取货零售单号:"
        '
        'lbjd
        '
        Me.lbjd.AutoSize = True
        Me.lbjd.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjd.Location = New System.Drawing.Point(332, 20)
        Me.lbjd.Name = "lbjd"
        Me.lbjd.Size = New System.Drawing.Size(75, 14)
        Me.lbjd.TabIndex = 768
        Me.lbjd.Text = "进度情况:"
        '
        'lbytdj
        '
        Me.lbytdj.AutoSize = True
        Me.lbytdj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbytdj.Location = New System.Drawing.Point(332, 100)
        Me.lbytdj.Name = "lbytdj"
        Me.lbytdj.Size = New System.Drawing.Size(29, 12)
        Me.lbytdj.TabIndex = 767
        Me.lbytdj.Text = "0.00"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(490, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 765
        Me.Label19.Text = "剩余数量:"
        '
        'lbsydj
        '
        Me.lbsydj.AutoSize = True
        Me.lbsydj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsydj.Location = New System.Drawing.Point(332, 123)
        Me.lbsydj.Name = "lbsydj"
        Me.lbsydj.Size = New System.Drawing.Size(29, 12)
        Me.lbsydj.TabIndex = 764
        Me.lbsydj.Text = "0.00"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(267, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 763
        Me.Label13.Text = "剩余订金:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(267, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 761
        Me.Label5.Text = "已退订金:"
        '
        'nudsqdj
        '
        Me.nudsqdj.DecimalPlaces = 2
        Me.nudsqdj.Location = New System.Drawing.Point(334, 65)
        Me.nudsqdj.Margin = New System.Windows.Forms.Padding(2)
        Me.nudsqdj.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudsqdj.Name = "nudsqdj"
        Me.nudsqdj.Size = New System.Drawing.Size(106, 21)
        Me.nudsqdj.TabIndex = 760
        '
        'lbcrjjr
        '
        Me.lbcrjjr.AutoSize = True
        Me.lbcrjjr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbcrjjr.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcrjjr.ForeColor = System.Drawing.Color.Blue
        Me.lbcrjjr.Location = New System.Drawing.Point(400, 123)
        Me.lbcrjjr.Name = "lbcrjjr"
        Me.lbcrjjr.Size = New System.Drawing.Size(65, 12)
        Me.lbcrjjr.TabIndex = 759
        Me.lbcrjjr.Text = "出入金记录"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(490, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 757
        Me.Label7.Text = "已取数量:"
        '
        'cmbjsfs
        '
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(334, 40)
        Me.cmbjsfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(107, 20)
        Me.cmbjsfs.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(267, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 756
        Me.Label3.Text = "结算方式:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(490, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 753
        Me.Label4.Text = "码洋合计:"
        '
        'cmbdjbz
        '
        Me.cmbdjbz.FormattingEnabled = True
        Me.cmbdjbz.Location = New System.Drawing.Point(87, 118)
        Me.cmbdjbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbdjbz.Name = "cmbdjbz"
        Me.cmbdjbz.Size = New System.Drawing.Size(152, 20)
        Me.cmbdjbz.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(267, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 750
        Me.Label10.Text = "收取订金:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(613, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 748
        Me.Label11.Text = "机器编号:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(613, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 746
        Me.Label14.Text = "制单工号:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(613, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 744
        Me.Label15.Text = "门店名称:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(613, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 739
        Me.Label16.Text = "单据编号:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.Location = New System.Drawing.Point(490, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 742
        Me.Label17.Text = "预订数量:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(267, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 736
        Me.Label12.Text = "进度情况:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 730
        Me.Label9.Text = "其它说明:"
        '
        'txtdz
        '
        Me.txtdz.Location = New System.Drawing.Point(87, 65)
        Me.txtdz.Margin = New System.Windows.Forms.Padding(2)
        Me.txtdz.Name = "txtdz"
        Me.txtdz.Size = New System.Drawing.Size(152, 21)
        Me.txtdz.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 722
        Me.Label6.Text = "联系地址:"
        '
        'txtdh
        '
        Me.txtdh.Location = New System.Drawing.Point(87, 38)
        Me.txtdh.Margin = New System.Windows.Forms.Padding(2)
        Me.txtdh.Name = "txtdh"
        Me.txtdh.Size = New System.Drawing.Size(152, 21)
        Me.txtdh.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 12)
        Me.Label1.TabIndex = 718
        Me.Label1.Text = "* 电话:"
        '
        'txtlxr
        '
        Me.txtlxr.Location = New System.Drawing.Point(87, 14)
        Me.txtlxr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlxr.Name = "txtlxr"
        Me.txtlxr.Size = New System.Drawing.Size(152, 21)
        Me.txtlxr.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 716
        Me.Label2.Text = "* 预订人:"
        '
        'chkuse
        '
        Me.chkuse.AutoSize = True
        Me.chkuse.Checked = True
        Me.chkuse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkuse.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chkuse.Location = New System.Drawing.Point(492, 18)
        Me.chkuse.Margin = New System.Windows.Forms.Padding(2)
        Me.chkuse.Name = "chkuse"
        Me.chkuse.Size = New System.Drawing.Size(50, 16)
        Me.chkuse.TabIndex = 5
        Me.chkuse.Text = "有效"
        Me.chkuse.UseVisualStyleBackColor = True
        '
        'DTPrq
        '
        Me.DTPrq.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq.Location = New System.Drawing.Point(87, 90)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(152, 21)
        Me.DTPrq.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(20, 96)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 679
        Me.Label29.Text = "预订时间:"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(806, 44)
        Me.Pan_btn.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnHelp)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.Btndelrow)
        Me.Panel2.Controls.Add(Me.Btncls)
        Me.Panel2.Controls.Add(Me.Btnsave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(722, 40)
        Me.Panel2.TabIndex = 0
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
        Me.Btnclose.TabIndex = 6
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(391, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 5
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(316, 5)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(75, 30)
        Me.BtnHelp.TabIndex = 4
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(229, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 3
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'Btndelrow
        '
        Me.Btndelrow.AutoSize = True
        Me.Btndelrow.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btndelrow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btndelrow.Location = New System.Drawing.Point(154, 5)
        Me.Btndelrow.Name = "Btndelrow"
        Me.Btndelrow.Size = New System.Drawing.Size(75, 30)
        Me.Btndelrow.TabIndex = 2
        Me.Btndelrow.Text = "F7 删除行"
        Me.Btndelrow.UseVisualStyleBackColor = True
        '
        'Btncls
        '
        Me.Btncls.AutoSize = True
        Me.Btncls.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btncls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btncls.Location = New System.Drawing.Point(79, 5)
        Me.Btncls.Name = "Btncls"
        Me.Btncls.Size = New System.Drawing.Size(75, 30)
        Me.Btncls.TabIndex = 1
        Me.Btncls.Text = "F4 清空"
        Me.Btncls.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.AutoSize = True
        Me.Btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnsave.Location = New System.Drawing.Point(4, 5)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(75, 30)
        Me.Btnsave.TabIndex = 0
        Me.Btnsave.Text = "&S 保存"
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(806, 40)
        Me.Panel1.TabIndex = 44
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "图书预订"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 317)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(806, 173)
        Me.DGV.TabIndex = 1
        '
        'lbsykyed
        '
        Me.lbsykyed.AutoSize = True
        Me.lbsykyed.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsykyed.ForeColor = System.Drawing.Color.Black
        Me.lbsykyed.Location = New System.Drawing.Point(678, 48)
        Me.lbsykyed.Name = "lbsykyed"
        Me.lbsykyed.Size = New System.Drawing.Size(0, 12)
        Me.lbsykyed.TabIndex = 776
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.Location = New System.Drawing.Point(613, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 12)
        Me.Label22.TabIndex = 775
        Me.Label22.Text = "卡内余额:"
        '
        'UC_input_key1
        '
        Me.UC_input_key1.BackColor = System.Drawing.Color.Silver
        Me.UC_input_key1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UC_input_key1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UC_input_key1.Location = New System.Drawing.Point(0, 234)
        Me.UC_input_key1.Margin = New System.Windows.Forms.Padding(2)
        Me.UC_input_key1.Name = "UC_input_key1"
        Me.UC_input_key1.Set_Dwbh = Nothing
        Me.UC_input_key1.Set_Th_Flag = False
        Me.UC_input_key1.Size = New System.Drawing.Size(806, 83)
        Me.UC_input_key1.TabIndex = 45
        '
        'frmsjyd_input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(806, 490)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.UC_input_key1)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmsjyd_input"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "图书预订"
        Me.Pan_find.ResumeLayout(False)
        Me.Pan_find.PerformLayout()
        CType(Me.nudsqdj, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtdz As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtdh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtlxr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkuse As System.Windows.Forms.CheckBox
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents UC_input_key1 As WindowsApplication1.UC_input_key
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtjqbh As System.Windows.Forms.TextBox
    Friend WithEvents txtgh As System.Windows.Forms.TextBox
    Friend WithEvents Txtdjbh As System.Windows.Forms.TextBox
    Friend WithEvents txtStoreName As System.Windows.Forms.TextBox
    Friend WithEvents LBhjsl As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Btndelrow As System.Windows.Forms.Button
    Friend WithEvents Btncls As System.Windows.Forms.Button
    Friend WithEvents cmbdjbz As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents lbhjmy As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbhjyqsl As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbcrjjr As System.Windows.Forms.Label
    Friend WithEvents nudsqdj As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbhjsysl As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbsydj As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbytdj As System.Windows.Forms.Label
    Friend WithEvents lbjd As System.Windows.Forms.Label
    Friend WithEvents lbqhsj As System.Windows.Forms.Label
    Friend WithEvents lbqhlsdh As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbsykyed As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
