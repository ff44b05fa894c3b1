<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDOc_UserFind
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDOc_UserFind))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.导出为mdb文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从mdb文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出为excel文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.从excel文件导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.将当前选中行置为选取状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.取消当前选中行的选取状态ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.反向选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.复制品名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.选取所有行ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制条形码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.反向选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.查看商品ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取消所有选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.选取所有行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip_sp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.取消所有行的选取ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.导入导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.设置查询结果显示顺序ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel_inputChar = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnQ = New System.Windows.Forms.Button()
        Me.BtnW = New System.Windows.Forms.Button()
        Me.BtnE = New System.Windows.Forms.Button()
        Me.BtnR = New System.Windows.Forms.Button()
        Me.BtnT = New System.Windows.Forms.Button()
        Me.BtnY = New System.Windows.Forms.Button()
        Me.BtnU = New System.Windows.Forms.Button()
        Me.BtnI = New System.Windows.Forms.Button()
        Me.BtnO = New System.Windows.Forms.Button()
        Me.BtnP = New System.Windows.Forms.Button()
        Me.BtnA = New System.Windows.Forms.Button()
        Me.BtnS = New System.Windows.Forms.Button()
        Me.BtnD = New System.Windows.Forms.Button()
        Me.BtnF = New System.Windows.Forms.Button()
        Me.BtnG = New System.Windows.Forms.Button()
        Me.BtnH = New System.Windows.Forms.Button()
        Me.BtnJ = New System.Windows.Forms.Button()
        Me.BtnK = New System.Windows.Forms.Button()
        Me.BtnL = New System.Windows.Forms.Button()
        Me.BtnZ = New System.Windows.Forms.Button()
        Me.BtnX = New System.Windows.Forms.Button()
        Me.BtnC = New System.Windows.Forms.Button()
        Me.BtnV = New System.Windows.Forms.Button()
        Me.BtnB = New System.Windows.Forms.Button()
        Me.BtnN = New System.Windows.Forms.Button()
        Me.BtnM = New System.Windows.Forms.Button()
        Me.BtnNum0 = New System.Windows.Forms.Button()
        Me.BtnNum1 = New System.Windows.Forms.Button()
        Me.BtnNum2 = New System.Windows.Forms.Button()
        Me.BtnNum3 = New System.Windows.Forms.Button()
        Me.BtnNum4 = New System.Windows.Forms.Button()
        Me.BtnNum5 = New System.Windows.Forms.Button()
        Me.BtnNum6 = New System.Windows.Forms.Button()
        Me.BtnNum7 = New System.Windows.Forms.Button()
        Me.BtnNum8 = New System.Windows.Forms.Button()
        Me.BtnNum9 = New System.Windows.Forms.Button()
        Me.BtnNumDot = New System.Windows.Forms.Button()
        Me.btninput_del = New System.Windows.Forms.Button()
        Me.btninput_cls = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.txtpy = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtspmc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txttxm = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.批量更改ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.显示与商品发生过采购业务的供应商ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextMenuStripTool = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.打印标价签ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.FlowLayoutPanel_find = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbzz = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbbc = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbcbs = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbdj = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblb = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbtxm = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbspmc = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_find = New System.Windows.Forms.TabPage()
        Me.TabPage_new = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel_new = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage_7sale = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel_7sale = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage_30sale = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel_30sale = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip_sp.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.FlowLayoutPanel_inputChar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStripTool.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage_find.SuspendLayout()
        Me.TabPage_new.SuspendLayout()
        Me.TabPage_7sale.SuspendLayout()
        Me.TabPage_30sale.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1214, 35)
        Me.Panel1.TabIndex = 2
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(177, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "顾客自助查询窗口"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(186, 6)
        '
        '导出为mdb文件ToolStripMenuItem
        '
        Me.导出为mdb文件ToolStripMenuItem.Name = "导出为mdb文件ToolStripMenuItem"
        Me.导出为mdb文件ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.导出为mdb文件ToolStripMenuItem.Text = "导出为mdb文件"
        '
        '从mdb文件导入ToolStripMenuItem
        '
        Me.从mdb文件导入ToolStripMenuItem.Name = "从mdb文件导入ToolStripMenuItem"
        Me.从mdb文件导入ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.从mdb文件导入ToolStripMenuItem.Text = "从mdb文件导入商品"
        '
        '导出为excel文件ToolStripMenuItem
        '
        Me.导出为excel文件ToolStripMenuItem.Name = "导出为excel文件ToolStripMenuItem"
        Me.导出为excel文件ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.导出为excel文件ToolStripMenuItem.Text = "导出为excel文件"
        '
        '从excel文件导入ToolStripMenuItem
        '
        Me.从excel文件导入ToolStripMenuItem.Name = "从excel文件导入ToolStripMenuItem"
        Me.从excel文件导入ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.从excel文件导入ToolStripMenuItem.Text = "从excel文件导入商品"
        '
        '将当前选中行置为选取状态ToolStripMenuItem
        '
        Me.将当前选中行置为选取状态ToolStripMenuItem.Name = "将当前选中行置为选取状态ToolStripMenuItem"
        Me.将当前选中行置为选取状态ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.将当前选中行置为选取状态ToolStripMenuItem.Text = "将当前选中行置为【选取】状态"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(265, 6)
        '
        '取消当前选中行的选取状态ToolStripMenuItem
        '
        Me.取消当前选中行的选取状态ToolStripMenuItem.Name = "取消当前选中行的选取状态ToolStripMenuItem"
        Me.取消当前选中行的选取状态ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.取消当前选中行的选取状态ToolStripMenuItem.Text = "取消当前选中行的【选取】状态"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(241, 6)
        '
        '反向选取所有行ToolStripMenuItem
        '
        Me.反向选取所有行ToolStripMenuItem.Name = "反向选取所有行ToolStripMenuItem"
        Me.反向选取所有行ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.反向选取所有行ToolStripMenuItem.Text = "反向选取所有行"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(241, 6)
        '
        '复制品名ToolStripMenuItem
        '
        Me.复制品名ToolStripMenuItem.Name = "复制品名ToolStripMenuItem"
        Me.复制品名ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.复制品名ToolStripMenuItem.Text = "复制品名"
        '
        '选取所有行ToolStripMenuItem1
        '
        Me.选取所有行ToolStripMenuItem1.Name = "选取所有行ToolStripMenuItem1"
        Me.选取所有行ToolStripMenuItem1.Size = New System.Drawing.Size(244, 22)
        Me.选取所有行ToolStripMenuItem1.Text = "选取所有行"
        '
        '复制条形码ToolStripMenuItem
        '
        Me.复制条形码ToolStripMenuItem.Name = "复制条形码ToolStripMenuItem"
        Me.复制条形码ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.复制条形码ToolStripMenuItem.Text = "复制条形码"
        '
        '反向选取ToolStripMenuItem
        '
        Me.反向选取ToolStripMenuItem.Name = "反向选取ToolStripMenuItem"
        Me.反向选取ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.反向选取ToolStripMenuItem.Text = "反向选取"
        '
        '查看商品ToolStripMenuItem
        '
        Me.查看商品ToolStripMenuItem.Name = "查看商品ToolStripMenuItem"
        Me.查看商品ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.查看商品ToolStripMenuItem.Text = "查看商品"
        '
        '取消所有选取ToolStripMenuItem
        '
        Me.取消所有选取ToolStripMenuItem.Name = "取消所有选取ToolStripMenuItem"
        Me.取消所有选取ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.取消所有选取ToolStripMenuItem.Text = "取消所有选取"
        '
        '选取所有行ToolStripMenuItem
        '
        Me.选取所有行ToolStripMenuItem.Name = "选取所有行ToolStripMenuItem"
        Me.选取所有行ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.选取所有行ToolStripMenuItem.Text = "选取所有行"
        '
        'ContextMenuStrip_sp
        '
        Me.ContextMenuStrip_sp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.查看商品ToolStripMenuItem, Me.复制条形码ToolStripMenuItem, Me.复制品名ToolStripMenuItem, Me.ToolStripMenuItem7, Me.将当前选中行置为选取状态ToolStripMenuItem, Me.取消当前选中行的选取状态ToolStripMenuItem, Me.ToolStripMenuItem8, Me.选取所有行ToolStripMenuItem1, Me.反向选取所有行ToolStripMenuItem, Me.取消所有行的选取ToolStripMenuItem})
        Me.ContextMenuStrip_sp.Name = "ContextMenuStrip_xsjr"
        Me.ContextMenuStrip_sp.Size = New System.Drawing.Size(245, 192)
        '
        '取消所有行的选取ToolStripMenuItem
        '
        Me.取消所有行的选取ToolStripMenuItem.Name = "取消所有行的选取ToolStripMenuItem"
        Me.取消所有行的选取ToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.取消所有行的选取ToolStripMenuItem.Text = "取消所有行的选取"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(265, 6)
        '
        '导入导出ToolStripMenuItem
        '
        Me.导入导出ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从excel文件导入ToolStripMenuItem, Me.从mdb文件导入ToolStripMenuItem, Me.ToolStripMenuItem3, Me.导出为mdb文件ToolStripMenuItem, Me.导出为excel文件ToolStripMenuItem})
        Me.导入导出ToolStripMenuItem.Name = "导入导出ToolStripMenuItem"
        Me.导入导出ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.导入导出ToolStripMenuItem.Text = "导入、导出"
        '
        '设置查询结果显示顺序ToolStripMenuItem
        '
        Me.设置查询结果显示顺序ToolStripMenuItem.Name = "设置查询结果显示顺序ToolStripMenuItem"
        Me.设置查询结果显示顺序ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.设置查询结果显示顺序ToolStripMenuItem.Text = "设置查询结果显示顺序"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(265, 6)
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.Panel4)
        Me.Pan_find.Controls.Add(Me.Panel2)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(2, 2)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(1202, 171)
        Me.Pan_find.TabIndex = 0
        '
        'FlowLayoutPanel_inputChar
        '
        Me.FlowLayoutPanel_inputChar.BackColor = System.Drawing.Color.NavajoWhite
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum0)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum1)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum2)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum3)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum4)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum5)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum6)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum7)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum8)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNum9)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.BtnNumDot)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.btninput_del)
        Me.FlowLayoutPanel_inputChar.Controls.Add(Me.btninput_cls)
        Me.FlowLayoutPanel_inputChar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_inputChar.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel_inputChar.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel_inputChar.Name = "FlowLayoutPanel_inputChar"
        Me.FlowLayoutPanel_inputChar.Size = New System.Drawing.Size(334, 171)
        Me.FlowLayoutPanel_inputChar.TabIndex = 1
        '
        'BtnQ
        '
        Me.BtnQ.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnQ.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnQ.Location = New System.Drawing.Point(0, 0)
        Me.BtnQ.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnQ.Name = "BtnQ"
        Me.BtnQ.Size = New System.Drawing.Size(50, 54)
        Me.BtnQ.TabIndex = 64
        Me.BtnQ.Text = "Q"
        Me.BtnQ.UseVisualStyleBackColor = True
        '
        'BtnW
        '
        Me.BtnW.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnW.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnW.Location = New System.Drawing.Point(50, 0)
        Me.BtnW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnW.Name = "BtnW"
        Me.BtnW.Size = New System.Drawing.Size(50, 54)
        Me.BtnW.TabIndex = 65
        Me.BtnW.Text = "W"
        Me.BtnW.UseVisualStyleBackColor = True
        '
        'BtnE
        '
        Me.BtnE.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnE.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnE.Location = New System.Drawing.Point(100, 0)
        Me.BtnE.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnE.Name = "BtnE"
        Me.BtnE.Size = New System.Drawing.Size(50, 54)
        Me.BtnE.TabIndex = 66
        Me.BtnE.Text = "E"
        Me.BtnE.UseVisualStyleBackColor = True
        '
        'BtnR
        '
        Me.BtnR.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnR.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnR.Location = New System.Drawing.Point(150, 0)
        Me.BtnR.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnR.Name = "BtnR"
        Me.BtnR.Size = New System.Drawing.Size(50, 54)
        Me.BtnR.TabIndex = 73
        Me.BtnR.Text = "R"
        Me.BtnR.UseVisualStyleBackColor = True
        '
        'BtnT
        '
        Me.BtnT.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnT.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnT.Location = New System.Drawing.Point(200, 0)
        Me.BtnT.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnT.Name = "BtnT"
        Me.BtnT.Size = New System.Drawing.Size(50, 54)
        Me.BtnT.TabIndex = 74
        Me.BtnT.Text = "T"
        Me.BtnT.UseVisualStyleBackColor = True
        '
        'BtnY
        '
        Me.BtnY.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnY.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnY.Location = New System.Drawing.Point(250, 0)
        Me.BtnY.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnY.Name = "BtnY"
        Me.BtnY.Size = New System.Drawing.Size(50, 54)
        Me.BtnY.TabIndex = 75
        Me.BtnY.Text = "Y"
        Me.BtnY.UseVisualStyleBackColor = True
        '
        'BtnU
        '
        Me.BtnU.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnU.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnU.Location = New System.Drawing.Point(300, 0)
        Me.BtnU.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnU.Name = "BtnU"
        Me.BtnU.Size = New System.Drawing.Size(50, 54)
        Me.BtnU.TabIndex = 82
        Me.BtnU.Text = "U"
        Me.BtnU.UseVisualStyleBackColor = True
        '
        'BtnI
        '
        Me.BtnI.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnI.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnI.Location = New System.Drawing.Point(350, 0)
        Me.BtnI.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnI.Name = "BtnI"
        Me.BtnI.Size = New System.Drawing.Size(50, 54)
        Me.BtnI.TabIndex = 85
        Me.BtnI.Text = "I"
        Me.BtnI.UseVisualStyleBackColor = True
        '
        'BtnO
        '
        Me.BtnO.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnO.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnO.Location = New System.Drawing.Point(400, 0)
        Me.BtnO.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnO.Name = "BtnO"
        Me.BtnO.Size = New System.Drawing.Size(50, 54)
        Me.BtnO.TabIndex = 86
        Me.BtnO.Text = "O"
        Me.BtnO.UseVisualStyleBackColor = True
        '
        'BtnP
        '
        Me.BtnP.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnP.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnP.Location = New System.Drawing.Point(450, 0)
        Me.BtnP.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnP.Name = "BtnP"
        Me.BtnP.Size = New System.Drawing.Size(50, 54)
        Me.BtnP.TabIndex = 87
        Me.BtnP.Text = "P"
        Me.BtnP.UseVisualStyleBackColor = True
        '
        'BtnA
        '
        Me.BtnA.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnA.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnA.Location = New System.Drawing.Point(0, 0)
        Me.BtnA.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnA.Name = "BtnA"
        Me.BtnA.Size = New System.Drawing.Size(50, 54)
        Me.BtnA.TabIndex = 67
        Me.BtnA.Text = "A"
        Me.BtnA.UseVisualStyleBackColor = True
        '
        'BtnS
        '
        Me.BtnS.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnS.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnS.Location = New System.Drawing.Point(50, 0)
        Me.BtnS.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnS.Name = "BtnS"
        Me.BtnS.Size = New System.Drawing.Size(50, 54)
        Me.BtnS.TabIndex = 68
        Me.BtnS.Text = "S"
        Me.BtnS.UseVisualStyleBackColor = True
        '
        'BtnD
        '
        Me.BtnD.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnD.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnD.Location = New System.Drawing.Point(100, 0)
        Me.BtnD.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnD.Name = "BtnD"
        Me.BtnD.Size = New System.Drawing.Size(50, 54)
        Me.BtnD.TabIndex = 69
        Me.BtnD.Text = "D"
        Me.BtnD.UseVisualStyleBackColor = True
        '
        'BtnF
        '
        Me.BtnF.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnF.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnF.Location = New System.Drawing.Point(150, 0)
        Me.BtnF.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnF.Name = "BtnF"
        Me.BtnF.Size = New System.Drawing.Size(50, 54)
        Me.BtnF.TabIndex = 76
        Me.BtnF.Text = "F"
        Me.BtnF.UseVisualStyleBackColor = True
        '
        'BtnG
        '
        Me.BtnG.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnG.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnG.Location = New System.Drawing.Point(200, 0)
        Me.BtnG.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnG.Name = "BtnG"
        Me.BtnG.Size = New System.Drawing.Size(50, 54)
        Me.BtnG.TabIndex = 77
        Me.BtnG.Text = "G"
        Me.BtnG.UseVisualStyleBackColor = True
        '
        'BtnH
        '
        Me.BtnH.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnH.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnH.Location = New System.Drawing.Point(250, 0)
        Me.BtnH.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnH.Name = "BtnH"
        Me.BtnH.Size = New System.Drawing.Size(50, 54)
        Me.BtnH.TabIndex = 78
        Me.BtnH.Text = "H"
        Me.BtnH.UseVisualStyleBackColor = True
        '
        'BtnJ
        '
        Me.BtnJ.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnJ.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnJ.Location = New System.Drawing.Point(300, 0)
        Me.BtnJ.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnJ.Name = "BtnJ"
        Me.BtnJ.Size = New System.Drawing.Size(50, 54)
        Me.BtnJ.TabIndex = 83
        Me.BtnJ.Text = "J"
        Me.BtnJ.UseVisualStyleBackColor = True
        '
        'BtnK
        '
        Me.BtnK.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnK.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnK.Location = New System.Drawing.Point(350, 0)
        Me.BtnK.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnK.Name = "BtnK"
        Me.BtnK.Size = New System.Drawing.Size(50, 54)
        Me.BtnK.TabIndex = 88
        Me.BtnK.Text = "K"
        Me.BtnK.UseVisualStyleBackColor = True
        '
        'BtnL
        '
        Me.BtnL.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnL.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnL.Location = New System.Drawing.Point(400, 0)
        Me.BtnL.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnL.Name = "BtnL"
        Me.BtnL.Size = New System.Drawing.Size(50, 54)
        Me.BtnL.TabIndex = 89
        Me.BtnL.Text = "L"
        Me.BtnL.UseVisualStyleBackColor = True
        '
        'BtnZ
        '
        Me.BtnZ.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnZ.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnZ.Location = New System.Drawing.Point(0, 0)
        Me.BtnZ.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnZ.Name = "BtnZ"
        Me.BtnZ.Size = New System.Drawing.Size(50, 54)
        Me.BtnZ.TabIndex = 70
        Me.BtnZ.Text = "Z"
        Me.BtnZ.UseVisualStyleBackColor = True
        '
        'BtnX
        '
        Me.BtnX.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnX.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnX.Location = New System.Drawing.Point(50, 0)
        Me.BtnX.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnX.Name = "BtnX"
        Me.BtnX.Size = New System.Drawing.Size(50, 54)
        Me.BtnX.TabIndex = 71
        Me.BtnX.Text = "X"
        Me.BtnX.UseVisualStyleBackColor = True
        '
        'BtnC
        '
        Me.BtnC.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnC.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnC.Location = New System.Drawing.Point(100, 0)
        Me.BtnC.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnC.Name = "BtnC"
        Me.BtnC.Size = New System.Drawing.Size(50, 54)
        Me.BtnC.TabIndex = 72
        Me.BtnC.Text = "C"
        Me.BtnC.UseVisualStyleBackColor = True
        '
        'BtnV
        '
        Me.BtnV.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnV.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnV.Location = New System.Drawing.Point(150, 0)
        Me.BtnV.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnV.Name = "BtnV"
        Me.BtnV.Size = New System.Drawing.Size(50, 54)
        Me.BtnV.TabIndex = 79
        Me.BtnV.Text = "V"
        Me.BtnV.UseVisualStyleBackColor = True
        '
        'BtnB
        '
        Me.BtnB.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnB.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnB.Location = New System.Drawing.Point(200, 0)
        Me.BtnB.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnB.Name = "BtnB"
        Me.BtnB.Size = New System.Drawing.Size(50, 54)
        Me.BtnB.TabIndex = 80
        Me.BtnB.Text = "B"
        Me.BtnB.UseVisualStyleBackColor = True
        '
        'BtnN
        '
        Me.BtnN.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnN.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnN.Location = New System.Drawing.Point(250, 0)
        Me.BtnN.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnN.Name = "BtnN"
        Me.BtnN.Size = New System.Drawing.Size(50, 54)
        Me.BtnN.TabIndex = 81
        Me.BtnN.Text = "N"
        Me.BtnN.UseVisualStyleBackColor = True
        '
        'BtnM
        '
        Me.BtnM.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnM.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnM.Location = New System.Drawing.Point(300, 0)
        Me.BtnM.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnM.Name = "BtnM"
        Me.BtnM.Size = New System.Drawing.Size(50, 54)
        Me.BtnM.TabIndex = 84
        Me.BtnM.Text = "M"
        Me.BtnM.UseVisualStyleBackColor = True
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(0, 0)
        Me.BtnNum0.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum0.TabIndex = 92
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseVisualStyleBackColor = True
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(50, 0)
        Me.BtnNum1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum1.TabIndex = 93
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseVisualStyleBackColor = True
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(100, 0)
        Me.BtnNum2.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum2.TabIndex = 94
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseVisualStyleBackColor = True
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(150, 0)
        Me.BtnNum3.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum3.TabIndex = 95
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseVisualStyleBackColor = True
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(200, 0)
        Me.BtnNum4.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum4.TabIndex = 96
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseVisualStyleBackColor = True
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(250, 0)
        Me.BtnNum5.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum5.TabIndex = 97
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseVisualStyleBackColor = True
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(0, 52)
        Me.BtnNum6.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum6.TabIndex = 98
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseVisualStyleBackColor = True
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(50, 52)
        Me.BtnNum7.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum7.TabIndex = 99
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseVisualStyleBackColor = True
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(100, 52)
        Me.BtnNum8.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum8.TabIndex = 100
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseVisualStyleBackColor = True
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(150, 52)
        Me.BtnNum9.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(50, 52)
        Me.BtnNum9.TabIndex = 101
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseVisualStyleBackColor = True
        '
        'BtnNumDot
        '
        Me.BtnNumDot.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnNumDot.Location = New System.Drawing.Point(200, 52)
        Me.BtnNumDot.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnNumDot.Name = "BtnNumDot"
        Me.BtnNumDot.Size = New System.Drawing.Size(50, 52)
        Me.BtnNumDot.TabIndex = 102
        Me.BtnNumDot.Text = "."
        Me.BtnNumDot.UseVisualStyleBackColor = True
        '
        'btninput_del
        '
        Me.btninput_del.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btninput_del.Location = New System.Drawing.Point(250, 52)
        Me.btninput_del.Margin = New System.Windows.Forms.Padding(0)
        Me.btninput_del.Name = "btninput_del"
        Me.btninput_del.Size = New System.Drawing.Size(50, 52)
        Me.btninput_del.TabIndex = 91
        Me.btninput_del.Text = "删除"
        Me.btninput_del.UseVisualStyleBackColor = True
        '
        'btninput_cls
        '
        Me.btninput_cls.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btninput_cls.Location = New System.Drawing.Point(0, 104)
        Me.btninput_cls.Margin = New System.Windows.Forms.Padding(0)
        Me.btninput_cls.Name = "btninput_cls"
        Me.btninput_cls.Size = New System.Drawing.Size(50, 52)
        Me.btninput_cls.TabIndex = 90
        Me.btninput_cls.Text = "清空"
        Me.btninput_cls.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.NavajoWhite
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Controls.Add(Me.txtpy)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtspmc)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txttxm)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(336, 171)
        Me.Panel2.TabIndex = 0
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(212, 115)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(105, 48)
        Me.BtnFind.TabIndex = 3
        Me.BtnFind.Text = "查 询"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'txtpy
        '
        Me.txtpy.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtpy.Location = New System.Drawing.Point(141, 86)
        Me.txtpy.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtpy.Name = "txtpy"
        Me.txtpy.Size = New System.Drawing.Size(176, 24)
        Me.txtpy.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 15)
        Me.Label3.TabIndex = 657
        Me.Label3.Text = "品名拼音首字母:"
        '
        'txtspmc
        '
        Me.txtspmc.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtspmc.Location = New System.Drawing.Point(141, 51)
        Me.txtspmc.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtspmc.Name = "txtspmc"
        Me.txtspmc.Size = New System.Drawing.Size(176, 24)
        Me.txtspmc.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(91, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 15)
        Me.Label2.TabIndex = 655
        Me.Label2.Text = "品名:"
        '
        'txttxm
        '
        Me.txttxm.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txttxm.Location = New System.Drawing.Point(141, 17)
        Me.txttxm.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txttxm.Name = "txttxm"
        Me.txttxm.Size = New System.Drawing.Size(176, 24)
        Me.txttxm.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(76, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 15)
        Me.Label1.TabIndex = 653
        Me.Label1.Text = "条形码:"
        '
        '批量更改ToolStripMenuItem
        '
        Me.批量更改ToolStripMenuItem.Name = "批量更改ToolStripMenuItem"
        Me.批量更改ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.批量更改ToolStripMenuItem.Text = "批量更改"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "(02,29).png")
        Me.ImageList1.Images.SetKeyName(1, "(05,14).png")
        '
        '显示与商品发生过采购业务的供应商ToolStripMenuItem
        '
        Me.显示与商品发生过采购业务的供应商ToolStripMenuItem.Name = "显示与商品发生过采购业务的供应商ToolStripMenuItem"
        Me.显示与商品发生过采购业务的供应商ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.显示与商品发生过采购业务的供应商ToolStripMenuItem.Text = "显示与商品发生过采购业务的供应商"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(265, 6)
        '
        'ContextMenuStripTool
        '
        Me.ContextMenuStripTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.显示与商品发生过采购业务的供应商ToolStripMenuItem, Me.ToolStripMenuItem6, Me.打印标价签ToolStripMenuItem, Me.批量更改ToolStripMenuItem, Me.ToolStripMenuItem1, Me.导入导出ToolStripMenuItem, Me.ToolStripMenuItem4, Me.选取所有行ToolStripMenuItem, Me.反向选取ToolStripMenuItem, Me.取消所有选取ToolStripMenuItem, Me.ToolStripMenuItem5, Me.设置查询结果显示顺序ToolStripMenuItem})
        Me.ContextMenuStripTool.Name = "ContextMenuStripTool"
        Me.ContextMenuStripTool.Size = New System.Drawing.Size(269, 204)
        '
        '打印标价签ToolStripMenuItem
        '
        Me.打印标价签ToolStripMenuItem.Name = "打印标价签ToolStripMenuItem"
        Me.打印标价签ToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.打印标价签ToolStripMenuItem.Text = "打印标价签"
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
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Left
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(484, 113)
        Me.DGV.TabIndex = 1
        '
        'FlowLayoutPanel_find
        '
        Me.FlowLayoutPanel_find.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel_find.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_find.Location = New System.Drawing.Point(2, 173)
        Me.FlowLayoutPanel_find.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FlowLayoutPanel_find.Name = "FlowLayoutPanel_find"
        Me.FlowLayoutPanel_find.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlowLayoutPanel_find.Size = New System.Drawing.Size(1202, 202)
        Me.FlowLayoutPanel_find.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbzz)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.lbbc)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.lbcbs)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.lbdj)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.lblb)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.lbtxm)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.lbspmc)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.DGV)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 480)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1214, 113)
        Me.Panel3.TabIndex = 4
        '
        'lbzz
        '
        Me.lbzz.AutoSize = True
        Me.lbzz.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbzz.Location = New System.Drawing.Point(736, 70)
        Me.lbzz.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbzz.Name = "lbzz"
        Me.lbzz.Size = New System.Drawing.Size(96, 12)
        Me.lbzz.TabIndex = 15
        Me.lbzz.Text = "9787236589412"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(682, 70)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 12)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "著  作:"
        '
        'lbbc
        '
        Me.lbbc.AutoSize = True
        Me.lbbc.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbbc.Location = New System.Drawing.Point(736, 49)
        Me.lbbc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbc.Name = "lbbc"
        Me.lbbc.Size = New System.Drawing.Size(96, 12)
        Me.lbbc.TabIndex = 13
        Me.lbbc.Text = "9787236589412"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(682, 49)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 12)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "版  次:"
        '
        'lbcbs
        '
        Me.lbcbs.AutoSize = True
        Me.lbcbs.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcbs.Location = New System.Drawing.Point(736, 28)
        Me.lbcbs.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbcbs.Name = "lbcbs"
        Me.lbcbs.Size = New System.Drawing.Size(96, 12)
        Me.lbcbs.TabIndex = 11
        Me.lbcbs.Text = "9787236589412"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(682, 28)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 12)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "出版社:"
        '
        'lbdj
        '
        Me.lbdj.AutoSize = True
        Me.lbdj.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbdj.Location = New System.Drawing.Point(535, 70)
        Me.lbdj.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbdj.Name = "lbdj"
        Me.lbdj.Size = New System.Drawing.Size(96, 12)
        Me.lbdj.TabIndex = 9
        Me.lbdj.Text = "9787236589412"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(494, 70)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "单价:"
        '
        'lblb
        '
        Me.lblb.AutoSize = True
        Me.lblb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblb.Location = New System.Drawing.Point(535, 49)
        Me.lblb.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblb.Name = "lblb"
        Me.lblb.Size = New System.Drawing.Size(96, 12)
        Me.lblb.TabIndex = 7
        Me.lblb.Text = "9787236589412"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(494, 49)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "类别:"
        '
        'lbtxm
        '
        Me.lbtxm.AutoSize = True
        Me.lbtxm.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbtxm.Location = New System.Drawing.Point(535, 28)
        Me.lbtxm.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbtxm.Name = "lbtxm"
        Me.lbtxm.Size = New System.Drawing.Size(96, 12)
        Me.lbtxm.TabIndex = 5
        Me.lbtxm.Text = "9787236589412"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(494, 28)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "条码:"
        '
        'lbspmc
        '
        Me.lbspmc.AutoSize = True
        Me.lbspmc.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbspmc.Location = New System.Drawing.Point(535, 7)
        Me.lbspmc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbspmc.Name = "lbspmc"
        Me.lbspmc.Size = New System.Drawing.Size(96, 12)
        Me.lbspmc.TabIndex = 3
        Me.lbspmc.Text = "9787236589412"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(494, 7)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "品名:"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_find)
        Me.TabControl1.Controls.Add(Me.TabPage_new)
        Me.TabControl1.Controls.Add(Me.TabPage_7sale)
        Me.TabControl1.Controls.Add(Me.TabPage_30sale)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(140, 60)
        Me.TabControl1.Location = New System.Drawing.Point(0, 35)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1214, 445)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 5
        '
        'TabPage_find
        '
        Me.TabPage_find.Controls.Add(Me.FlowLayoutPanel_find)
        Me.TabPage_find.Controls.Add(Me.Pan_find)
        Me.TabPage_find.Location = New System.Drawing.Point(4, 64)
        Me.TabPage_find.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_find.Name = "TabPage_find"
        Me.TabPage_find.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_find.Size = New System.Drawing.Size(1206, 377)
        Me.TabPage_find.TabIndex = 0
        Me.TabPage_find.Text = "自助查询"
        Me.TabPage_find.UseVisualStyleBackColor = True
        '
        'TabPage_new
        '
        Me.TabPage_new.Controls.Add(Me.FlowLayoutPanel_new)
        Me.TabPage_new.Location = New System.Drawing.Point(4, 64)
        Me.TabPage_new.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_new.Name = "TabPage_new"
        Me.TabPage_new.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_new.Size = New System.Drawing.Size(1206, 377)
        Me.TabPage_new.TabIndex = 1
        Me.TabPage_new.Text = "新品"
        Me.TabPage_new.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel_new
        '
        Me.FlowLayoutPanel_new.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel_new.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_new.Location = New System.Drawing.Point(2, 2)
        Me.FlowLayoutPanel_new.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FlowLayoutPanel_new.Name = "FlowLayoutPanel_new"
        Me.FlowLayoutPanel_new.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlowLayoutPanel_new.Size = New System.Drawing.Size(1202, 373)
        Me.FlowLayoutPanel_new.TabIndex = 4
        '
        'TabPage_7sale
        '
        Me.TabPage_7sale.Controls.Add(Me.FlowLayoutPanel_7sale)
        Me.TabPage_7sale.Location = New System.Drawing.Point(4, 64)
        Me.TabPage_7sale.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_7sale.Name = "TabPage_7sale"
        Me.TabPage_7sale.Size = New System.Drawing.Size(1206, 377)
        Me.TabPage_7sale.TabIndex = 2
        Me.TabPage_7sale.Text = "7天热销"
        Me.TabPage_7sale.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel_7sale
        '
        Me.FlowLayoutPanel_7sale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel_7sale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_7sale.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel_7sale.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FlowLayoutPanel_7sale.Name = "FlowLayoutPanel_7sale"
        Me.FlowLayoutPanel_7sale.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlowLayoutPanel_7sale.Size = New System.Drawing.Size(1206, 377)
        Me.FlowLayoutPanel_7sale.TabIndex = 4
        '
        'TabPage_30sale
        '
        Me.TabPage_30sale.Controls.Add(Me.FlowLayoutPanel_30sale)
        Me.TabPage_30sale.Location = New System.Drawing.Point(4, 64)
        Me.TabPage_30sale.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_30sale.Name = "TabPage_30sale"
        Me.TabPage_30sale.Size = New System.Drawing.Size(1206, 377)
        Me.TabPage_30sale.TabIndex = 3
        Me.TabPage_30sale.Text = "30天热销"
        Me.TabPage_30sale.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel_30sale
        '
        Me.FlowLayoutPanel_30sale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel_30sale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_30sale.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel_30sale.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FlowLayoutPanel_30sale.Name = "FlowLayoutPanel_30sale"
        Me.FlowLayoutPanel_30sale.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.FlowLayoutPanel_30sale.Size = New System.Drawing.Size(1206, 377)
        Me.FlowLayoutPanel_30sale.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(336, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(866, 171)
        Me.Panel4.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.BtnP)
        Me.Panel5.Controls.Add(Me.BtnO)
        Me.Panel5.Controls.Add(Me.BtnI)
        Me.Panel5.Controls.Add(Me.BtnU)
        Me.Panel5.Controls.Add(Me.BtnY)
        Me.Panel5.Controls.Add(Me.BtnT)
        Me.Panel5.Controls.Add(Me.BtnR)
        Me.Panel5.Controls.Add(Me.BtnE)
        Me.Panel5.Controls.Add(Me.BtnW)
        Me.Panel5.Controls.Add(Me.BtnQ)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(532, 54)
        Me.Panel5.TabIndex = 88
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.BtnL)
        Me.Panel6.Controls.Add(Me.BtnK)
        Me.Panel6.Controls.Add(Me.BtnJ)
        Me.Panel6.Controls.Add(Me.BtnH)
        Me.Panel6.Controls.Add(Me.BtnG)
        Me.Panel6.Controls.Add(Me.BtnF)
        Me.Panel6.Controls.Add(Me.BtnD)
        Me.Panel6.Controls.Add(Me.BtnS)
        Me.Panel6.Controls.Add(Me.BtnA)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 54)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(532, 54)
        Me.Panel6.TabIndex = 89
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.BtnM)
        Me.Panel7.Controls.Add(Me.BtnN)
        Me.Panel7.Controls.Add(Me.BtnB)
        Me.Panel7.Controls.Add(Me.BtnV)
        Me.Panel7.Controls.Add(Me.BtnC)
        Me.Panel7.Controls.Add(Me.BtnX)
        Me.Panel7.Controls.Add(Me.BtnZ)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 108)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(532, 54)
        Me.Panel7.TabIndex = 90
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.FlowLayoutPanel_inputChar)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(532, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(334, 171)
        Me.Panel8.TabIndex = 91
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.NavajoWhite
        Me.Panel9.Controls.Add(Me.Panel7)
        Me.Panel9.Controls.Add(Me.Panel6)
        Me.Panel9.Controls.Add(Me.Panel5)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(532, 171)
        Me.Panel9.TabIndex = 92
        '
        'frmDOc_UserFind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1214, 593)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmDOc_UserFind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "顾客自助查询窗口"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip_sp.ResumeLayout(False)
        Me.Pan_find.ResumeLayout(False)
        Me.FlowLayoutPanel_inputChar.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ContextMenuStripTool.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage_find.ResumeLayout(False)
        Me.TabPage_new.ResumeLayout(False)
        Me.TabPage_7sale.ResumeLayout(False)
        Me.TabPage_30sale.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导出为mdb文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从mdb文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出为excel文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从excel文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 将当前选中行置为选取状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 取消当前选中行的选取状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 反向选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 复制品名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 选取所有行ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 复制条形码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 反向选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查看商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 取消所有选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 选取所有行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_sp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 取消所有行的选取ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导入导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 设置查询结果显示顺序ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 批量更改ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents 显示与商品发生过采购业务的供应商ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStripTool As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 打印标价签ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents txtpy As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtspmc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txttxm As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel_inputChar As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnQ As System.Windows.Forms.Button
    Friend WithEvents BtnW As System.Windows.Forms.Button
    Friend WithEvents BtnE As System.Windows.Forms.Button
    Friend WithEvents BtnR As System.Windows.Forms.Button
    Friend WithEvents BtnT As System.Windows.Forms.Button
    Friend WithEvents BtnY As System.Windows.Forms.Button
    Friend WithEvents BtnU As System.Windows.Forms.Button
    Friend WithEvents BtnI As System.Windows.Forms.Button
    Friend WithEvents BtnO As System.Windows.Forms.Button
    Friend WithEvents BtnP As System.Windows.Forms.Button
    Friend WithEvents BtnA As System.Windows.Forms.Button
    Friend WithEvents BtnS As System.Windows.Forms.Button
    Friend WithEvents BtnD As System.Windows.Forms.Button
    Friend WithEvents BtnF As System.Windows.Forms.Button
    Friend WithEvents BtnG As System.Windows.Forms.Button
    Friend WithEvents BtnH As System.Windows.Forms.Button
    Friend WithEvents BtnJ As System.Windows.Forms.Button
    Friend WithEvents BtnK As System.Windows.Forms.Button
    Friend WithEvents BtnL As System.Windows.Forms.Button
    Friend WithEvents BtnZ As System.Windows.Forms.Button
    Friend WithEvents BtnX As System.Windows.Forms.Button
    Friend WithEvents BtnC As System.Windows.Forms.Button
    Friend WithEvents BtnV As System.Windows.Forms.Button
    Friend WithEvents BtnB As System.Windows.Forms.Button
    Friend WithEvents BtnN As System.Windows.Forms.Button
    Friend WithEvents BtnM As System.Windows.Forms.Button
    Friend WithEvents BtnNum0 As System.Windows.Forms.Button
    Friend WithEvents BtnNum1 As System.Windows.Forms.Button
    Friend WithEvents BtnNum2 As System.Windows.Forms.Button
    Friend WithEvents BtnNum3 As System.Windows.Forms.Button
    Friend WithEvents BtnNum4 As System.Windows.Forms.Button
    Friend WithEvents BtnNum5 As System.Windows.Forms.Button
    Friend WithEvents BtnNum6 As System.Windows.Forms.Button
    Friend WithEvents BtnNum7 As System.Windows.Forms.Button
    Friend WithEvents BtnNum8 As System.Windows.Forms.Button
    Friend WithEvents BtnNum9 As System.Windows.Forms.Button
    Friend WithEvents BtnNumDot As System.Windows.Forms.Button
    Friend WithEvents btninput_del As System.Windows.Forms.Button
    Friend WithEvents btninput_cls As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents FlowLayoutPanel_find As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbdj As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblb As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbtxm As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbspmc As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbzz As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbbc As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbcbs As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_find As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_new As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_7sale As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_30sale As System.Windows.Forms.TabPage
    Friend WithEvents FlowLayoutPanel_new As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel_7sale As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel_30sale As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
End Class
