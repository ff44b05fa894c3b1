<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmjh_bh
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
        Me.LBhjsl = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.btnDelrow = New System.Windows.Forms.Button()
        Me.btnlooksp = New System.Windows.Forms.Button()
        Me.btncreat_th = New System.Windows.Forms.Button()
        Me.BtnCreatDJ = New System.Windows.Forms.Button()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.pan_maininfo = New System.Windows.Forms.Panel()
        Me.BtnLb_GEt = New System.Windows.Forms.Button()
        Me.CmbLb = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnreload = New System.Windows.Forms.Button()
        Me.txtkcsl = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chktjsj = New System.Windows.Forms.CheckBox()
        Me.cmbck = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DTPrq2 = New System.Windows.Forms.DateTimePicker()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btntj = New System.Windows.Forms.Button()
        Me.cmbglfs = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panmain = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btndjskcs = New System.Windows.Forms.Button()
        Me.btndjsxss = New System.Windows.Forms.Button()
        Me.btndjsjhs = New System.Windows.Forms.Button()
        Me.btnchgdhs = New System.Windows.Forms.Button()
        Me.BtnSelect_Gys = New System.Windows.Forms.Button()
        Me.btnsetgys_jh_history_all = New System.Windows.Forms.Button()
        Me.btnsetgys_jh_history_last = New System.Windows.Forms.Button()
        Me.Pangys = New System.Windows.Forms.Panel()
        Me.Uc_Gys1 = New WindowsApplication1.Uc_Gys()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.pan_maininfo.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Pangys.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBhjsl
        '
        Me.LBhjsl.AutoSize = True
        Me.LBhjsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBhjsl.Location = New System.Drawing.Point(652, 16)
        Me.LBhjsl.Name = "LBhjsl"
        Me.LBhjsl.Size = New System.Drawing.Size(33, 12)
        Me.LBhjsl.TabIndex = 673
        Me.LBhjsl.Text = "0.00"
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
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 199)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(1036, 288)
        Me.DGV.TabIndex = 32
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(562, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 672
        Me.Label13.Text = "单据数量合计:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.LBhjsl)
        Me.Panel2.Controls.Add(Me.btnDelrow)
        Me.Panel2.Controls.Add(Me.btnlooksp)
        Me.Panel2.Controls.Add(Me.btncreat_th)
        Me.Panel2.Controls.Add(Me.BtnCreatDJ)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(843, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(439, 5)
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
        Me.BtnPrn.Location = New System.Drawing.Point(352, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 4
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'btnDelrow
        '
        Me.btnDelrow.AutoSize = True
        Me.btnDelrow.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnDelrow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelrow.Location = New System.Drawing.Point(277, 5)
        Me.btnDelrow.Name = "btnDelrow"
        Me.btnDelrow.Size = New System.Drawing.Size(75, 30)
        Me.btnDelrow.TabIndex = 3
        Me.btnDelrow.Text = "删除行"
        Me.btnDelrow.UseVisualStyleBackColor = True
        '
        'btnlooksp
        '
        Me.btnlooksp.AutoSize = True
        Me.btnlooksp.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnlooksp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnlooksp.Location = New System.Drawing.Point(202, 5)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(75, 30)
        Me.btnlooksp.TabIndex = 2
        Me.btnlooksp.Text = "&L 查看商品"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'btncreat_th
        '
        Me.btncreat_th.AutoSize = True
        Me.btncreat_th.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btncreat_th.Dock = System.Windows.Forms.DockStyle.Left
        Me.btncreat_th.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncreat_th.Location = New System.Drawing.Point(103, 5)
        Me.btncreat_th.Name = "btncreat_th"
        Me.btncreat_th.Size = New System.Drawing.Size(99, 30)
        Me.btncreat_th.TabIndex = 1
        Me.btncreat_th.Text = "生成采购退货单"
        Me.btncreat_th.UseVisualStyleBackColor = False
        '
        'BtnCreatDJ
        '
        Me.BtnCreatDJ.AutoSize = True
        Me.BtnCreatDJ.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnCreatDJ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCreatDJ.Location = New System.Drawing.Point(4, 5)
        Me.BtnCreatDJ.Name = "BtnCreatDJ"
        Me.BtnCreatDJ.Size = New System.Drawing.Size(99, 30)
        Me.BtnCreatDJ.TabIndex = 0
        Me.BtnCreatDJ.Text = "生成采购进货单"
        Me.BtnCreatDJ.UseVisualStyleBackColor = True
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 40)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(1036, 44)
        Me.Pan_btn.TabIndex = 34
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品补货"
        '
        'pan_maininfo
        '
        Me.pan_maininfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pan_maininfo.Controls.Add(Me.BtnLb_GEt)
        Me.pan_maininfo.Controls.Add(Me.CmbLb)
        Me.pan_maininfo.Controls.Add(Me.Label2)
        Me.pan_maininfo.Controls.Add(Me.btnreload)
        Me.pan_maininfo.Controls.Add(Me.txtkcsl)
        Me.pan_maininfo.Controls.Add(Me.Label10)
        Me.pan_maininfo.Controls.Add(Me.chktjsj)
        Me.pan_maininfo.Controls.Add(Me.cmbck)
        Me.pan_maininfo.Controls.Add(Me.Label15)
        Me.pan_maininfo.Controls.Add(Me.DTPrq2)
        Me.pan_maininfo.Controls.Add(Me.DTPrq1)
        Me.pan_maininfo.Controls.Add(Me.Label8)
        Me.pan_maininfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pan_maininfo.Location = New System.Drawing.Point(0, 133)
        Me.pan_maininfo.Name = "pan_maininfo"
        Me.pan_maininfo.Size = New System.Drawing.Size(1036, 66)
        Me.pan_maininfo.TabIndex = 31
        '
        'BtnLb_GEt
        '
        Me.BtnLb_GEt.Image = My.Resources.Resources.放大镜
        Me.BtnLb_GEt.Location = New System.Drawing.Point(651, 8)
        Me.BtnLb_GEt.Name = "BtnLb_GEt"
        Me.BtnLb_GEt.Size = New System.Drawing.Size(27, 21)
        Me.BtnLb_GEt.TabIndex = 3
        Me.BtnLb_GEt.UseVisualStyleBackColor = True
        '
        'CmbLb
        '
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(539, 9)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(111, 20)
        Me.CmbLb.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(499, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 733
        Me.Label2.Text = "类别:"
        '
        'btnreload
        '
        Me.btnreload.AutoSize = True
        Me.btnreload.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnreload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnreload.Location = New System.Drawing.Point(686, 9)
        Me.btnreload.Name = "btnreload"
        Me.btnreload.Size = New System.Drawing.Size(167, 50)
        Me.btnreload.TabIndex = 6
        Me.btnreload.Text = "刷新库存及进销数量"
        Me.btnreload.UseVisualStyleBackColor = True
        Me.btnreload.Visible = False
        '
        'txtkcsl
        '
        Me.txtkcsl.Location = New System.Drawing.Point(421, 8)
        Me.txtkcsl.Margin = New System.Windows.Forms.Padding(2)
        Me.txtkcsl.Name = "txtkcsl"
        Me.txtkcsl.Size = New System.Drawing.Size(60, 21)
        Me.txtkcsl.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(333, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 12)
        Me.Label10.TabIndex = 730
        Me.Label10.Text = "库存小于等于:"
        '
        'chktjsj
        '
        Me.chktjsj.AutoSize = True
        Me.chktjsj.Checked = True
        Me.chktjsj.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chktjsj.Location = New System.Drawing.Point(39, 40)
        Me.chktjsj.Margin = New System.Windows.Forms.Padding(2)
        Me.chktjsj.Name = "chktjsj"
        Me.chktjsj.Size = New System.Drawing.Size(102, 16)
        Me.chktjsj.TabIndex = 4
        Me.chktjsj.Text = "统计进销时间:"
        Me.chktjsj.UseVisualStyleBackColor = True
        '
        'cmbck
        '
        Me.cmbck.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbck.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbck.FormattingEnabled = True
        Me.cmbck.Location = New System.Drawing.Point(146, 9)
        Me.cmbck.Name = "cmbck"
        Me.cmbck.Size = New System.Drawing.Size(154, 20)
        Me.cmbck.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(131, 12)
        Me.Label15.TabIndex = 726
        Me.Label15.Text = "统计库存与销售的仓库:"
        '
        'DTPrq2
        '
        Me.DTPrq2.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq2.Location = New System.Drawing.Point(327, 37)
        Me.DTPrq2.Name = "DTPrq2"
        Me.DTPrq2.Size = New System.Drawing.Size(153, 21)
        Me.DTPrq2.TabIndex = 5
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(147, 37)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(153, 21)
        Me.DTPrq1.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(305, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 725
        Me.Label8.Text = "到"
        '
        'btntj
        '
        Me.btntj.AutoSize = True
        Me.btntj.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btntj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntj.Location = New System.Drawing.Point(686, 3)
        Me.btntj.Name = "btntj"
        Me.btntj.Size = New System.Drawing.Size(167, 42)
        Me.btntj.TabIndex = 2
        Me.btntj.Text = "&T 统计商品"
        Me.btntj.UseVisualStyleBackColor = True
        '
        'cmbglfs
        '
        Me.cmbglfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbglfs.FormattingEnabled = True
        Me.cmbglfs.Location = New System.Drawing.Point(506, 18)
        Me.cmbglfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbglfs.Name = "cmbglfs"
        Me.cmbglfs.Size = New System.Drawing.Size(172, 20)
        Me.cmbglfs.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(355, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(143, 12)
        Me.Label6.TabIndex = 727
        Me.Label6.Text = "供货商与商品的关联方式:"
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(1036, 40)
        Me.Panmain.TabIndex = 33
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Panel1.Controls.Add(Me.btndjskcs)
        Me.Panel1.Controls.Add(Me.btndjsxss)
        Me.Panel1.Controls.Add(Me.btndjsjhs)
        Me.Panel1.Controls.Add(Me.btnchgdhs)
        Me.Panel1.Controls.Add(Me.BtnSelect_Gys)
        Me.Panel1.Controls.Add(Me.btnsetgys_jh_history_all)
        Me.Panel1.Controls.Add(Me.btnsetgys_jh_history_last)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 487)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(1036, 49)
        Me.Panel1.TabIndex = 35
        '
        'btndjskcs
        '
        Me.btndjskcs.AutoSize = True
        Me.btndjskcs.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndjskcs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndjskcs.Location = New System.Drawing.Point(845, 2)
        Me.btndjskcs.Name = "btndjskcs"
        Me.btndjskcs.Size = New System.Drawing.Size(99, 45)
        Me.btndjskcs.TabIndex = 6
        Me.btndjskcs.Text = "单据数=库存数"
        Me.btndjskcs.UseVisualStyleBackColor = True
        '
        'btndjsxss
        '
        Me.btndjsxss.AutoSize = True
        Me.btndjsxss.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndjsxss.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndjsxss.Location = New System.Drawing.Point(746, 2)
        Me.btndjsxss.Name = "btndjsxss"
        Me.btndjsxss.Size = New System.Drawing.Size(99, 45)
        Me.btndjsxss.TabIndex = 5
        Me.btndjsxss.Text = "单据数=销售数"
        Me.btndjsxss.UseVisualStyleBackColor = True
        '
        'btndjsjhs
        '
        Me.btndjsjhs.AutoSize = True
        Me.btndjsjhs.Dock = System.Windows.Forms.DockStyle.Left
        Me.btndjsjhs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndjsjhs.Location = New System.Drawing.Point(647, 2)
        Me.btndjsjhs.Name = "btndjsjhs"
        Me.btndjsjhs.Size = New System.Drawing.Size(99, 45)
        Me.btndjsjhs.TabIndex = 4
        Me.btndjsjhs.Text = "单据数=进货数"
        Me.btndjsjhs.UseVisualStyleBackColor = True
        '
        'btnchgdhs
        '
        Me.btnchgdhs.AutoSize = True
        Me.btnchgdhs.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnchgdhs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnchgdhs.Location = New System.Drawing.Point(542, 2)
        Me.btnchgdhs.Name = "btnchgdhs"
        Me.btnchgdhs.Size = New System.Drawing.Size(105, 45)
        Me.btnchgdhs.TabIndex = 3
        Me.btnchgdhs.Text = "批量调整单据数"
        Me.btnchgdhs.UseVisualStyleBackColor = True
        '
        'BtnSelect_Gys
        '
        Me.BtnSelect_Gys.AutoSize = True
        Me.BtnSelect_Gys.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSelect_Gys.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_Gys.Location = New System.Drawing.Point(404, 2)
        Me.BtnSelect_Gys.Name = "BtnSelect_Gys"
        Me.BtnSelect_Gys.Size = New System.Drawing.Size(138, 45)
        Me.BtnSelect_Gys.TabIndex = 2
        Me.BtnSelect_Gys.Text = "手动批量选择供应商"
        Me.BtnSelect_Gys.UseVisualStyleBackColor = True
        '
        'btnsetgys_jh_history_all
        '
        Me.btnsetgys_jh_history_all.AutoSize = True
        Me.btnsetgys_jh_history_all.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsetgys_jh_history_all.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsetgys_jh_history_all.Location = New System.Drawing.Point(186, 2)
        Me.btnsetgys_jh_history_all.Name = "btnsetgys_jh_history_all"
        Me.btnsetgys_jh_history_all.Size = New System.Drawing.Size(218, 45)
        Me.btnsetgys_jh_history_all.TabIndex = 1
        Me.btnsetgys_jh_history_all.Text = "供应商=与商品发生过的所有供应商"
        Me.btnsetgys_jh_history_all.UseVisualStyleBackColor = True
        '
        'btnsetgys_jh_history_last
        '
        Me.btnsetgys_jh_history_last.AutoSize = True
        Me.btnsetgys_jh_history_last.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsetgys_jh_history_last.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsetgys_jh_history_last.Location = New System.Drawing.Point(2, 2)
        Me.btnsetgys_jh_history_last.Name = "btnsetgys_jh_history_last"
        Me.btnsetgys_jh_history_last.Size = New System.Drawing.Size(184, 45)
        Me.btnsetgys_jh_history_last.TabIndex = 0
        Me.btnsetgys_jh_history_last.Text = "供应商=最后一次进货的供应商"
        Me.btnsetgys_jh_history_last.UseVisualStyleBackColor = True
        '
        'Pangys
        '
        Me.Pangys.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pangys.Controls.Add(Me.cmbglfs)
        Me.Pangys.Controls.Add(Me.Label6)
        Me.Pangys.Controls.Add(Me.btntj)
        Me.Pangys.Controls.Add(Me.Uc_Gys1)
        Me.Pangys.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pangys.Location = New System.Drawing.Point(0, 84)
        Me.Pangys.Margin = New System.Windows.Forms.Padding(2)
        Me.Pangys.Name = "Pangys"
        Me.Pangys.Size = New System.Drawing.Size(1036, 49)
        Me.Pangys.TabIndex = 731
        '
        'Uc_Gys1
        '
        Me.Uc_Gys1.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Gys1.Location = New System.Drawing.Point(64, 16)
        Me.Uc_Gys1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_Gys1.Name = "Uc_Gys1"
        Me.Uc_Gys1.Size = New System.Drawing.Size(261, 26)
        Me.Uc_Gys1.TabIndex = 0
        '
        'frmjh_bh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 536)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.pan_maininfo)
        Me.Controls.Add(Me.Pangys)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panmain)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmjh_bh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品补货"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.pan_maininfo.ResumeLayout(False)
        Me.pan_maininfo.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pangys.ResumeLayout(False)
        Me.Pangys.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBhjsl As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents btnDelrow As System.Windows.Forms.Button
    Friend WithEvents btnlooksp As System.Windows.Forms.Button
    Friend WithEvents btncreat_th As System.Windows.Forms.Button
    Friend WithEvents BtnCreatDJ As System.Windows.Forms.Button
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents pan_maininfo As System.Windows.Forms.Panel
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents Uc_Gys1 As WindowsApplication1.Uc_Gys
    Friend WithEvents chktjsj As System.Windows.Forms.CheckBox
    Friend WithEvents cmbglfs As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbck As System.Windows.Forms.ComboBox
    Friend WithEvents DTPrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btntj As System.Windows.Forms.Button
    Friend WithEvents txtkcsl As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnSelect_Gys As System.Windows.Forms.Button
    Friend WithEvents Pangys As System.Windows.Forms.Panel
    Friend WithEvents btnreload As System.Windows.Forms.Button
    Friend WithEvents btnsetgys_jh_history_last As System.Windows.Forms.Button
    Friend WithEvents btnchgdhs As System.Windows.Forms.Button
    Friend WithEvents btnsetgys_jh_history_all As System.Windows.Forms.Button
    Friend WithEvents BtnLb_GEt As System.Windows.Forms.Button
    Friend WithEvents CmbLb As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btndjsxss As System.Windows.Forms.Button
    Friend WithEvents btndjsjhs As System.Windows.Forms.Button
    Friend WithEvents btndjskcs As System.Windows.Forms.Button
End Class
