<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdoc_yw_newadd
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmdoc_yw_newadd))
        Me.Panbh = New System.Windows.Forms.Panel()
        Me.btnState = New System.Windows.Forms.Button()
        Me.Chkjfsp_flag = New System.Windows.Forms.CheckBox()
        Me.TxtTxm = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtzk = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtbz = New System.Windows.Forms.TextBox()
        Me.Panbz = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanZk = New System.Windows.Forms.Panel()
        Me.Panbtn = New System.Windows.Forms.Panel()
        Me.btnSet_doc_yw_newadd_mode = New System.Windows.Forms.Button()
        Me.lbreadme_select = New System.Windows.Forms.Label()
        Me.Btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.txtsl = New System.Windows.Forms.TextBox()
        Me.Pansl = New System.Windows.Forms.Panel()
        Me.lbje = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pansp = New System.Windows.Forms.Panel()
        Me.cmbqtsx1 = New WindowsApplication1.ComboBoxTreeView()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtthrq = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbbc = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtsh = New System.Windows.Forms.TextBox()
        Me.Cmbcbs = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txthydj = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txthyzk = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtzdpfdj = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtzdlsdj = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtlsdj = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtpfdj2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtpfdj1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtzdpfzk = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtjhdj = New System.Windows.Forms.TextBox()
        Me.Txtzdlszk = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Txtlszk = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtjhzk = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Txtpfzk1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtpfzk2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtdj = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbDw = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnLb_GEt = New System.Windows.Forms.Button()
        Me.CmbLb = New WindowsApplication1.ComboBoxTreeView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txtspmc = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip_doc_yw_newadd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnudoc_yw_newadd_simp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnudoc_yw_newadd_all = New System.Windows.Forms.ToolStripMenuItem()
        Me.选项ContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.条码自动创建规则 = New System.Windows.Forms.ToolStripMenuItem()
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panbh.SuspendLayout()
        Me.Panbz.SuspendLayout()
        Me.PanZk.SuspendLayout()
        Me.Panbtn.SuspendLayout()
        Me.Pansl.SuspendLayout()
        Me.Pansp.SuspendLayout()
        Me.ContextMenuStrip_doc_yw_newadd.SuspendLayout()
        Me.选项ContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panbh
        '
        Me.Panbh.BackColor = System.Drawing.Color.Gainsboro
        Me.Panbh.Controls.Add(Me.btnState)
        Me.Panbh.Controls.Add(Me.Chkjfsp_flag)
        Me.Panbh.Controls.Add(Me.TxtTxm)
        Me.Panbh.Controls.Add(Me.Label10)
        Me.Panbh.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panbh.Location = New System.Drawing.Point(0, 0)
        Me.Panbh.Margin = New System.Windows.Forms.Padding(2)
        Me.Panbh.Name = "Panbh"
        Me.Panbh.Size = New System.Drawing.Size(632, 36)
        Me.Panbh.TabIndex = 0
        '
        'btnState
        '
        Me.btnState.AutoSize = True
        Me.btnState.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnState.Location = New System.Drawing.Point(302, 10)
        Me.btnState.Name = "btnState"
        Me.btnState.Size = New System.Drawing.Size(78, 22)
        Me.btnState.TabIndex = 643
        Me.btnState.TabStop = False
        Me.btnState.Text = "无码商品▼"
        Me.btnState.UseVisualStyleBackColor = True
        '
        'Chkjfsp_flag
        '
        Me.Chkjfsp_flag.AutoSize = True
        Me.Chkjfsp_flag.Checked = True
        Me.Chkjfsp_flag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkjfsp_flag.Location = New System.Drawing.Point(406, 15)
        Me.Chkjfsp_flag.Name = "Chkjfsp_flag"
        Me.Chkjfsp_flag.Size = New System.Drawing.Size(72, 16)
        Me.Chkjfsp_flag.TabIndex = 1
        Me.Chkjfsp_flag.Text = "积分商品"
        Me.Chkjfsp_flag.UseVisualStyleBackColor = True
        '
        'TxtTxm
        '
        Me.TxtTxm.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTxm.Location = New System.Drawing.Point(88, 10)
        Me.TxtTxm.Name = "TxtTxm"
        Me.TxtTxm.Size = New System.Drawing.Size(208, 21)
        Me.TxtTxm.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 642
        Me.Label10.Text = "F1 条码:"
        '
        'txtzk
        '
        Me.txtzk.Location = New System.Drawing.Point(73, 6)
        Me.txtzk.Name = "txtzk"
        Me.txtzk.Size = New System.Drawing.Size(66, 21)
        Me.txtzk.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(27, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 12)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "备注:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtbz
        '
        Me.txtbz.BackColor = System.Drawing.SystemColors.Window
        Me.txtbz.Location = New System.Drawing.Point(73, 6)
        Me.txtbz.Name = "txtbz"
        Me.txtbz.Size = New System.Drawing.Size(150, 21)
        Me.txtbz.TabIndex = 0
        '
        'Panbz
        '
        Me.Panbz.BackColor = System.Drawing.Color.Transparent
        Me.Panbz.Controls.Add(Me.txtbz)
        Me.Panbz.Controls.Add(Me.Label7)
        Me.Panbz.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panbz.Location = New System.Drawing.Point(0, 340)
        Me.Panbz.Name = "Panbz"
        Me.Panbz.Size = New System.Drawing.Size(632, 32)
        Me.Panbz.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 12)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "折扣:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PanZk
        '
        Me.PanZk.BackColor = System.Drawing.Color.Transparent
        Me.PanZk.Controls.Add(Me.txtzk)
        Me.PanZk.Controls.Add(Me.Label5)
        Me.PanZk.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanZk.Location = New System.Drawing.Point(0, 308)
        Me.PanZk.Name = "PanZk"
        Me.PanZk.Size = New System.Drawing.Size(632, 32)
        Me.PanZk.TabIndex = 3
        '
        'Panbtn
        '
        Me.Panbtn.BackColor = System.Drawing.Color.Gainsboro
        Me.Panbtn.Controls.Add(Me.btnSet_doc_yw_newadd_mode)
        Me.Panbtn.Controls.Add(Me.lbreadme_select)
        Me.Panbtn.Controls.Add(Me.Btnok)
        Me.Panbtn.Controls.Add(Me.btnclose)
        Me.Panbtn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panbtn.Location = New System.Drawing.Point(0, 372)
        Me.Panbtn.Margin = New System.Windows.Forms.Padding(2)
        Me.Panbtn.Name = "Panbtn"
        Me.Panbtn.Padding = New System.Windows.Forms.Padding(2, 4, 4, 4)
        Me.Panbtn.Size = New System.Drawing.Size(632, 50)
        Me.Panbtn.TabIndex = 5
        '
        'btnSet_doc_yw_newadd_mode
        '
        Me.btnSet_doc_yw_newadd_mode.AutoSize = True
        Me.btnSet_doc_yw_newadd_mode.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSet_doc_yw_newadd_mode.Font = New System.Drawing.Font("宋体", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSet_doc_yw_newadd_mode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSet_doc_yw_newadd_mode.Location = New System.Drawing.Point(2, 4)
        Me.btnSet_doc_yw_newadd_mode.Name = "btnSet_doc_yw_newadd_mode"
        Me.btnSet_doc_yw_newadd_mode.Size = New System.Drawing.Size(75, 42)
        Me.btnSet_doc_yw_newadd_mode.TabIndex = 678
        Me.btnSet_doc_yw_newadd_mode.Text = "新增设置▼"
        Me.btnSet_doc_yw_newadd_mode.UseVisualStyleBackColor = True
        '
        'lbreadme_select
        '
        Me.lbreadme_select.AutoSize = True
        Me.lbreadme_select.ForeColor = System.Drawing.Color.Blue
        Me.lbreadme_select.Location = New System.Drawing.Point(92, 27)
        Me.lbreadme_select.Name = "lbreadme_select"
        Me.lbreadme_select.Size = New System.Drawing.Size(137, 12)
        Me.lbreadme_select.TabIndex = 676
        Me.lbreadme_select.Text = "确认后会自动添加此商品"
        '
        'Btnok
        '
        Me.Btnok.AutoSize = True
        Me.Btnok.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnok.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnok.Location = New System.Drawing.Point(460, 4)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(83, 42)
        Me.Btnok.TabIndex = 0
        Me.Btnok.Text = "F5 确认"
        Me.Btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnclose.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnclose.Location = New System.Drawing.Point(543, 4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(85, 42)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "Esc 取消"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'txtsl
        '
        Me.txtsl.Location = New System.Drawing.Point(73, 16)
        Me.txtsl.Name = "txtsl"
        Me.txtsl.Size = New System.Drawing.Size(66, 21)
        Me.txtsl.TabIndex = 0
        '
        'Pansl
        '
        Me.Pansl.BackColor = System.Drawing.Color.Transparent
        Me.Pansl.Controls.Add(Me.lbje)
        Me.Pansl.Controls.Add(Me.Label17)
        Me.Pansl.Controls.Add(Me.txtsl)
        Me.Pansl.Controls.Add(Me.Label18)
        Me.Pansl.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pansl.Location = New System.Drawing.Point(0, 266)
        Me.Pansl.Name = "Pansl"
        Me.Pansl.Size = New System.Drawing.Size(632, 42)
        Me.Pansl.TabIndex = 2
        '
        'lbje
        '
        Me.lbje.AutoSize = True
        Me.lbje.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbje.Location = New System.Drawing.Point(224, 25)
        Me.lbje.Name = "lbje"
        Me.lbje.Size = New System.Drawing.Size(33, 12)
        Me.lbje.TabIndex = 20
        Me.lbje.Text = "0.00"
        Me.lbje.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(184, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 12)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "金额:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 12)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "F3 数量:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pansp
        '
        Me.Pansp.BackColor = System.Drawing.Color.Gainsboro
        Me.Pansp.Controls.Add(Me.cmbqtsx1)
        Me.Pansp.Controls.Add(Me.Label36)
        Me.Pansp.Controls.Add(Me.Label35)
        Me.Pansp.Controls.Add(Me.Label3)
        Me.Pansp.Controls.Add(Me.txtthrq)
        Me.Pansp.Controls.Add(Me.Label27)
        Me.Pansp.Controls.Add(Me.cmbbc)
        Me.Pansp.Controls.Add(Me.Label28)
        Me.Pansp.Controls.Add(Me.txtsh)
        Me.Pansp.Controls.Add(Me.Cmbcbs)
        Me.Pansp.Controls.Add(Me.Label34)
        Me.Pansp.Controls.Add(Me.txthydj)
        Me.Pansp.Controls.Add(Me.Label4)
        Me.Pansp.Controls.Add(Me.Label6)
        Me.Pansp.Controls.Add(Me.txthyzk)
        Me.Pansp.Controls.Add(Me.Label24)
        Me.Pansp.Controls.Add(Me.txtzdpfdj)
        Me.Pansp.Controls.Add(Me.Label25)
        Me.Pansp.Controls.Add(Me.Label26)
        Me.Pansp.Controls.Add(Me.txtzdlsdj)
        Me.Pansp.Controls.Add(Me.Label29)
        Me.Pansp.Controls.Add(Me.Label33)
        Me.Pansp.Controls.Add(Me.txtlsdj)
        Me.Pansp.Controls.Add(Me.Label38)
        Me.Pansp.Controls.Add(Me.Label51)
        Me.Pansp.Controls.Add(Me.txtpfdj2)
        Me.Pansp.Controls.Add(Me.Label19)
        Me.Pansp.Controls.Add(Me.Label20)
        Me.Pansp.Controls.Add(Me.txtpfdj1)
        Me.Pansp.Controls.Add(Me.Label8)
        Me.Pansp.Controls.Add(Me.Label15)
        Me.Pansp.Controls.Add(Me.txtzdpfzk)
        Me.Pansp.Controls.Add(Me.Label13)
        Me.Pansp.Controls.Add(Me.txtjhdj)
        Me.Pansp.Controls.Add(Me.Txtzdlszk)
        Me.Pansp.Controls.Add(Me.Label30)
        Me.Pansp.Controls.Add(Me.Txtlszk)
        Me.Pansp.Controls.Add(Me.Label32)
        Me.Pansp.Controls.Add(Me.Label21)
        Me.Pansp.Controls.Add(Me.txtjhzk)
        Me.Pansp.Controls.Add(Me.Label22)
        Me.Pansp.Controls.Add(Me.Label14)
        Me.Pansp.Controls.Add(Me.Txtpfzk1)
        Me.Pansp.Controls.Add(Me.Label16)
        Me.Pansp.Controls.Add(Me.Label23)
        Me.Pansp.Controls.Add(Me.txtpfzk2)
        Me.Pansp.Controls.Add(Me.Label1)
        Me.Pansp.Controls.Add(Me.txtdj)
        Me.Pansp.Controls.Add(Me.Label2)
        Me.Pansp.Controls.Add(Me.CmbDw)
        Me.Pansp.Controls.Add(Me.Label11)
        Me.Pansp.Controls.Add(Me.BtnLb_GEt)
        Me.Pansp.Controls.Add(Me.CmbLb)
        Me.Pansp.Controls.Add(Me.Label9)
        Me.Pansp.Controls.Add(Me.Txtspmc)
        Me.Pansp.Controls.Add(Me.Label12)
        Me.Pansp.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pansp.Location = New System.Drawing.Point(0, 36)
        Me.Pansp.Margin = New System.Windows.Forms.Padding(2)
        Me.Pansp.Name = "Pansp"
        Me.Pansp.Size = New System.Drawing.Size(632, 230)
        Me.Pansp.TabIndex = 1
        '
        'cmbqtsx1
        '
        Me.cmbqtsx1.Allow_New_LB = False
        Me.cmbqtsx1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbqtsx1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbqtsx1.FormattingEnabled = True
        Me.cmbqtsx1.Location = New System.Drawing.Point(406, 67)
        Me.cmbqtsx1.Name = "cmbqtsx1"
        Me.cmbqtsx1.Size = New System.Drawing.Size(208, 20)
        Me.cmbqtsx1.TabIndex = 19
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(338, 71)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 12)
        Me.Label36.TabIndex = 725
        Me.Label36.Text = "其它属性:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(407, 196)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(89, 12)
        Me.Label35.TabIndex = 722
        Me.Label35.Text = "例: 2017-05-18"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(338, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 721
        Me.Label3.Text = "退货日期:"
        '
        'txtthrq
        '
        Me.txtthrq.Location = New System.Drawing.Point(406, 169)
        Me.txtthrq.Name = "txtthrq"
        Me.txtthrq.Size = New System.Drawing.Size(111, 21)
        Me.txtthrq.TabIndex = 25
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(362, 97)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 12)
        Me.Label27.TabIndex = 713
        Me.Label27.Text = "书号:"
        '
        'cmbbc
        '
        Me.cmbbc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbbc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbc.FormattingEnabled = True
        Me.cmbbc.Location = New System.Drawing.Point(406, 143)
        Me.cmbbc.Name = "cmbbc"
        Me.cmbbc.Size = New System.Drawing.Size(208, 20)
        Me.cmbbc.TabIndex = 22
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(362, 147)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 12)
        Me.Label28.TabIndex = 719
        Me.Label28.Text = "版次:"
        '
        'txtsh
        '
        Me.txtsh.Location = New System.Drawing.Point(406, 92)
        Me.txtsh.Name = "txtsh"
        Me.txtsh.Size = New System.Drawing.Size(208, 21)
        Me.txtsh.TabIndex = 20
        '
        'Cmbcbs
        '
        Me.Cmbcbs.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbcbs.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbcbs.FormattingEnabled = True
        Me.Cmbcbs.Location = New System.Drawing.Point(406, 118)
        Me.Cmbcbs.Name = "Cmbcbs"
        Me.Cmbcbs.Size = New System.Drawing.Size(208, 20)
        Me.Cmbcbs.TabIndex = 21
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(350, 122)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 12)
        Me.Label34.TabIndex = 717
        Me.Label34.Text = "出版社:"
        '
        'txthydj
        '
        Me.txthydj.Location = New System.Drawing.Point(217, 200)
        Me.txthydj.Name = "txthydj"
        Me.txthydj.Size = New System.Drawing.Size(60, 21)
        Me.txthydj.TabIndex = 14
        Me.txthydj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(172, 207)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 711
        Me.Label4.Text = "金额:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(281, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 710
        Me.Label6.Text = "元"
        '
        'txthyzk
        '
        Me.txthyzk.Location = New System.Drawing.Point(88, 200)
        Me.txthyzk.Name = "txthyzk"
        Me.txthyzk.Size = New System.Drawing.Size(56, 21)
        Me.txthyzk.TabIndex = 13
        Me.txthyzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(22, 206)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 12)
        Me.Label24.TabIndex = 709
        Me.Label24.Text = "会员折扣:"
        '
        'txtzdpfdj
        '
        Me.txtzdpfdj.Location = New System.Drawing.Point(535, 40)
        Me.txtzdpfdj.Name = "txtzdpfdj"
        Me.txtzdpfdj.Size = New System.Drawing.Size(60, 21)
        Me.txtzdpfdj.TabIndex = 18
        Me.txtzdpfdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(490, 47)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 12)
        Me.Label25.TabIndex = 708
        Me.Label25.Text = "金额:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(599, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(17, 12)
        Me.Label26.TabIndex = 707
        Me.Label26.Text = "元"
        '
        'txtzdlsdj
        '
        Me.txtzdlsdj.Location = New System.Drawing.Point(535, 14)
        Me.txtzdlsdj.Name = "txtzdlsdj"
        Me.txtzdlsdj.Size = New System.Drawing.Size(60, 21)
        Me.txtzdlsdj.TabIndex = 16
        Me.txtzdlsdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(490, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 12)
        Me.Label29.TabIndex = 706
        Me.Label29.Text = "金额:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(599, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(17, 12)
        Me.Label33.TabIndex = 705
        Me.Label33.Text = "元"
        '
        'txtlsdj
        '
        Me.txtlsdj.Location = New System.Drawing.Point(216, 119)
        Me.txtlsdj.Name = "txtlsdj"
        Me.txtlsdj.Size = New System.Drawing.Size(60, 21)
        Me.txtlsdj.TabIndex = 8
        Me.txtlsdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(172, 127)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 12)
        Me.Label38.TabIndex = 704
        Me.Label38.Text = "金额:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(281, 127)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(17, 12)
        Me.Label51.TabIndex = 703
        Me.Label51.Text = "元"
        '
        'txtpfdj2
        '
        Me.txtpfdj2.Location = New System.Drawing.Point(216, 173)
        Me.txtpfdj2.Name = "txtpfdj2"
        Me.txtpfdj2.Size = New System.Drawing.Size(60, 21)
        Me.txtpfdj2.TabIndex = 12
        Me.txtpfdj2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(172, 181)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 12)
        Me.Label19.TabIndex = 702
        Me.Label19.Text = "金额:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(281, 181)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(17, 12)
        Me.Label20.TabIndex = 701
        Me.Label20.Text = "元"
        '
        'txtpfdj1
        '
        Me.txtpfdj1.Location = New System.Drawing.Point(216, 146)
        Me.txtpfdj1.Name = "txtpfdj1"
        Me.txtpfdj1.Size = New System.Drawing.Size(60, 21)
        Me.txtpfdj1.TabIndex = 10
        Me.txtpfdj1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(172, 154)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 700
        Me.Label8.Text = "金额:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(281, 154)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 699
        Me.Label15.Text = "元"
        '
        'txtzdpfzk
        '
        Me.txtzdpfzk.Location = New System.Drawing.Point(406, 40)
        Me.txtzdpfzk.Name = "txtzdpfzk"
        Me.txtzdpfzk.Size = New System.Drawing.Size(56, 21)
        Me.txtzdpfzk.TabIndex = 17
        Me.txtzdpfzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(314, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 698
        Me.Label13.Text = "最低批发折扣:"
        '
        'txtjhdj
        '
        Me.txtjhdj.Location = New System.Drawing.Point(216, 92)
        Me.txtjhdj.Name = "txtjhdj"
        Me.txtjhdj.Size = New System.Drawing.Size(60, 21)
        Me.txtjhdj.TabIndex = 6
        Me.txtjhdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtzdlszk
        '
        Me.Txtzdlszk.Location = New System.Drawing.Point(406, 14)
        Me.Txtzdlszk.Name = "Txtzdlszk"
        Me.Txtzdlszk.Size = New System.Drawing.Size(56, 21)
        Me.Txtzdlszk.TabIndex = 15
        Me.Txtzdlszk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(314, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(83, 12)
        Me.Label30.TabIndex = 697
        Me.Label30.Text = "最低零售折扣:"
        '
        'Txtlszk
        '
        Me.Txtlszk.Location = New System.Drawing.Point(88, 119)
        Me.Txtlszk.Name = "Txtlszk"
        Me.Txtlszk.Size = New System.Drawing.Size(56, 21)
        Me.Txtlszk.TabIndex = 7
        Me.Txtlszk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(22, 126)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 12)
        Me.Label32.TabIndex = 696
        Me.Label32.Text = "零售折扣:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(172, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 12)
        Me.Label21.TabIndex = 695
        Me.Label21.Text = "金额:"
        '
        'txtjhzk
        '
        Me.txtjhzk.Location = New System.Drawing.Point(88, 92)
        Me.txtjhzk.Name = "txtjhzk"
        Me.txtjhzk.Size = New System.Drawing.Size(56, 21)
        Me.txtjhzk.TabIndex = 5
        Me.txtjhzk.Text = "1.0000"
        Me.txtjhzk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(22, 100)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 12)
        Me.Label22.TabIndex = 694
        Me.Label22.Text = "进货折扣:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(281, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 681
        Me.Label14.Text = "元"
        '
        'Txtpfzk1
        '
        Me.Txtpfzk1.Location = New System.Drawing.Point(88, 146)
        Me.Txtpfzk1.Name = "Txtpfzk1"
        Me.Txtpfzk1.Size = New System.Drawing.Size(56, 21)
        Me.Txtpfzk1.TabIndex = 9
        Me.Txtpfzk1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 692
        Me.Label16.Text = "批发折扣1:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(16, 178)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 12)
        Me.Label23.TabIndex = 693
        Me.Label23.Text = "批发折扣2:"
        '
        'txtpfzk2
        '
        Me.txtpfzk2.Location = New System.Drawing.Point(88, 173)
        Me.txtpfzk2.Name = "txtpfzk2"
        Me.txtpfzk2.Size = New System.Drawing.Size(56, 21)
        Me.txtpfzk2.TabIndex = 11
        Me.txtpfzk2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(281, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 676
        Me.Label1.Text = "元"
        '
        'txtdj
        '
        Me.txtdj.Location = New System.Drawing.Point(216, 65)
        Me.txtdj.Name = "txtdj"
        Me.txtdj.Size = New System.Drawing.Size(60, 21)
        Me.txtdj.TabIndex = 4
        Me.txtdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(172, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 674
        Me.Label2.Text = "单价:"
        '
        'CmbDw
        '
        Me.CmbDw.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDw.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDw.FormattingEnabled = True
        Me.CmbDw.Location = New System.Drawing.Point(88, 66)
        Me.CmbDw.Name = "CmbDw"
        Me.CmbDw.Size = New System.Drawing.Size(59, 20)
        Me.CmbDw.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(40, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 648
        Me.Label11.Text = "*单位:"
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLb_GEt.Location = New System.Drawing.Point(256, 39)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(39, 21)
        Me.BtnLb_GEt.TabIndex = 2
        Me.BtnLb_GEt.TabStop = False
        Me.BtnLb_GEt.Text = "F4"
        Me.BtnLb_GEt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'CmbLb
        '
        Me.CmbLb.Allow_New_LB = False
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(88, 40)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(162, 20)
        Me.CmbLb.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(22, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 651
        Me.Label9.Text = "F2 *品名:"
        '
        'Txtspmc
        '
        Me.Txtspmc.Location = New System.Drawing.Point(88, 13)
        Me.Txtspmc.Name = "Txtspmc"
        Me.Txtspmc.Size = New System.Drawing.Size(208, 21)
        Me.Txtspmc.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(40, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 641
        Me.Label12.Text = "*类别:"
        '
        'ContextMenuStrip_doc_yw_newadd
        '
        Me.ContextMenuStrip_doc_yw_newadd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnudoc_yw_newadd_simp, Me.mnudoc_yw_newadd_all})
        Me.ContextMenuStrip_doc_yw_newadd.Name = "ContextMenuStrip_doc_yw_newadd"
        Me.ContextMenuStrip_doc_yw_newadd.Size = New System.Drawing.Size(436, 48)
        '
        'mnudoc_yw_newadd_simp
        '
        Me.mnudoc_yw_newadd_simp.Name = "mnudoc_yw_newadd_simp"
        Me.mnudoc_yw_newadd_simp.Size = New System.Drawing.Size(435, 22)
        Me.mnudoc_yw_newadd_simp.Text = "【简洁方式】：商品新增与数量\单价在同一个窗口录入"
        '
        'mnudoc_yw_newadd_all
        '
        Me.mnudoc_yw_newadd_all.Name = "mnudoc_yw_newadd_all"
        Me.mnudoc_yw_newadd_all.Size = New System.Drawing.Size(435, 22)
        Me.mnudoc_yw_newadd_all.Text = "【完整方式】：先添加商品,再录入数量\单价,可录入商品的所有项目"
        '
        '选项ContextMenuStrip
        '
        Me.选项ContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.条码自动创建规则, Me.获取最新商品编码依据自动创建规则ToolStripMenuItem, Me.ToolStripMenuItem1, Me.F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem})
        Me.选项ContextMenuStrip.Name = "选项ContextMenuStrip"
        Me.选项ContextMenuStrip.Size = New System.Drawing.Size(357, 76)
        '
        '条码自动创建规则
        '
        Me.条码自动创建规则.Name = "条码自动创建规则"
        Me.条码自动创建规则.Size = New System.Drawing.Size(356, 22)
        Me.条码自动创建规则.Text = "条码自动创建规则"
        '
        '获取最新商品编码依据自动创建规则ToolStripMenuItem
        '
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem.Name = "获取最新商品编码依据自动创建规则ToolStripMenuItem"
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.获取最新商品编码依据自动创建规则ToolStripMenuItem.Text = "F8  获取最新商品编码(依据自动创建规则)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(353, 6)
        '
        'F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem
        '
        Me.F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Name = "F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem"
        Me.F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Text = "F6  将条码框内录入的12位编码,计算出第13位校验码"
        '
        'frmdoc_yw_newadd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 469)
        Me.Controls.Add(Me.Panbtn)
        Me.Controls.Add(Me.Panbz)
        Me.Controls.Add(Me.PanZk)
        Me.Controls.Add(Me.Pansl)
        Me.Controls.Add(Me.Pansp)
        Me.Controls.Add(Me.Panbh)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdoc_yw_newadd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "录入"
        Me.Panbh.ResumeLayout(False)
        Me.Panbh.PerformLayout()
        Me.Panbz.ResumeLayout(False)
        Me.Panbz.PerformLayout()
        Me.PanZk.ResumeLayout(False)
        Me.PanZk.PerformLayout()
        Me.Panbtn.ResumeLayout(False)
        Me.Panbtn.PerformLayout()
        Me.Pansl.ResumeLayout(False)
        Me.Pansl.PerformLayout()
        Me.Pansp.ResumeLayout(False)
        Me.Pansp.PerformLayout()
        Me.ContextMenuStrip_doc_yw_newadd.ResumeLayout(False)
        Me.选项ContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panbh As System.Windows.Forms.Panel
    Friend WithEvents Chkjfsp_flag As System.Windows.Forms.CheckBox
    Friend WithEvents txtzk As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtbz As System.Windows.Forms.TextBox
    Friend WithEvents Panbz As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PanZk As System.Windows.Forms.Panel
    Friend WithEvents Panbtn As System.Windows.Forms.Panel
    Friend WithEvents lbreadme_select As System.Windows.Forms.Label
    Friend WithEvents Btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtsl As System.Windows.Forms.TextBox
    Friend WithEvents Pansl As System.Windows.Forms.Panel
    Friend WithEvents lbje As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtTxm As System.Windows.Forms.TextBox
    Friend WithEvents Pansp As System.Windows.Forms.Panel
    Friend WithEvents CmbDw As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BtnLb_GEt As System.Windows.Forms.Button
    Friend WithEvents CmbLb As WindowsApplication1.ComboBoxTreeView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txtspmc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtdj As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txthydj As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txthyzk As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtzdpfdj As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtzdlsdj As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtlsdj As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtpfdj2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtpfdj1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtzdpfzk As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtjhdj As System.Windows.Forms.TextBox
    Friend WithEvents Txtzdlszk As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Txtlszk As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtjhzk As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txtpfzk1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtpfzk2 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbbc As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtsh As System.Windows.Forms.TextBox
    Friend WithEvents Cmbcbs As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnSet_doc_yw_newadd_mode As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip_doc_yw_newadd As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnudoc_yw_newadd_simp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnudoc_yw_newadd_all As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtthrq As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmbqtsx1 As WindowsApplication1.ComboBoxTreeView
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents 选项ContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 条码自动创建规则 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 获取最新商品编码依据自动创建规则ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnState As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents F6将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem As ToolStripMenuItem
End Class
