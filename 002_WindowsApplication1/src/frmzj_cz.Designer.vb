<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmzj_cz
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BtnSave = New System.Windows.Forms.Button
        Me.pan_maininfo = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.panyj = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtyj = New System.Windows.Forms.TextBox
        Me.optyj_input = New System.Windows.Forms.RadioButton
        Me.optyj_dj = New System.Windows.Forms.RadioButton
        Me.BtnSelect_spbh = New System.Windows.Forms.Button
        Me.lbyjreadme = New System.Windows.Forms.Label
        Me.txtbhtm = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lbhyinfo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbDispDghrec = New System.Windows.Forms.Label
        Me.dtprq = New System.Windows.Forms.DateTimePicker
        Me.opthy = New System.Windows.Forms.RadioButton
        Me.txtskmc = New System.Windows.Forms.TextBox
        Me.optsk = New System.Windows.Forms.RadioButton
        Me.txthykh = New System.Windows.Forms.TextBox
        Me.cmbck = New System.Windows.Forms.ComboBox
        Me.BtnGetSkmc = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.BtnGethykh = New System.Windows.Forms.Button
        Me.cmbjsfs = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.BtnDgvSet = New System.Windows.Forms.Button
        Me.BtnPrn = New System.Windows.Forms.Button
        Me.btnfind_dj = New System.Windows.Forms.Button
        Me.LBmain = New System.Windows.Forms.Label
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.Panmain = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btndelrow = New System.Windows.Forms.Button
        Me.lbhjsl = New System.Windows.Forms.Label
        Me.lbhjyj = New System.Windows.Forms.Label
        Me.btncls = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnhygl = New System.Windows.Forms.Button
        Me.pan_maininfo.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.panyj.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panmain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(4, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(89, 40)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "&S 确认出租"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'pan_maininfo
        '
        Me.pan_maininfo.BackColor = System.Drawing.Color.Transparent
        Me.pan_maininfo.Controls.Add(Me.Panel3)
        Me.pan_maininfo.Controls.Add(Me.Panel2)
        Me.pan_maininfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan_maininfo.Location = New System.Drawing.Point(0, 96)
        Me.pan_maininfo.Name = "pan_maininfo"
        Me.pan_maininfo.Size = New System.Drawing.Size(745, 210)
        Me.pan_maininfo.TabIndex = 686
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.panyj)
        Me.Panel3.Controls.Add(Me.BtnSelect_spbh)
        Me.Panel3.Controls.Add(Me.lbyjreadme)
        Me.Panel3.Controls.Add(Me.txtbhtm)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 126)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(745, 84)
        Me.Panel3.TabIndex = 1
        '
        'panyj
        '
        Me.panyj.Controls.Add(Me.Label6)
        Me.panyj.Controls.Add(Me.txtyj)
        Me.panyj.Controls.Add(Me.optyj_input)
        Me.panyj.Controls.Add(Me.optyj_dj)
        Me.panyj.Location = New System.Drawing.Point(61, 42)
        Me.panyj.Name = "panyj"
        Me.panyj.Size = New System.Drawing.Size(300, 32)
        Me.panyj.TabIndex = 716
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 14)
        Me.Label6.TabIndex = 717
        Me.Label6.Text = "押金:"
        '
        'txtyj
        '
        Me.txtyj.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtyj.Location = New System.Drawing.Point(203, 4)
        Me.txtyj.Margin = New System.Windows.Forms.Padding(2)
        Me.txtyj.Name = "txtyj"
        Me.txtyj.Size = New System.Drawing.Size(68, 23)
        Me.txtyj.TabIndex = 5
        Me.txtyj.Text = "1234.00"
        '
        'optyj_input
        '
        Me.optyj_input.AutoSize = True
        Me.optyj_input.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optyj_input.Location = New System.Drawing.Point(139, 8)
        Me.optyj_input.Margin = New System.Windows.Forms.Padding(2)
        Me.optyj_input.Name = "optyj_input"
        Me.optyj_input.Size = New System.Drawing.Size(60, 18)
        Me.optyj_input.TabIndex = 4
        Me.optyj_input.Text = "录入:"
        Me.optyj_input.UseVisualStyleBackColor = True
        '
        'optyj_dj
        '
        Me.optyj_dj.AutoSize = True
        Me.optyj_dj.Checked = True
        Me.optyj_dj.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optyj_dj.Location = New System.Drawing.Point(65, 8)
        Me.optyj_dj.Margin = New System.Windows.Forms.Padding(2)
        Me.optyj_dj.Name = "optyj_dj"
        Me.optyj_dj.Size = New System.Drawing.Size(53, 18)
        Me.optyj_dj.TabIndex = 3
        Me.optyj_dj.TabStop = True
        Me.optyj_dj.Text = "单价"
        Me.optyj_dj.UseVisualStyleBackColor = True
        '
        'BtnSelect_spbh
        '
        Me.BtnSelect_spbh.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_spbh.Location = New System.Drawing.Point(338, 16)
        Me.BtnSelect_spbh.Name = "BtnSelect_spbh"
        Me.BtnSelect_spbh.Size = New System.Drawing.Size(25, 24)
        Me.BtnSelect_spbh.TabIndex = 1
        Me.BtnSelect_spbh.UseVisualStyleBackColor = True
        '
        'lbyjreadme
        '
        Me.lbyjreadme.AutoSize = True
        Me.lbyjreadme.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbyjreadme.ForeColor = System.Drawing.Color.Blue
        Me.lbyjreadme.Location = New System.Drawing.Point(13, 54)
        Me.lbyjreadme.Name = "lbyjreadme"
        Me.lbyjreadme.Size = New System.Drawing.Size(245, 14)
        Me.lbyjreadme.TabIndex = 2
        Me.lbyjreadme.Text = "会员租借免收押金,保底余额:100.00元"
        Me.lbyjreadme.Visible = False
        '
        'txtbhtm
        '
        Me.txtbhtm.BackColor = System.Drawing.Color.Gold
        Me.txtbhtm.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtbhtm.Location = New System.Drawing.Point(122, 16)
        Me.txtbhtm.Margin = New System.Windows.Forms.Padding(2)
        Me.txtbhtm.Name = "txtbhtm"
        Me.txtbhtm.Size = New System.Drawing.Size(212, 23)
        Me.txtbhtm.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 14)
        Me.Label5.TabIndex = 715
        Me.Label5.Text = "录入租借商品:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.btnhygl)
        Me.Panel2.Controls.Add(Me.lbhyinfo)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lbDispDghrec)
        Me.Panel2.Controls.Add(Me.dtprq)
        Me.Panel2.Controls.Add(Me.opthy)
        Me.Panel2.Controls.Add(Me.txtskmc)
        Me.Panel2.Controls.Add(Me.optsk)
        Me.Panel2.Controls.Add(Me.txthykh)
        Me.Panel2.Controls.Add(Me.cmbck)
        Me.Panel2.Controls.Add(Me.BtnGetSkmc)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.BtnGethykh)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(745, 126)
        Me.Panel2.TabIndex = 0
        '
        'lbhyinfo
        '
        Me.lbhyinfo.AutoSize = True
        Me.lbhyinfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbhyinfo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhyinfo.ForeColor = System.Drawing.Color.Black
        Me.lbhyinfo.Location = New System.Drawing.Point(388, 38)
        Me.lbhyinfo.Name = "lbhyinfo"
        Me.lbhyinfo.Size = New System.Drawing.Size(293, 12)
        Me.lbhyinfo.TabIndex = 729
        Me.lbhyinfo.Text = "姓名:张三  手机:13000000000  类别:金卡 余额:0.00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 14)
        Me.Label2.TabIndex = 707
        Me.Label2.Text = "租借日期:"
        '
        'lbDispDghrec
        '
        Me.lbDispDghrec.AutoSize = True
        Me.lbDispDghrec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbDispDghrec.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbDispDghrec.ForeColor = System.Drawing.Color.Blue
        Me.lbDispDghrec.Location = New System.Drawing.Point(290, 101)
        Me.lbDispDghrec.Name = "lbDispDghrec"
        Me.lbDispDghrec.Size = New System.Drawing.Size(294, 14)
        Me.lbDispDghrec.TabIndex = 727
        Me.lbDispDghrec.Text = "当前租客有 3 笔未归还的记录，点击查看详情"
        '
        'dtprq
        '
        Me.dtprq.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.dtprq.Location = New System.Drawing.Point(98, 11)
        Me.dtprq.Margin = New System.Windows.Forms.Padding(2)
        Me.dtprq.Name = "dtprq"
        Me.dtprq.Size = New System.Drawing.Size(146, 23)
        Me.dtprq.TabIndex = 0
        '
        'opthy
        '
        Me.opthy.AutoSize = True
        Me.opthy.Checked = True
        Me.opthy.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.opthy.Location = New System.Drawing.Point(292, 15)
        Me.opthy.Margin = New System.Windows.Forms.Padding(2)
        Me.opthy.Name = "opthy"
        Me.opthy.Size = New System.Drawing.Size(93, 18)
        Me.opthy.TabIndex = 2
        Me.opthy.TabStop = True
        Me.opthy.Text = "会员租借:"
        Me.opthy.UseVisualStyleBackColor = True
        '
        'txtskmc
        '
        Me.txtskmc.BackColor = System.Drawing.Color.White
        Me.txtskmc.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtskmc.Location = New System.Drawing.Point(390, 59)
        Me.txtskmc.Margin = New System.Windows.Forms.Padding(2)
        Me.txtskmc.Name = "txtskmc"
        Me.txtskmc.Size = New System.Drawing.Size(124, 23)
        Me.txtskmc.TabIndex = 6
        Me.txtskmc.Text = "123.45"
        '
        'optsk
        '
        Me.optsk.AutoSize = True
        Me.optsk.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.optsk.Location = New System.Drawing.Point(292, 64)
        Me.optsk.Margin = New System.Windows.Forms.Padding(2)
        Me.optsk.Name = "optsk"
        Me.optsk.Size = New System.Drawing.Size(93, 18)
        Me.optsk.TabIndex = 5
        Me.optsk.Text = "散客租借:"
        Me.optsk.UseVisualStyleBackColor = True
        '
        'txthykh
        '
        Me.txthykh.BackColor = System.Drawing.Color.Gold
        Me.txthykh.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txthykh.Location = New System.Drawing.Point(390, 10)
        Me.txthykh.Margin = New System.Windows.Forms.Padding(2)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(124, 23)
        Me.txthykh.TabIndex = 3
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(98, 52)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(146, 21)
        Me.cmbck.TabIndex = 1
        '
        'BtnGetSkmc
        '
        Me.BtnGetSkmc.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnGetSkmc.Image = My.Resources.Resources.放大镜
        Me.BtnGetSkmc.Location = New System.Drawing.Point(519, 59)
        Me.BtnGetSkmc.Name = "BtnGetSkmc"
        Me.BtnGetSkmc.Size = New System.Drawing.Size(25, 24)
        Me.BtnGetSkmc.TabIndex = 7
        Me.BtnGetSkmc.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.Location = New System.Drawing.Point(16, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(75, 14)
        Me.Label17.TabIndex = 705
        Me.Label17.Text = "出货仓库:"
        '
        'BtnGethykh
        '
        Me.BtnGethykh.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnGethykh.Image = My.Resources.Resources.放大镜
        Me.BtnGethykh.Location = New System.Drawing.Point(519, 10)
        Me.BtnGethykh.Name = "BtnGethykh"
        Me.BtnGethykh.Size = New System.Drawing.Size(25, 23)
        Me.BtnGethykh.TabIndex = 4
        Me.BtnGethykh.UseVisualStyleBackColor = True
        '
        'cmbjsfs
        '
        Me.cmbjsfs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbjsfs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(344, 15)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(146, 21)
        Me.cmbjsfs.TabIndex = 730
        Me.cmbjsfs.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(257, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 14)
        Me.Label4.TabIndex = 731
        Me.Label4.Text = "结算方式:"
        Me.Label4.Visible = False
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Teal
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Btnclose)
        Me.Pan_btn.Controls.Add(Me.BtnHelp)
        Me.Pan_btn.Controls.Add(Me.BtnDgvSet)
        Me.Pan_btn.Controls.Add(Me.BtnPrn)
        Me.Pan_btn.Controls.Add(Me.btnfind_dj)
        Me.Pan_btn.Controls.Add(Me.BtnSave)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 46)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Pan_btn.Size = New System.Drawing.Size(745, 50)
        Me.Pan_btn.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(452, 3)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 40)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.AutoSize = True
        Me.BtnHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp.Location = New System.Drawing.Point(377, 3)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(75, 40)
        Me.BtnHelp.TabIndex = 4
        Me.BtnHelp.Text = "&H 帮助"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(302, 3)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 40)
        Me.BtnDgvSet.TabIndex = 3
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(208, 3)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(94, 40)
        Me.BtnPrn.TabIndex = 2
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnfind_dj
        '
        Me.btnfind_dj.AutoSize = True
        Me.btnfind_dj.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnfind_dj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfind_dj.Location = New System.Drawing.Point(93, 3)
        Me.btnfind_dj.Name = "btnfind_dj"
        Me.btnfind_dj.Size = New System.Drawing.Size(115, 40)
        Me.btnfind_dj.TabIndex = 1
        Me.btnfind_dj.Text = "F5 查找租借记录"
        Me.btnfind_dj.UseVisualStyleBackColor = True
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品出租"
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
        Me.DGV.Location = New System.Drawing.Point(0, 306)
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
        Me.DGV.Size = New System.Drawing.Size(745, 123)
        Me.DGV.TabIndex = 687
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.cmbjsfs)
        Me.Panmain.Controls.Add(Me.Label4)
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(745, 46)
        Me.Panmain.TabIndex = 689
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btndelrow)
        Me.Panel1.Controls.Add(Me.lbhjsl)
        Me.Panel1.Controls.Add(Me.lbhjyj)
        Me.Panel1.Controls.Add(Me.btncls)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 429)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(745, 34)
        Me.Panel1.TabIndex = 690
        '
        'btndelrow
        '
        Me.btndelrow.AutoSize = True
        Me.btndelrow.Dock = System.Windows.Forms.DockStyle.Right
        Me.btndelrow.Location = New System.Drawing.Point(632, 0)
        Me.btndelrow.Margin = New System.Windows.Forms.Padding(2)
        Me.btndelrow.Name = "btndelrow"
        Me.btndelrow.Size = New System.Drawing.Size(59, 34)
        Me.btndelrow.TabIndex = 0
        Me.btndelrow.Text = "删除行"
        Me.btndelrow.UseVisualStyleBackColor = True
        '
        'lbhjsl
        '
        Me.lbhjsl.AutoSize = True
        Me.lbhjsl.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjsl.Location = New System.Drawing.Point(81, 14)
        Me.lbhjsl.Name = "lbhjsl"
        Me.lbhjsl.Size = New System.Drawing.Size(15, 14)
        Me.lbhjsl.TabIndex = 722
        Me.lbhjsl.Text = "3"
        '
        'lbhjyj
        '
        Me.lbhjyj.AutoSize = True
        Me.lbhjyj.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjyj.Location = New System.Drawing.Point(232, 14)
        Me.lbhjyj.Name = "lbhjyj"
        Me.lbhjyj.Size = New System.Drawing.Size(47, 14)
        Me.lbhjyj.TabIndex = 723
        Me.lbhjyj.Text = "23.05"
        '
        'btncls
        '
        Me.btncls.AutoSize = True
        Me.btncls.Dock = System.Windows.Forms.DockStyle.Right
        Me.btncls.Location = New System.Drawing.Point(691, 0)
        Me.btncls.Margin = New System.Windows.Forms.Padding(2)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(54, 34)
        Me.btncls.TabIndex = 1
        Me.btncls.Text = "清空"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(160, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 719
        Me.Label3.Text = "合计押金:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 718
        Me.Label1.Text = "合计数量:"
        '
        'btnhygl
        '
        Me.btnhygl.AutoSize = True
        Me.btnhygl.Location = New System.Drawing.Point(548, 9)
        Me.btnhygl.Name = "btnhygl"
        Me.btnhygl.Size = New System.Drawing.Size(104, 25)
        Me.btnhygl.TabIndex = 730
        Me.btnhygl.Text = "会员管理 F12"
        Me.btnhygl.UseVisualStyleBackColor = True
        '
        'frmzj_cz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumAquamarine
        Me.ClientSize = New System.Drawing.Size(745, 463)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pan_maininfo)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmzj_cz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品出租"
        Me.pan_maininfo.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.panyj.ResumeLayout(False)
        Me.panyj.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents pan_maininfo As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents txtbhtm As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_spbh As System.Windows.Forms.Button
    Friend WithEvents txtyj As System.Windows.Forms.TextBox
    Friend WithEvents optyj_input As System.Windows.Forms.RadioButton
    Friend WithEvents optyj_dj As System.Windows.Forms.RadioButton
    Friend WithEvents lbyjreadme As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents opthy As System.Windows.Forms.RadioButton
    Friend WithEvents optsk As System.Windows.Forms.RadioButton
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BtnGethykh As System.Windows.Forms.Button
    Friend WithEvents BtnGetSkmc As System.Windows.Forms.Button
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents txtskmc As System.Windows.Forms.TextBox
    Friend WithEvents dtprq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbDispDghrec As System.Windows.Forms.Label
    Friend WithEvents lbhyinfo As System.Windows.Forms.Label
    Friend WithEvents btnfind_dj As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents btndelrow As System.Windows.Forms.Button
    Friend WithEvents lbhjsl As System.Windows.Forms.Label
    Friend WithEvents lbhjyj As System.Windows.Forms.Label
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents panyj As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents btnhygl As System.Windows.Forms.Button
End Class
