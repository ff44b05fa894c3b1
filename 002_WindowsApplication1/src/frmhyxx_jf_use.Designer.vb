<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_jf_use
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
        Me.LBmain = New System.Windows.Forms.Label
        Me.txtkyjf = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnok = New System.Windows.Forms.Button
        Me.cmbbz = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.DTPrq = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.txthykh = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnclose = New System.Windows.Forms.Button
        Me.txtjf = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxTxm = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSL1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.BtnSelect_sp1 = New System.Windows.Forms.Button
        Me.BtnSelect_sp2 = New System.Windows.Forms.Button
        Me.txtSL2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.BtnSelect_sp3 = New System.Windows.Forms.Button
        Me.txtSL3 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.BtnSelect_sp4 = New System.Windows.Forms.Button
        Me.txtSL4 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BtnSelect_hykh = New System.Windows.Forms.Button
        Me.panzssp = New System.Windows.Forms.Panel
        Me.lbspinfo4 = New System.Windows.Forms.Label
        Me.lbspinfo3 = New System.Windows.Forms.Label
        Me.lbspinfo2 = New System.Windows.Forms.Label
        Me.lbspinfo1 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbck = New System.Windows.Forms.ComboBox
        Me.Lbck = New System.Windows.Forms.Label
        Me.panbtn = New System.Windows.Forms.Panel
        Me.btnnew = New System.Windows.Forms.Button
        Me.btnprn = New System.Windows.Forms.Button
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panzssp.SuspendLayout()
        Me.panbtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(16, 15)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "使用积分"
        '
        'txtkyjf
        '
        Me.txtkyjf.BackColor = System.Drawing.SystemColors.Control
        Me.txtkyjf.Location = New System.Drawing.Point(189, 82)
        Me.txtkyjf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtkyjf.Name = "txtkyjf"
        Me.txtkyjf.ReadOnly = True
        Me.txtkyjf.Size = New System.Drawing.Size(182, 25)
        Me.txtkyjf.TabIndex = 700
        Me.txtkyjf.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(61, 93)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 15)
        Me.Label2.TabIndex = 701
        Me.Label2.Text = "当前可用积分:"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(93, 11)
        Me.btnok.Margin = New System.Windows.Forms.Padding(4)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(97, 41)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "&Y 确定"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'cmbbz
        '
        Me.cmbbz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbbz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbz.FormattingEnabled = True
        Me.cmbbz.Location = New System.Drawing.Point(189, 181)
        Me.cmbbz.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbbz.Name = "cmbbz"
        Me.cmbbz.Size = New System.Drawing.Size(255, 23)
        Me.cmbbz.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(121, 191)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 15)
        Me.Label25.TabIndex = 699
        Me.Label25.Text = "备注:"
        '
        'DTPrq
        '
        Me.DTPrq.Location = New System.Drawing.Point(189, 148)
        Me.DTPrq.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(182, 25)
        Me.DTPrq.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(121, 158)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 15)
        Me.Label29.TabIndex = 698
        Me.Label29.Text = "日期:"
        '
        'txthykh
        '
        Me.txthykh.BackColor = System.Drawing.SystemColors.Window
        Me.txthykh.Location = New System.Drawing.Point(189, 16)
        Me.txthykh.Margin = New System.Windows.Forms.Padding(4)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(182, 25)
        Me.txthykh.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(121, 60)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 695
        Me.Label10.Text = "姓名:"
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(303, 11)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(97, 41)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'txtjf
        '
        Me.txtjf.Location = New System.Drawing.Point(189, 115)
        Me.txtjf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtjf.Name = "txtjf"
        Me.txtjf.Size = New System.Drawing.Size(182, 25)
        Me.txtjf.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(91, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 694
        Me.Label1.Text = "会员卡号:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(46, 125)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 15)
        Me.Label4.TabIndex = 697
        Me.Label4.Text = "使用的积分数量:"
        '
        'TxTxm
        '
        Me.TxTxm.BackColor = System.Drawing.SystemColors.Control
        Me.TxTxm.Location = New System.Drawing.Point(189, 49)
        Me.TxTxm.Margin = New System.Windows.Forms.Padding(4)
        Me.TxTxm.Name = "TxTxm"
        Me.TxTxm.ReadOnly = True
        Me.TxTxm.Size = New System.Drawing.Size(182, 25)
        Me.TxTxm.TabIndex = 693
        Me.TxTxm.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(505, 10)
        Me.Panel5.TabIndex = 696
        Me.Panel5.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 83)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 15)
        Me.Label3.TabIndex = 704
        Me.Label3.Text = "1、选择商品"
        '
        'txtSL1
        '
        Me.txtSL1.Location = New System.Drawing.Point(386, 73)
        Me.txtSL1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSL1.Name = "txtSL1"
        Me.txtSL1.Size = New System.Drawing.Size(56, 25)
        Me.txtSL1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(334, 83)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 15)
        Me.Label5.TabIndex = 706
        Me.Label5.Text = "数量:"
        '
        'BtnSelect_sp1
        '
        Me.BtnSelect_sp1.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_sp1.Location = New System.Drawing.Point(144, 71)
        Me.BtnSelect_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_sp1.Name = "BtnSelect_sp1"
        Me.BtnSelect_sp1.Size = New System.Drawing.Size(32, 25)
        Me.BtnSelect_sp1.TabIndex = 2
        Me.BtnSelect_sp1.UseVisualStyleBackColor = True
        '
        'BtnSelect_sp2
        '
        Me.BtnSelect_sp2.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_sp2.Location = New System.Drawing.Point(145, 126)
        Me.BtnSelect_sp2.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_sp2.Name = "BtnSelect_sp2"
        Me.BtnSelect_sp2.Size = New System.Drawing.Size(32, 25)
        Me.BtnSelect_sp2.TabIndex = 5
        Me.BtnSelect_sp2.UseVisualStyleBackColor = True
        '
        'txtSL2
        '
        Me.txtSL2.Location = New System.Drawing.Point(386, 126)
        Me.txtSL2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSL2.Name = "txtSL2"
        Me.txtSL2.Size = New System.Drawing.Size(56, 25)
        Me.txtSL2.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(333, 136)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 15)
        Me.Label6.TabIndex = 711
        Me.Label6.Text = "数量:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(37, 136)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 15)
        Me.Label7.TabIndex = 709
        Me.Label7.Text = "2、选择商品"
        '
        'BtnSelect_sp3
        '
        Me.BtnSelect_sp3.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_sp3.Location = New System.Drawing.Point(145, 179)
        Me.BtnSelect_sp3.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_sp3.Name = "BtnSelect_sp3"
        Me.BtnSelect_sp3.Size = New System.Drawing.Size(32, 25)
        Me.BtnSelect_sp3.TabIndex = 8
        Me.BtnSelect_sp3.UseVisualStyleBackColor = True
        '
        'txtSL3
        '
        Me.txtSL3.Location = New System.Drawing.Point(386, 179)
        Me.txtSL3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSL3.Name = "txtSL3"
        Me.txtSL3.Size = New System.Drawing.Size(56, 25)
        Me.txtSL3.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(334, 189)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 15)
        Me.Label8.TabIndex = 716
        Me.Label8.Text = "数量:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 189)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 15)
        Me.Label9.TabIndex = 714
        Me.Label9.Text = "3、选择商品"
        '
        'BtnSelect_sp4
        '
        Me.BtnSelect_sp4.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_sp4.Location = New System.Drawing.Point(145, 232)
        Me.BtnSelect_sp4.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_sp4.Name = "BtnSelect_sp4"
        Me.BtnSelect_sp4.Size = New System.Drawing.Size(32, 25)
        Me.BtnSelect_sp4.TabIndex = 11
        Me.BtnSelect_sp4.UseVisualStyleBackColor = True
        '
        'txtSL4
        '
        Me.txtSL4.Location = New System.Drawing.Point(386, 232)
        Me.txtSL4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSL4.Name = "txtSL4"
        Me.txtSL4.Size = New System.Drawing.Size(56, 25)
        Me.txtSL4.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(334, 242)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 15)
        Me.Label11.TabIndex = 721
        Me.Label11.Text = "数量:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(38, 242)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 15)
        Me.Label12.TabIndex = 719
        Me.Label12.Text = "4、选择商品"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnSelect_hykh)
        Me.Panel1.Controls.Add(Me.txtkyjf)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbbz)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.DTPrq)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.txthykh)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtjf)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TxTxm)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(505, 229)
        Me.Panel1.TabIndex = 0
        '
        'BtnSelect_hykh
        '
        Me.BtnSelect_hykh.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_hykh.Location = New System.Drawing.Point(377, 14)
        Me.BtnSelect_hykh.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_hykh.Name = "BtnSelect_hykh"
        Me.BtnSelect_hykh.Size = New System.Drawing.Size(33, 29)
        Me.BtnSelect_hykh.TabIndex = 3
        Me.BtnSelect_hykh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_hykh.UseVisualStyleBackColor = True
        '
        'panzssp
        '
        Me.panzssp.Controls.Add(Me.lbspinfo4)
        Me.panzssp.Controls.Add(Me.lbspinfo3)
        Me.panzssp.Controls.Add(Me.lbspinfo2)
        Me.panzssp.Controls.Add(Me.lbspinfo1)
        Me.panzssp.Controls.Add(Me.Label13)
        Me.panzssp.Controls.Add(Me.cmbck)
        Me.panzssp.Controls.Add(Me.Lbck)
        Me.panzssp.Controls.Add(Me.BtnSelect_sp4)
        Me.panzssp.Controls.Add(Me.txtSL4)
        Me.panzssp.Controls.Add(Me.Label11)
        Me.panzssp.Controls.Add(Me.Label12)
        Me.panzssp.Controls.Add(Me.BtnSelect_sp3)
        Me.panzssp.Controls.Add(Me.txtSL3)
        Me.panzssp.Controls.Add(Me.Label8)
        Me.panzssp.Controls.Add(Me.Label9)
        Me.panzssp.Controls.Add(Me.BtnSelect_sp2)
        Me.panzssp.Controls.Add(Me.txtSL2)
        Me.panzssp.Controls.Add(Me.Label6)
        Me.panzssp.Controls.Add(Me.Label7)
        Me.panzssp.Controls.Add(Me.BtnSelect_sp1)
        Me.panzssp.Controls.Add(Me.txtSL1)
        Me.panzssp.Controls.Add(Me.Label5)
        Me.panzssp.Controls.Add(Me.Label3)
        Me.panzssp.Dock = System.Windows.Forms.DockStyle.Top
        Me.panzssp.Location = New System.Drawing.Point(0, 239)
        Me.panzssp.Name = "panzssp"
        Me.panzssp.Size = New System.Drawing.Size(505, 286)
        Me.panzssp.TabIndex = 1
        '
        'lbspinfo4
        '
        Me.lbspinfo4.AutoSize = True
        Me.lbspinfo4.Location = New System.Drawing.Point(142, 261)
        Me.lbspinfo4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbspinfo4.Name = "lbspinfo4"
        Me.lbspinfo4.Size = New System.Drawing.Size(137, 15)
        Me.lbspinfo4.TabIndex = 729
        Me.lbspinfo4.Text = "花生、克、12.50元"
        '
        'lbspinfo3
        '
        Me.lbspinfo3.AutoSize = True
        Me.lbspinfo3.Location = New System.Drawing.Point(142, 208)
        Me.lbspinfo3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbspinfo3.Name = "lbspinfo3"
        Me.lbspinfo3.Size = New System.Drawing.Size(137, 15)
        Me.lbspinfo3.TabIndex = 728
        Me.lbspinfo3.Text = "花生、克、12.50元"
        '
        'lbspinfo2
        '
        Me.lbspinfo2.AutoSize = True
        Me.lbspinfo2.Location = New System.Drawing.Point(142, 155)
        Me.lbspinfo2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbspinfo2.Name = "lbspinfo2"
        Me.lbspinfo2.Size = New System.Drawing.Size(137, 15)
        Me.lbspinfo2.TabIndex = 727
        Me.lbspinfo2.Text = "花生、克、12.50元"
        '
        'lbspinfo1
        '
        Me.lbspinfo1.AutoSize = True
        Me.lbspinfo1.Location = New System.Drawing.Point(141, 102)
        Me.lbspinfo1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbspinfo1.Name = "lbspinfo1"
        Me.lbspinfo1.Size = New System.Drawing.Size(137, 15)
        Me.lbspinfo1.TabIndex = 726
        Me.lbspinfo1.Text = "花生、克、12.50元"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(18, 8)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(313, 15)
        Me.Label13.TabIndex = 725
        Me.Label13.Text = "积分换购商品清单(无换购，可以不填写）:"
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(144, 37)
        Me.cmbck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(300, 23)
        Me.cmbck.TabIndex = 0
        '
        'Lbck
        '
        Me.Lbck.AutoSize = True
        Me.Lbck.Location = New System.Drawing.Point(61, 43)
        Me.Lbck.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbck.Name = "Lbck"
        Me.Lbck.Size = New System.Drawing.Size(75, 15)
        Me.Lbck.TabIndex = 724
        Me.Lbck.Text = "出货仓库:"
        '
        'panbtn
        '
        Me.panbtn.Controls.Add(Me.btnnew)
        Me.panbtn.Controls.Add(Me.btnprn)
        Me.panbtn.Controls.Add(Me.btnok)
        Me.panbtn.Controls.Add(Me.btnclose)
        Me.panbtn.Dock = System.Windows.Forms.DockStyle.Top
        Me.panbtn.Location = New System.Drawing.Point(0, 525)
        Me.panbtn.Name = "panbtn"
        Me.panbtn.Size = New System.Drawing.Size(505, 60)
        Me.panbtn.TabIndex = 2
        '
        'btnnew
        '
        Me.btnnew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnnew.Location = New System.Drawing.Point(0, 26)
        Me.btnnew.Margin = New System.Windows.Forms.Padding(4)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Size = New System.Drawing.Size(56, 34)
        Me.btnnew.TabIndex = 10
        Me.btnnew.Text = "新单"
        Me.btnnew.UseVisualStyleBackColor = True
        '
        'btnprn
        '
        Me.btnprn.Location = New System.Drawing.Point(198, 11)
        Me.btnprn.Margin = New System.Windows.Forms.Padding(4)
        Me.btnprn.Name = "btnprn"
        Me.btnprn.Size = New System.Drawing.Size(97, 41)
        Me.btnprn.TabIndex = 1
        Me.btnprn.Text = "&P 打印"
        Me.btnprn.UseVisualStyleBackColor = True
        '
        'frmhyxx_jf_use
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(505, 596)
        Me.Controls.Add(Me.panbtn)
        Me.Controls.Add(Me.panzssp)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmhyxx_jf_use"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "使用积分"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panzssp.ResumeLayout(False)
        Me.panzssp.PerformLayout()
        Me.panbtn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents txtkyjf As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents cmbbz As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtjf As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxTxm As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_sp1 As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_sp2 As System.Windows.Forms.Button
    Friend WithEvents txtSL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_sp3 As System.Windows.Forms.Button
    Friend WithEvents txtSL3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_sp4 As System.Windows.Forms.Button
    Friend WithEvents txtSL4 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panzssp As System.Windows.Forms.Panel
    Friend WithEvents panbtn As System.Windows.Forms.Panel
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents Lbck As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_hykh As System.Windows.Forms.Button
    Friend WithEvents btnprn As System.Windows.Forms.Button
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbspinfo2 As System.Windows.Forms.Label
    Friend WithEvents lbspinfo1 As System.Windows.Forms.Label
    Friend WithEvents lbspinfo4 As System.Windows.Forms.Label
    Friend WithEvents lbspinfo3 As System.Windows.Forms.Label
End Class
