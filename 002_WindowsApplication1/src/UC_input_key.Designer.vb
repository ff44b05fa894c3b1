Partial Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.退货数量超过可退数提醒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退货数量超过可退数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退货数量超过可退数不提醒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.商品备注不录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line商品备注ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.商品备注要求录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.商品备注ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panspbz = New System.Windows.Forms.Panel()
        Me.txtbz = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChkDefault_bz = New System.Windows.Forms.CheckBox()
        Me.Panbtn = New System.Windows.Forms.Panel()
        Me.btnSet_sp_find = New System.Windows.Forms.Button()
        Me.Btnok = New System.Windows.Forms.Button()
        Me.lbzkname = New System.Windows.Forms.Label()
        Me.ChkDefault_zk = New System.Windows.Forms.CheckBox()
        Me.PanZk = New System.Windows.Forms.Panel()
        Me.txtzk = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.录入相同商品的处理方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进行提示并选择处理方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.新增一行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.数量累加在相同商品上ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.用新录入的数量覆盖相同商品的数量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.跳过相同的商品不添加商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从txt文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从Excel文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.从进货单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从批发单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从盘点单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从报损单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从报溢单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从转仓单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从调拨单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从图书预订单导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.按条件筛选导入商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.添加新商品档案ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.查看商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LineAddNewspToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.商品录入时的筛选设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line单价取值ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.折扣取值ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.零售折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批发折扣1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批发折扣2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批发折扣3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.批发折扣4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.进货折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.会员折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.按客户信息中设定的定价方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.优先使用记忆的上次进货折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line折扣录入方式ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.折扣录入方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.折扣录入方式折扣方式ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.折扣录入方式单价方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Line退货数量超过可退数ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.Line包号ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.包号ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.包号要求录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.包号不录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.显示进货折扣ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.预订商品到货提醒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.autoenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbthsl = New System.Windows.Forms.Label()
        Me.Pansp = New System.Windows.Forms.Panel()
        Me.txtbhtm = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Txtsl = New System.Windows.Forms.TextBox()
        Me.BtnSelect_spbh = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbslname = New System.Windows.Forms.Label()
        Me.lbspxx = New System.Windows.Forms.Label()
        Me.lbthsl_DispText = New System.Windows.Forms.Label()
        Me.ChkDefault_sl = New System.Windows.Forms.CheckBox()
        Me.Panrow1 = New System.Windows.Forms.Panel()
        Me.Panthsl = New System.Windows.Forms.Panel()
        Me.Panbzbh = New System.Windows.Forms.Panel()
        Me.txtbzbh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panrow2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.序列号要求录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.序列号不录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.日期所有商品都录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.日期只有商品的保质期不为0的才显示录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.日期不录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panrowspxx = New System.Windows.Forms.Panel()
        Me.lbzhjh = New System.Windows.Forms.Label()
        Me.lbzhjh1 = New System.Windows.Forms.Label()
        Me.lbjhzk = New System.Windows.Forms.Label()
        Me.lbjhzk1 = New System.Windows.Forms.Label()
        Me.lbkc = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbdj = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbmc = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbtxm = New System.Windows.Forms.Label()
        Me.Label433 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.录入的文本不能匹配到商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.清空录入内容ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保留录入的文本内容ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panspbz.SuspendLayout()
        Me.Panbtn.SuspendLayout()
        Me.PanZk.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Pansp.SuspendLayout()
        Me.Panrow1.SuspendLayout()
        Me.Panthsl.SuspendLayout()
        Me.Panbzbh.SuspendLayout()
        Me.Panrow2.SuspendLayout()
        Me.Panrowspxx.SuspendLayout()
        Me.SuspendLayout()
        '
        '退货数量超过可退数提醒ToolStripMenuItem
        '
        Me.退货数量超过可退数提醒ToolStripMenuItem.Name = "退货数量超过可退数提醒ToolStripMenuItem"
        Me.退货数量超过可退数提醒ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.退货数量超过可退数提醒ToolStripMenuItem.Text = "提醒"
        '
        '退货数量超过可退数ToolStripMenuItem
        '
        Me.退货数量超过可退数ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.退货数量超过可退数提醒ToolStripMenuItem, Me.退货数量超过可退数不提醒ToolStripMenuItem})
        Me.退货数量超过可退数ToolStripMenuItem.Name = "退货数量超过可退数ToolStripMenuItem"
        Me.退货数量超过可退数ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.退货数量超过可退数ToolStripMenuItem.Text = "退货数量超过可退数"
        '
        '退货数量超过可退数不提醒ToolStripMenuItem
        '
        Me.退货数量超过可退数不提醒ToolStripMenuItem.Name = "退货数量超过可退数不提醒ToolStripMenuItem"
        Me.退货数量超过可退数不提醒ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.退货数量超过可退数不提醒ToolStripMenuItem.Text = "不提醒"
        '
        '商品备注不录入ToolStripMenuItem
        '
        Me.商品备注不录入ToolStripMenuItem.Name = "商品备注不录入ToolStripMenuItem"
        Me.商品备注不录入ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.商品备注不录入ToolStripMenuItem.Text = "不录入"
        '
        'Line商品备注ToolStripMenuItem
        '
        Me.Line商品备注ToolStripMenuItem.Name = "Line商品备注ToolStripMenuItem"
        Me.Line商品备注ToolStripMenuItem.Size = New System.Drawing.Size(292, 6)
        '
        '商品备注要求录入ToolStripMenuItem
        '
        Me.商品备注要求录入ToolStripMenuItem.Name = "商品备注要求录入ToolStripMenuItem"
        Me.商品备注要求录入ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.商品备注要求录入ToolStripMenuItem.Text = "要求录入"
        '
        '商品备注ToolStripMenuItem
        '
        Me.商品备注ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.商品备注要求录入ToolStripMenuItem, Me.商品备注不录入ToolStripMenuItem})
        Me.商品备注ToolStripMenuItem.Name = "商品备注ToolStripMenuItem"
        Me.商品备注ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.商品备注ToolStripMenuItem.Text = "商品备注"
        '
        'Panspbz
        '
        Me.Panspbz.BackColor = System.Drawing.Color.Transparent
        Me.Panspbz.Controls.Add(Me.txtbz)
        Me.Panspbz.Controls.Add(Me.Label7)
        Me.Panspbz.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panspbz.Location = New System.Drawing.Point(63, 0)
        Me.Panspbz.Name = "Panspbz"
        Me.Panspbz.Size = New System.Drawing.Size(190, 29)
        Me.Panspbz.TabIndex = 2
        '
        'txtbz
        '
        Me.txtbz.BackColor = System.Drawing.SystemColors.Window
        Me.txtbz.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtbz.Location = New System.Drawing.Point(57, 2)
        Me.txtbz.Name = "txtbz"
        Me.txtbz.Size = New System.Drawing.Size(121, 23)
        Me.txtbz.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 14)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "备注:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChkDefault_bz
        '
        Me.ChkDefault_bz.AutoSize = True
        Me.ChkDefault_bz.Location = New System.Drawing.Point(735, 9)
        Me.ChkDefault_bz.Name = "ChkDefault_bz"
        Me.ChkDefault_bz.Size = New System.Drawing.Size(72, 16)
        Me.ChkDefault_bz.TabIndex = 1
        Me.ChkDefault_bz.Text = "锁定备注"
        Me.ChkDefault_bz.UseVisualStyleBackColor = True
        '
        'Panbtn
        '
        Me.Panbtn.BackColor = System.Drawing.Color.Transparent
        Me.Panbtn.Controls.Add(Me.btnSet_sp_find)
        Me.Panbtn.Controls.Add(Me.Btnok)
        Me.Panbtn.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panbtn.Location = New System.Drawing.Point(662, 0)
        Me.Panbtn.Name = "Panbtn"
        Me.Panbtn.Size = New System.Drawing.Size(109, 36)
        Me.Panbtn.TabIndex = 3
        '
        'btnSet_sp_find
        '
        Me.btnSet_sp_find.Font = New System.Drawing.Font("宋体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSet_sp_find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSet_sp_find.Location = New System.Drawing.Point(81, 16)
        Me.btnSet_sp_find.Name = "btnSet_sp_find"
        Me.btnSet_sp_find.Size = New System.Drawing.Size(19, 18)
        Me.btnSet_sp_find.TabIndex = 1
        Me.btnSet_sp_find.Text = "▼"
        Me.btnSet_sp_find.UseVisualStyleBackColor = True
        '
        'Btnok
        '
        Me.Btnok.AutoSize = True
        Me.Btnok.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnok.Location = New System.Drawing.Point(6, 2)
        Me.Btnok.Name = "Btnok"
        Me.Btnok.Size = New System.Drawing.Size(73, 32)
        Me.Btnok.TabIndex = 0
        Me.Btnok.Text = "&A 增加"
        Me.Btnok.UseVisualStyleBackColor = True
        '
        'lbzkname
        '
        Me.lbzkname.AutoSize = True
        Me.lbzkname.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbzkname.Location = New System.Drawing.Point(3, 15)
        Me.lbzkname.Name = "lbzkname"
        Me.lbzkname.Size = New System.Drawing.Size(42, 14)
        Me.lbzkname.TabIndex = 18
        Me.lbzkname.Text = "折扣:"
        Me.lbzkname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChkDefault_zk
        '
        Me.ChkDefault_zk.AutoSize = True
        Me.ChkDefault_zk.Location = New System.Drawing.Point(640, 9)
        Me.ChkDefault_zk.Name = "ChkDefault_zk"
        Me.ChkDefault_zk.Size = New System.Drawing.Size(72, 16)
        Me.ChkDefault_zk.TabIndex = 1
        Me.ChkDefault_zk.Text = "锁定折扣"
        Me.ChkDefault_zk.UseVisualStyleBackColor = True
        '
        'PanZk
        '
        Me.PanZk.BackColor = System.Drawing.Color.Transparent
        Me.PanZk.Controls.Add(Me.txtzk)
        Me.PanZk.Controls.Add(Me.lbzkname)
        Me.PanZk.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanZk.Location = New System.Drawing.Point(446, 0)
        Me.PanZk.Name = "PanZk"
        Me.PanZk.Size = New System.Drawing.Size(108, 36)
        Me.PanZk.TabIndex = 1
        '
        'txtzk
        '
        Me.txtzk.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtzk.Location = New System.Drawing.Point(46, 8)
        Me.txtzk.Name = "txtzk"
        Me.txtzk.Size = New System.Drawing.Size(58, 23)
        Me.txtzk.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.录入相同商品的处理方式ToolStripMenuItem, Me.ToolStripMenuItem3, Me.导入ToolStripMenuItem, Me.ToolStripMenuItem1, Me.添加新商品档案ToolStripMenuItem, Me.查看商品ToolStripMenuItem, Me.LineAddNewspToolStripMenuItem, Me.商品录入时的筛选设置ToolStripMenuItem, Me.Line单价取值ToolStripMenuItem, Me.折扣取值ToolStripMenuItem, Me.Line折扣录入方式ToolStripMenuItem, Me.折扣录入方式ToolStripMenuItem, Me.Line退货数量超过可退数ToolStripMenuItem, Me.退货数量超过可退数ToolStripMenuItem, Me.Line商品备注ToolStripMenuItem, Me.商品备注ToolStripMenuItem, Me.Line包号ToolStripMenuItem, Me.包号ToolStripMenuItem, Me.ToolStripMenuItem5, Me.显示进货折扣ToolStripMenuItem, Me.预订商品到货提醒ToolStripMenuItem, Me.autoenterToolStripMenuItem, Me.录入的文本不能匹配到商品ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(296, 388)
        '
        '录入相同商品的处理方式ToolStripMenuItem
        '
        Me.录入相同商品的处理方式ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.进行提示并选择处理方式ToolStripMenuItem, Me.新增一行ToolStripMenuItem, Me.数量累加在相同商品上ToolStripMenuItem, Me.用新录入的数量覆盖相同商品的数量ToolStripMenuItem, Me.跳过相同的商品不添加商品ToolStripMenuItem})
        Me.录入相同商品的处理方式ToolStripMenuItem.Name = "录入相同商品的处理方式ToolStripMenuItem"
        Me.录入相同商品的处理方式ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.录入相同商品的处理方式ToolStripMenuItem.Text = "录入相同商品的处理方式"
        '
        '进行提示并选择处理方式ToolStripMenuItem
        '
        Me.进行提示并选择处理方式ToolStripMenuItem.Name = "进行提示并选择处理方式ToolStripMenuItem"
        Me.进行提示并选择处理方式ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.进行提示并选择处理方式ToolStripMenuItem.Text = "进行提示并选择处理方式"
        '
        '新增一行ToolStripMenuItem
        '
        Me.新增一行ToolStripMenuItem.Name = "新增一行ToolStripMenuItem"
        Me.新增一行ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.新增一行ToolStripMenuItem.Text = "新增一行"
        '
        '数量累加在相同商品上ToolStripMenuItem
        '
        Me.数量累加在相同商品上ToolStripMenuItem.Name = "数量累加在相同商品上ToolStripMenuItem"
        Me.数量累加在相同商品上ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.数量累加在相同商品上ToolStripMenuItem.Text = "数量累加在相同商品上"
        '
        '用新录入的数量覆盖相同商品的数量ToolStripMenuItem
        '
        Me.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Name = "用新录入的数量覆盖相同商品的数量ToolStripMenuItem"
        Me.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.用新录入的数量覆盖相同商品的数量ToolStripMenuItem.Text = "用新录入的数量覆盖相同商品的数量"
        '
        '跳过相同的商品不添加商品ToolStripMenuItem
        '
        Me.跳过相同的商品不添加商品ToolStripMenuItem.Name = "跳过相同的商品不添加商品ToolStripMenuItem"
        Me.跳过相同的商品不添加商品ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.跳过相同的商品不添加商品ToolStripMenuItem.Text = "跳过相同的商品，不添加商品"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(292, 6)
        '
        '导入ToolStripMenuItem
        '
        Me.导入ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从txt文件导入ToolStripMenuItem, Me.从Excel文件导入ToolStripMenuItem, Me.ToolStripMenuItem2, Me.从进货单导入ToolStripMenuItem, Me.从批发单导入ToolStripMenuItem, Me.从盘点单导入ToolStripMenuItem, Me.从报损单导入ToolStripMenuItem, Me.从报溢单导入ToolStripMenuItem, Me.从转仓单导入ToolStripMenuItem, Me.从调拨单导入ToolStripMenuItem, Me.从图书预订单导入ToolStripMenuItem, Me.ToolStripMenuItem4, Me.按条件筛选导入商品ToolStripMenuItem})
        Me.导入ToolStripMenuItem.Name = "导入ToolStripMenuItem"
        Me.导入ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.导入ToolStripMenuItem.Text = "导入"
        '
        '从txt文件导入ToolStripMenuItem
        '
        Me.从txt文件导入ToolStripMenuItem.Name = "从txt文件导入ToolStripMenuItem"
        Me.从txt文件导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从txt文件导入ToolStripMenuItem.Text = "从txt文件导入"
        '
        '从Excel文件导入ToolStripMenuItem
        '
        Me.从Excel文件导入ToolStripMenuItem.Name = "从Excel文件导入ToolStripMenuItem"
        Me.从Excel文件导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从Excel文件导入ToolStripMenuItem.Text = "从Excel文件导入"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(181, 6)
        '
        '从进货单导入ToolStripMenuItem
        '
        Me.从进货单导入ToolStripMenuItem.Name = "从进货单导入ToolStripMenuItem"
        Me.从进货单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从进货单导入ToolStripMenuItem.Text = "从进货单导入"
        '
        '从批发单导入ToolStripMenuItem
        '
        Me.从批发单导入ToolStripMenuItem.Name = "从批发单导入ToolStripMenuItem"
        Me.从批发单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从批发单导入ToolStripMenuItem.Text = "从批发单导入"
        '
        '从盘点单导入ToolStripMenuItem
        '
        Me.从盘点单导入ToolStripMenuItem.Name = "从盘点单导入ToolStripMenuItem"
        Me.从盘点单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从盘点单导入ToolStripMenuItem.Text = "从盘点单导入"
        '
        '从报损单导入ToolStripMenuItem
        '
        Me.从报损单导入ToolStripMenuItem.Name = "从报损单导入ToolStripMenuItem"
        Me.从报损单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从报损单导入ToolStripMenuItem.Text = "从报损单导入"
        '
        '从报溢单导入ToolStripMenuItem
        '
        Me.从报溢单导入ToolStripMenuItem.Name = "从报溢单导入ToolStripMenuItem"
        Me.从报溢单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从报溢单导入ToolStripMenuItem.Text = "从报溢单导入"
        '
        '从转仓单导入ToolStripMenuItem
        '
        Me.从转仓单导入ToolStripMenuItem.Name = "从转仓单导入ToolStripMenuItem"
        Me.从转仓单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从转仓单导入ToolStripMenuItem.Text = "从转仓单导入"
        '
        '从调拨单导入ToolStripMenuItem
        '
        Me.从调拨单导入ToolStripMenuItem.Name = "从调拨单导入ToolStripMenuItem"
        Me.从调拨单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从调拨单导入ToolStripMenuItem.Text = "从调拨单导入"
        '
        '从图书预订单导入ToolStripMenuItem
        '
        Me.从图书预订单导入ToolStripMenuItem.Name = "从图书预订单导入ToolStripMenuItem"
        Me.从图书预订单导入ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.从图书预订单导入ToolStripMenuItem.Text = "从图书预订单导入"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(181, 6)
        '
        '按条件筛选导入商品ToolStripMenuItem
        '
        Me.按条件筛选导入商品ToolStripMenuItem.Name = "按条件筛选导入商品ToolStripMenuItem"
        Me.按条件筛选导入商品ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.按条件筛选导入商品ToolStripMenuItem.Text = "按条件筛选导入商品"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(292, 6)
        '
        '添加新商品档案ToolStripMenuItem
        '
        Me.添加新商品档案ToolStripMenuItem.Name = "添加新商品档案ToolStripMenuItem"
        Me.添加新商品档案ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.添加新商品档案ToolStripMenuItem.Text = "添加新商品"
        '
        '查看商品ToolStripMenuItem
        '
        Me.查看商品ToolStripMenuItem.Name = "查看商品ToolStripMenuItem"
        Me.查看商品ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.查看商品ToolStripMenuItem.Text = "查看商品"
        '
        'LineAddNewspToolStripMenuItem
        '
        Me.LineAddNewspToolStripMenuItem.Name = "LineAddNewspToolStripMenuItem"
        Me.LineAddNewspToolStripMenuItem.Size = New System.Drawing.Size(292, 6)
        '
        '商品录入时的筛选设置ToolStripMenuItem
        '
        Me.商品录入时的筛选设置ToolStripMenuItem.Name = "商品录入时的筛选设置ToolStripMenuItem"
        Me.商品录入时的筛选设置ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.商品录入时的筛选设置ToolStripMenuItem.Text = "设置商品的筛选条件"
        '
        'Line单价取值ToolStripMenuItem
        '
        Me.Line单价取值ToolStripMenuItem.Name = "Line单价取值ToolStripMenuItem"
        Me.Line单价取值ToolStripMenuItem.Size = New System.Drawing.Size(292, 6)
        '
        '折扣取值ToolStripMenuItem
        '
        Me.折扣取值ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.零售折扣ToolStripMenuItem, Me.批发折扣1ToolStripMenuItem, Me.批发折扣2ToolStripMenuItem, Me.批发折扣3ToolStripMenuItem, Me.批发折扣4ToolStripMenuItem, Me.进货折扣ToolStripMenuItem, Me.会员折扣ToolStripMenuItem, Me.按客户信息中设定的定价方式ToolStripMenuItem, Me.优先使用记忆的上次进货折扣ToolStripMenuItem})
        Me.折扣取值ToolStripMenuItem.Name = "折扣取值ToolStripMenuItem"
        Me.折扣取值ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.折扣取值ToolStripMenuItem.Text = "折扣取值"
        '
        '零售折扣ToolStripMenuItem
        '
        Me.零售折扣ToolStripMenuItem.Name = "零售折扣ToolStripMenuItem"
        Me.零售折扣ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.零售折扣ToolStripMenuItem.Text = "零售折扣"
        '
        '批发折扣1ToolStripMenuItem
        '
        Me.批发折扣1ToolStripMenuItem.Name = "批发折扣1ToolStripMenuItem"
        Me.批发折扣1ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.批发折扣1ToolStripMenuItem.Text = "批发折扣1"
        '
        '批发折扣2ToolStripMenuItem
        '
        Me.批发折扣2ToolStripMenuItem.Name = "批发折扣2ToolStripMenuItem"
        Me.批发折扣2ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.批发折扣2ToolStripMenuItem.Text = "批发折扣2"
        '
        '批发折扣3ToolStripMenuItem
        '
        Me.批发折扣3ToolStripMenuItem.Name = "批发折扣3ToolStripMenuItem"
        Me.批发折扣3ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.批发折扣3ToolStripMenuItem.Text = "批发折扣3"
        '
        '批发折扣4ToolStripMenuItem
        '
        Me.批发折扣4ToolStripMenuItem.Name = "批发折扣4ToolStripMenuItem"
        Me.批发折扣4ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.批发折扣4ToolStripMenuItem.Text = "批发折扣4"
        '
        '进货折扣ToolStripMenuItem
        '
        Me.进货折扣ToolStripMenuItem.Name = "进货折扣ToolStripMenuItem"
        Me.进货折扣ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.进货折扣ToolStripMenuItem.Text = "进货折扣"
        '
        '会员折扣ToolStripMenuItem
        '
        Me.会员折扣ToolStripMenuItem.Name = "会员折扣ToolStripMenuItem"
        Me.会员折扣ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.会员折扣ToolStripMenuItem.Text = "会员折扣"
        '
        '按客户信息中设定的定价方式ToolStripMenuItem
        '
        Me.按客户信息中设定的定价方式ToolStripMenuItem.Name = "按客户信息中设定的定价方式ToolStripMenuItem"
        Me.按客户信息中设定的定价方式ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.按客户信息中设定的定价方式ToolStripMenuItem.Text = "按客户信息中设定的定价方式"
        '
        '优先使用记忆的上次进货折扣ToolStripMenuItem
        '
        Me.优先使用记忆的上次进货折扣ToolStripMenuItem.Name = "优先使用记忆的上次进货折扣ToolStripMenuItem"
        Me.优先使用记忆的上次进货折扣ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.优先使用记忆的上次进货折扣ToolStripMenuItem.Text = "优先使用记忆的上次进货折扣"
        '
        'Line折扣录入方式ToolStripMenuItem
        '
        Me.Line折扣录入方式ToolStripMenuItem.Name = "Line折扣录入方式ToolStripMenuItem"
        Me.Line折扣录入方式ToolStripMenuItem.Size = New System.Drawing.Size(292, 6)
        '
        '折扣录入方式ToolStripMenuItem
        '
        Me.折扣录入方式ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.折扣录入方式折扣方式ToolStripMenuItem1, Me.折扣录入方式单价方式ToolStripMenuItem})
        Me.折扣录入方式ToolStripMenuItem.Name = "折扣录入方式ToolStripMenuItem"
        Me.折扣录入方式ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.折扣录入方式ToolStripMenuItem.Text = "折扣录入方式"
        '
        '折扣录入方式折扣方式ToolStripMenuItem1
        '
        Me.折扣录入方式折扣方式ToolStripMenuItem1.Name = "折扣录入方式折扣方式ToolStripMenuItem1"
        Me.折扣录入方式折扣方式ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.折扣录入方式折扣方式ToolStripMenuItem1.Text = "折扣方式"
        '
        '折扣录入方式单价方式ToolStripMenuItem
        '
        Me.折扣录入方式单价方式ToolStripMenuItem.Name = "折扣录入方式单价方式ToolStripMenuItem"
        Me.折扣录入方式单价方式ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.折扣录入方式单价方式ToolStripMenuItem.Text = "单价方式"
        '
        'Line退货数量超过可退数ToolStripMenuItem
        '
        Me.Line退货数量超过可退数ToolStripMenuItem.Name = "Line退货数量超过可退数ToolStripMenuItem"
        Me.Line退货数量超过可退数ToolStripMenuItem.Size = New System.Drawing.Size(292, 6)
        '
        'Line包号ToolStripMenuItem
        '
        Me.Line包号ToolStripMenuItem.Name = "Line包号ToolStripMenuItem"
        Me.Line包号ToolStripMenuItem.Size = New System.Drawing.Size(292, 6)
        '
        '包号ToolStripMenuItem
        '
        Me.包号ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.包号要求录入ToolStripMenuItem, Me.包号不录入ToolStripMenuItem})
        Me.包号ToolStripMenuItem.Name = "包号ToolStripMenuItem"
        Me.包号ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.包号ToolStripMenuItem.Text = "包号"
        '
        '包号要求录入ToolStripMenuItem
        '
        Me.包号要求录入ToolStripMenuItem.Name = "包号要求录入ToolStripMenuItem"
        Me.包号要求录入ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.包号要求录入ToolStripMenuItem.Text = "要求录入"
        '
        '包号不录入ToolStripMenuItem
        '
        Me.包号不录入ToolStripMenuItem.Name = "包号不录入ToolStripMenuItem"
        Me.包号不录入ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.包号不录入ToolStripMenuItem.Text = "不录入"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(292, 6)
        '
        '显示进货折扣ToolStripMenuItem
        '
        Me.显示进货折扣ToolStripMenuItem.Checked = True
        Me.显示进货折扣ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.显示进货折扣ToolStripMenuItem.Name = "显示进货折扣ToolStripMenuItem"
        Me.显示进货折扣ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.显示进货折扣ToolStripMenuItem.Text = "显示进货折扣"
        '
        '预订商品到货提醒ToolStripMenuItem
        '
        Me.预订商品到货提醒ToolStripMenuItem.Checked = True
        Me.预订商品到货提醒ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.预订商品到货提醒ToolStripMenuItem.Name = "预订商品到货提醒ToolStripMenuItem"
        Me.预订商品到货提醒ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.预订商品到货提醒ToolStripMenuItem.Text = "预订商品到货提醒"
        '
        'autoenterToolStripMenuItem
        '
        Me.autoenterToolStripMenuItem.Name = "autoenterToolStripMenuItem"
        Me.autoenterToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.autoenterToolStripMenuItem.Text = "单价折扣回车自动增加,无需点击增加按钮"
        '
        'lbthsl
        '
        Me.lbthsl.AutoSize = True
        Me.lbthsl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbthsl.Location = New System.Drawing.Point(166, 13)
        Me.lbthsl.Name = "lbthsl"
        Me.lbthsl.Size = New System.Drawing.Size(41, 12)
        Me.lbthsl.TabIndex = 19
        Me.lbthsl.Text = "Label7"
        Me.lbthsl.Visible = False
        '
        'Pansp
        '
        Me.Pansp.BackColor = System.Drawing.Color.Transparent
        Me.Pansp.Controls.Add(Me.txtbhtm)
        Me.Pansp.Controls.Add(Me.Button2)
        Me.Pansp.Controls.Add(Me.Button1)
        Me.Pansp.Controls.Add(Me.Txtsl)
        Me.Pansp.Controls.Add(Me.BtnSelect_spbh)
        Me.Pansp.Controls.Add(Me.Label11)
        Me.Pansp.Controls.Add(Me.lbslname)
        Me.Pansp.Dock = System.Windows.Forms.DockStyle.Left
        Me.Pansp.Location = New System.Drawing.Point(0, 0)
        Me.Pansp.Name = "Pansp"
        Me.Pansp.Size = New System.Drawing.Size(446, 36)
        Me.Pansp.TabIndex = 0
        '
        'txtbhtm
        '
        Me.txtbhtm.BackColor = System.Drawing.SystemColors.Window
        Me.txtbhtm.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtbhtm.Location = New System.Drawing.Point(126, 8)
        Me.txtbhtm.Name = "txtbhtm"
        Me.txtbhtm.Size = New System.Drawing.Size(124, 23)
        Me.txtbhtm.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("宋体", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(650, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(19, 18)
        Me.Button2.TabIndex = 671
        Me.Button2.Text = "▼"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Location = New System.Drawing.Point(593, -1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(57, 31)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&A 增加"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Txtsl
        '
        Me.Txtsl.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtsl.Location = New System.Drawing.Point(381, 8)
        Me.Txtsl.Name = "Txtsl"
        Me.Txtsl.Size = New System.Drawing.Size(55, 23)
        Me.Txtsl.TabIndex = 2
        Me.Txtsl.Text = "1"
        '
        'BtnSelect_spbh
        '
        Me.BtnSelect_spbh.AutoSize = True
        Me.BtnSelect_spbh.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_spbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_spbh.Location = New System.Drawing.Point(251, 8)
        Me.BtnSelect_spbh.Name = "BtnSelect_spbh"
        Me.BtnSelect_spbh.Size = New System.Drawing.Size(45, 22)
        Me.BtnSelect_spbh.TabIndex = 1
        Me.BtnSelect_spbh.Text = "   F3"
        Me.BtnSelect_spbh.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(115, 14)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "条码\品名(F1):"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbslname
        '
        Me.lbslname.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbslname.Location = New System.Drawing.Point(302, 14)
        Me.lbslname.Name = "lbslname"
        Me.lbslname.Size = New System.Drawing.Size(75, 14)
        Me.lbslname.TabIndex = 15
        Me.lbslname.Text = "最多购买数:"
        Me.lbslname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbspxx
        '
        Me.lbspxx.AutoSize = True
        Me.lbspxx.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbspxx.ForeColor = System.Drawing.Color.Blue
        Me.lbspxx.Location = New System.Drawing.Point(3, 0)
        Me.lbspxx.Name = "lbspxx"
        Me.lbspxx.Size = New System.Drawing.Size(70, 14)
        Me.lbspxx.TabIndex = 16
        Me.lbspxx.Text = "盘点数量:"
        Me.lbspxx.Visible = False
        '
        'lbthsl_DispText
        '
        Me.lbthsl_DispText.AutoSize = True
        Me.lbthsl_DispText.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbthsl_DispText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbthsl_DispText.Location = New System.Drawing.Point(6, 13)
        Me.lbthsl_DispText.Name = "lbthsl_DispText"
        Me.lbthsl_DispText.Size = New System.Drawing.Size(183, 14)
        Me.lbthsl_DispText.TabIndex = 18
        Me.lbthsl_DispText.Text = "Label7jjj ddddddddddss"
        Me.lbthsl_DispText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkDefault_sl
        '
        Me.ChkDefault_sl.AutoSize = True
        Me.ChkDefault_sl.Location = New System.Drawing.Point(552, 10)
        Me.ChkDefault_sl.Name = "ChkDefault_sl"
        Me.ChkDefault_sl.Size = New System.Drawing.Size(72, 16)
        Me.ChkDefault_sl.TabIndex = 3
        Me.ChkDefault_sl.Text = "锁定数量"
        Me.ChkDefault_sl.UseVisualStyleBackColor = True
        '
        'Panrow1
        '
        Me.Panrow1.BackColor = System.Drawing.Color.Transparent
        Me.Panrow1.Controls.Add(Me.Panthsl)
        Me.Panrow1.Controls.Add(Me.Panbtn)
        Me.Panrow1.Controls.Add(Me.Panbzbh)
        Me.Panrow1.Controls.Add(Me.PanZk)
        Me.Panrow1.Controls.Add(Me.Pansp)
        Me.Panrow1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panrow1.Location = New System.Drawing.Point(0, 0)
        Me.Panrow1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panrow1.Name = "Panrow1"
        Me.Panrow1.Size = New System.Drawing.Size(1114, 36)
        Me.Panrow1.TabIndex = 0
        '
        'Panthsl
        '
        Me.Panthsl.BackColor = System.Drawing.Color.Transparent
        Me.Panthsl.Controls.Add(Me.lbspxx)
        Me.Panthsl.Controls.Add(Me.lbthsl_DispText)
        Me.Panthsl.Controls.Add(Me.lbthsl)
        Me.Panthsl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panthsl.Location = New System.Drawing.Point(771, 0)
        Me.Panthsl.Name = "Panthsl"
        Me.Panthsl.Size = New System.Drawing.Size(343, 36)
        Me.Panthsl.TabIndex = 682
        '
        'Panbzbh
        '
        Me.Panbzbh.BackColor = System.Drawing.Color.Transparent
        Me.Panbzbh.Controls.Add(Me.txtbzbh)
        Me.Panbzbh.Controls.Add(Me.Label1)
        Me.Panbzbh.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panbzbh.Location = New System.Drawing.Point(554, 0)
        Me.Panbzbh.Name = "Panbzbh"
        Me.Panbzbh.Size = New System.Drawing.Size(108, 36)
        Me.Panbzbh.TabIndex = 2
        '
        'txtbzbh
        '
        Me.txtbzbh.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtbzbh.Location = New System.Drawing.Point(46, 8)
        Me.txtbzbh.Name = "txtbzbh"
        Me.txtbzbh.Size = New System.Drawing.Size(58, 23)
        Me.txtbzbh.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 14)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "包号:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panrow2
        '
        Me.Panrow2.BackColor = System.Drawing.Color.Transparent
        Me.Panrow2.Controls.Add(Me.ChkDefault_sl)
        Me.Panrow2.Controls.Add(Me.ChkDefault_zk)
        Me.Panrow2.Controls.Add(Me.ChkDefault_bz)
        Me.Panrow2.Controls.Add(Me.Panspbz)
        Me.Panrow2.Controls.Add(Me.Panel1)
        Me.Panrow2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panrow2.Location = New System.Drawing.Point(0, 54)
        Me.Panrow2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panrow2.Name = "Panrow2"
        Me.Panrow2.Size = New System.Drawing.Size(1114, 29)
        Me.Panrow2.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(63, 29)
        Me.Panel1.TabIndex = 0
        '
        '序列号要求录入ToolStripMenuItem
        '
        Me.序列号要求录入ToolStripMenuItem.Name = "序列号要求录入ToolStripMenuItem"
        Me.序列号要求录入ToolStripMenuItem.Size = New System.Drawing.Size(138, 24)
        Me.序列号要求录入ToolStripMenuItem.Text = "要求录入"
        '
        '序列号不录入ToolStripMenuItem
        '
        Me.序列号不录入ToolStripMenuItem.Name = "序列号不录入ToolStripMenuItem"
        Me.序列号不录入ToolStripMenuItem.Size = New System.Drawing.Size(138, 24)
        Me.序列号不录入ToolStripMenuItem.Text = "不录入"
        '
        '日期所有商品都录入ToolStripMenuItem
        '
        Me.日期所有商品都录入ToolStripMenuItem.Name = "日期所有商品都录入ToolStripMenuItem"
        Me.日期所有商品都录入ToolStripMenuItem.Size = New System.Drawing.Size(327, 24)
        Me.日期所有商品都录入ToolStripMenuItem.Text = "所有商品都录入"
        '
        '日期只有商品的保质期不为0的才显示录入ToolStripMenuItem
        '
        Me.日期只有商品的保质期不为0的才显示录入ToolStripMenuItem.Name = "日期只有商品的保质期不为0的才显示录入ToolStripMenuItem"
        Me.日期只有商品的保质期不为0的才显示录入ToolStripMenuItem.Size = New System.Drawing.Size(327, 24)
        Me.日期只有商品的保质期不为0的才显示录入ToolStripMenuItem.Text = "只有商品的保质期不为0的才显示录入"
        '
        '日期不录入ToolStripMenuItem
        '
        Me.日期不录入ToolStripMenuItem.Name = "日期不录入ToolStripMenuItem"
        Me.日期不录入ToolStripMenuItem.Size = New System.Drawing.Size(327, 24)
        Me.日期不录入ToolStripMenuItem.Text = "不录入"
        '
        'Panrowspxx
        '
        Me.Panrowspxx.BackColor = System.Drawing.Color.Transparent
        Me.Panrowspxx.Controls.Add(Me.lbzhjh)
        Me.Panrowspxx.Controls.Add(Me.lbzhjh1)
        Me.Panrowspxx.Controls.Add(Me.lbjhzk)
        Me.Panrowspxx.Controls.Add(Me.lbjhzk1)
        Me.Panrowspxx.Controls.Add(Me.lbkc)
        Me.Panrowspxx.Controls.Add(Me.Label8)
        Me.Panrowspxx.Controls.Add(Me.lbdj)
        Me.Panrowspxx.Controls.Add(Me.Label3)
        Me.Panrowspxx.Controls.Add(Me.lbmc)
        Me.Panrowspxx.Controls.Add(Me.Label4)
        Me.Panrowspxx.Controls.Add(Me.lbtxm)
        Me.Panrowspxx.Controls.Add(Me.Label433)
        Me.Panrowspxx.Controls.Add(Me.Panel5)
        Me.Panrowspxx.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panrowspxx.Location = New System.Drawing.Point(0, 36)
        Me.Panrowspxx.Margin = New System.Windows.Forms.Padding(2)
        Me.Panrowspxx.Name = "Panrowspxx"
        Me.Panrowspxx.Size = New System.Drawing.Size(1114, 18)
        Me.Panrowspxx.TabIndex = 2
        '
        'lbzhjh
        '
        Me.lbzhjh.AutoSize = True
        Me.lbzhjh.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbzhjh.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbzhjh.ForeColor = System.Drawing.Color.Blue
        Me.lbzhjh.Location = New System.Drawing.Point(800, 0)
        Me.lbzhjh.Name = "lbzhjh"
        Me.lbzhjh.Size = New System.Drawing.Size(75, 14)
        Me.lbzhjh.TabIndex = 28
        Me.lbzhjh.Text = "盘点数量:"
        Me.lbzhjh.Visible = False
        '
        'lbzhjh1
        '
        Me.lbzhjh1.AutoSize = True
        Me.lbzhjh1.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbzhjh1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbzhjh1.ForeColor = System.Drawing.Color.Blue
        Me.lbzhjh1.Location = New System.Drawing.Point(730, 0)
        Me.lbzhjh1.Name = "lbzhjh1"
        Me.lbzhjh1.Size = New System.Drawing.Size(70, 14)
        Me.lbzhjh1.TabIndex = 27
        Me.lbzhjh1.Text = "最新进货:"
        Me.lbzhjh1.Visible = False
        '
        'lbjhzk
        '
        Me.lbjhzk.AutoSize = True
        Me.lbjhzk.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbjhzk.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjhzk.ForeColor = System.Drawing.Color.Blue
        Me.lbjhzk.Location = New System.Drawing.Point(655, 0)
        Me.lbjhzk.Name = "lbjhzk"
        Me.lbjhzk.Size = New System.Drawing.Size(75, 14)
        Me.lbjhzk.TabIndex = 26
        Me.lbjhzk.Text = "盘点数量:"
        Me.lbjhzk.Visible = False
        '
        'lbjhzk1
        '
        Me.lbjhzk1.AutoSize = True
        Me.lbjhzk1.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbjhzk1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjhzk1.ForeColor = System.Drawing.Color.Blue
        Me.lbjhzk1.Location = New System.Drawing.Point(585, 0)
        Me.lbjhzk1.Name = "lbjhzk1"
        Me.lbjhzk1.Size = New System.Drawing.Size(70, 14)
        Me.lbjhzk1.TabIndex = 25
        Me.lbjhzk1.Text = "进货折扣:"
        Me.lbjhzk1.Visible = False
        '
        'lbkc
        '
        Me.lbkc.AutoSize = True
        Me.lbkc.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbkc.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbkc.ForeColor = System.Drawing.Color.Blue
        Me.lbkc.Location = New System.Drawing.Point(510, 0)
        Me.lbkc.Name = "lbkc"
        Me.lbkc.Size = New System.Drawing.Size(75, 14)
        Me.lbkc.TabIndex = 24
        Me.lbkc.Text = "盘点数量:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(468, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 14)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "库存:"
        '
        'lbdj
        '
        Me.lbdj.AutoSize = True
        Me.lbdj.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbdj.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdj.ForeColor = System.Drawing.Color.Blue
        Me.lbdj.Location = New System.Drawing.Point(393, 0)
        Me.lbdj.Name = "lbdj"
        Me.lbdj.Size = New System.Drawing.Size(75, 14)
        Me.lbdj.TabIndex = 22
        Me.lbdj.Text = "盘点数量:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(351, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 14)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "单价:"
        '
        'lbmc
        '
        Me.lbmc.AutoSize = True
        Me.lbmc.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbmc.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbmc.ForeColor = System.Drawing.Color.Blue
        Me.lbmc.Location = New System.Drawing.Point(276, 0)
        Me.lbmc.Name = "lbmc"
        Me.lbmc.Size = New System.Drawing.Size(75, 14)
        Me.lbmc.TabIndex = 20
        Me.lbmc.Text = "盘点数量:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(234, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 14)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "品名:"
        '
        'lbtxm
        '
        Me.lbtxm.AutoSize = True
        Me.lbtxm.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbtxm.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbtxm.ForeColor = System.Drawing.Color.Blue
        Me.lbtxm.Location = New System.Drawing.Point(159, 0)
        Me.lbtxm.Name = "lbtxm"
        Me.lbtxm.Size = New System.Drawing.Size(75, 14)
        Me.lbtxm.TabIndex = 18
        Me.lbtxm.Text = "盘点数量:"
        '
        'Label433
        '
        Me.Label433.AutoSize = True
        Me.Label433.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label433.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label433.ForeColor = System.Drawing.Color.Blue
        Me.Label433.Location = New System.Drawing.Point(117, 0)
        Me.Label433.Name = "Label433"
        Me.Label433.Size = New System.Drawing.Size(42, 14)
        Me.Label433.TabIndex = 17
        Me.Label433.Text = "条码:"
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(117, 18)
        Me.Panel5.TabIndex = 0
        '
        '录入的文本不能匹配到商品ToolStripMenuItem
        '
        Me.录入的文本不能匹配到商品ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.清空录入内容ToolStripMenuItem, Me.保留录入的文本内容ToolStripMenuItem})
        Me.录入的文本不能匹配到商品ToolStripMenuItem.Name = "录入的文本不能匹配到商品ToolStripMenuItem"
        Me.录入的文本不能匹配到商品ToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.录入的文本不能匹配到商品ToolStripMenuItem.Text = "录入的文本不能匹配到商品"
        '
        '清空录入内容ToolStripMenuItem
        '
        Me.清空录入内容ToolStripMenuItem.Name = "清空录入内容ToolStripMenuItem"
        Me.清空录入内容ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.清空录入内容ToolStripMenuItem.Text = "清空录入内容"
        '
        '保留录入的文本内容ToolStripMenuItem
        '
        Me.保留录入的文本内容ToolStripMenuItem.Name = "保留录入的文本内容ToolStripMenuItem"
        Me.保留录入的文本内容ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.保留录入的文本内容ToolStripMenuItem.Text = "保留录入的文本内容"
        '
        'UC_input_key
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panrow2)
        Me.Controls.Add(Me.Panrowspxx)
        Me.Controls.Add(Me.Panrow1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "UC_input_key"
        Me.Size = New System.Drawing.Size(1114, 222)
        Me.Panspbz.ResumeLayout(False)
        Me.Panspbz.PerformLayout()
        Me.Panbtn.ResumeLayout(False)
        Me.Panbtn.PerformLayout()
        Me.PanZk.ResumeLayout(False)
        Me.PanZk.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Pansp.ResumeLayout(False)
        Me.Pansp.PerformLayout()
        Me.Panrow1.ResumeLayout(False)
        Me.Panthsl.ResumeLayout(False)
        Me.Panthsl.PerformLayout()
        Me.Panbzbh.ResumeLayout(False)
        Me.Panbzbh.PerformLayout()
        Me.Panrow2.ResumeLayout(False)
        Me.Panrow2.PerformLayout()
        Me.Panrowspxx.ResumeLayout(False)
        Me.Panrowspxx.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
