<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmset))
        Me.panitem = New System.Windows.Forms.Panel
        Me.btnexit = New System.Windows.Forms.Button
        Me.btnsql = New System.Windows.Forms.Button
        Me.btnsp_auto_creat_spbh = New System.Windows.Forms.Button
        Me.BtnOfflineSale = New System.Windows.Forms.Button
        Me.btnzfbpay = New System.Windows.Forms.Button
        Me.btnwxpay = New System.Windows.Forms.Button
        Me.btnsendesms = New System.Windows.Forms.Button
        Me.btnscreen2 = New System.Windows.Forms.Button
        Me.btnwjsb = New System.Windows.Forms.Button
        Me.btndb = New System.Windows.Forms.Button
        Me.btnhy = New System.Windows.Forms.Button
        Me.btndjbh = New System.Windows.Forms.Button
        Me.btnqtyw = New System.Windows.Forms.Button
        Me.btnls = New System.Windows.Forms.Button
        Me.btnSet_Sp_Find = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.panset = New System.Windows.Forms.Panel
        Me.btnzzsy = New System.Windows.Forms.Button
        Me.panitem.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'panitem
        '
        Me.panitem.Controls.Add(Me.btnexit)
        Me.panitem.Controls.Add(Me.btnsql)
        Me.panitem.Controls.Add(Me.btnzzsy)
        Me.panitem.Controls.Add(Me.btnsp_auto_creat_spbh)
        Me.panitem.Controls.Add(Me.BtnOfflineSale)
        Me.panitem.Controls.Add(Me.btnzfbpay)
        Me.panitem.Controls.Add(Me.btnwxpay)
        Me.panitem.Controls.Add(Me.btnsendesms)
        Me.panitem.Controls.Add(Me.btnscreen2)
        Me.panitem.Controls.Add(Me.btnwjsb)
        Me.panitem.Controls.Add(Me.btndb)
        Me.panitem.Controls.Add(Me.btnhy)
        Me.panitem.Controls.Add(Me.btndjbh)
        Me.panitem.Controls.Add(Me.btnqtyw)
        Me.panitem.Controls.Add(Me.btnls)
        Me.panitem.Controls.Add(Me.btnSet_Sp_Find)
        Me.panitem.Controls.Add(Me.Panel3)
        Me.panitem.Dock = System.Windows.Forms.DockStyle.Left
        Me.panitem.Location = New System.Drawing.Point(0, 0)
        Me.panitem.Margin = New System.Windows.Forms.Padding(2)
        Me.panitem.Name = "panitem"
        Me.panitem.Size = New System.Drawing.Size(206, 561)
        Me.panitem.TabIndex = 0
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.Transparent
        Me.btnexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnexit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnexit.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnexit.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnexit.FlatAppearance.BorderSize = 0
        Me.btnexit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnexit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnexit.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnexit.Location = New System.Drawing.Point(0, 485)
        Me.btnexit.Margin = New System.Windows.Forms.Padding(0)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnexit.Size = New System.Drawing.Size(206, 29)
        Me.btnexit.TabIndex = 13
        Me.btnexit.Text = "退出"
        Me.btnexit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'btnsql
        '
        Me.btnsql.BackColor = System.Drawing.Color.Transparent
        Me.btnsql.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsql.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsql.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnsql.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnsql.FlatAppearance.BorderSize = 0
        Me.btnsql.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsql.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnsql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsql.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsql.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnsql.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsql.Location = New System.Drawing.Point(0, 456)
        Me.btnsql.Margin = New System.Windows.Forms.Padding(0)
        Me.btnsql.Name = "btnsql"
        Me.btnsql.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnsql.Size = New System.Drawing.Size(206, 29)
        Me.btnsql.TabIndex = 12
        Me.btnsql.Text = "特殊功能"
        Me.btnsql.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsql.UseVisualStyleBackColor = False
        '
        'btnsp_auto_creat_spbh
        '
        Me.btnsp_auto_creat_spbh.BackColor = System.Drawing.Color.Transparent
        Me.btnsp_auto_creat_spbh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsp_auto_creat_spbh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsp_auto_creat_spbh.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnsp_auto_creat_spbh.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnsp_auto_creat_spbh.FlatAppearance.BorderSize = 0
        Me.btnsp_auto_creat_spbh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsp_auto_creat_spbh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnsp_auto_creat_spbh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsp_auto_creat_spbh.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsp_auto_creat_spbh.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnsp_auto_creat_spbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsp_auto_creat_spbh.Location = New System.Drawing.Point(0, 398)
        Me.btnsp_auto_creat_spbh.Margin = New System.Windows.Forms.Padding(0)
        Me.btnsp_auto_creat_spbh.Name = "btnsp_auto_creat_spbh"
        Me.btnsp_auto_creat_spbh.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnsp_auto_creat_spbh.Size = New System.Drawing.Size(206, 29)
        Me.btnsp_auto_creat_spbh.TabIndex = 14
        Me.btnsp_auto_creat_spbh.Text = "商品：编码自动生成"
        Me.btnsp_auto_creat_spbh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsp_auto_creat_spbh.UseVisualStyleBackColor = False
        '
        'BtnOfflineSale
        '
        Me.BtnOfflineSale.BackColor = System.Drawing.Color.Transparent
        Me.BtnOfflineSale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnOfflineSale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOfflineSale.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnOfflineSale.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.BtnOfflineSale.FlatAppearance.BorderSize = 0
        Me.BtnOfflineSale.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnOfflineSale.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnOfflineSale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOfflineSale.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnOfflineSale.ForeColor = System.Drawing.SystemColors.Highlight
        Me.BtnOfflineSale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOfflineSale.Location = New System.Drawing.Point(0, 369)
        Me.BtnOfflineSale.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnOfflineSale.Name = "BtnOfflineSale"
        Me.BtnOfflineSale.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.BtnOfflineSale.Size = New System.Drawing.Size(206, 29)
        Me.BtnOfflineSale.TabIndex = 11
        Me.BtnOfflineSale.Text = "断网销售"
        Me.BtnOfflineSale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOfflineSale.UseVisualStyleBackColor = False
        '
        'btnzfbpay
        '
        Me.btnzfbpay.BackColor = System.Drawing.Color.Transparent
        Me.btnzfbpay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnzfbpay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnzfbpay.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnzfbpay.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnzfbpay.FlatAppearance.BorderSize = 0
        Me.btnzfbpay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnzfbpay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnzfbpay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnzfbpay.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnzfbpay.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnzfbpay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnzfbpay.Location = New System.Drawing.Point(0, 340)
        Me.btnzfbpay.Margin = New System.Windows.Forms.Padding(0)
        Me.btnzfbpay.Name = "btnzfbpay"
        Me.btnzfbpay.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnzfbpay.Size = New System.Drawing.Size(206, 29)
        Me.btnzfbpay.TabIndex = 10
        Me.btnzfbpay.Text = "支付宝支付"
        Me.btnzfbpay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnzfbpay.UseVisualStyleBackColor = False
        '
        'btnwxpay
        '
        Me.btnwxpay.BackColor = System.Drawing.Color.Transparent
        Me.btnwxpay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnwxpay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnwxpay.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnwxpay.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnwxpay.FlatAppearance.BorderSize = 0
        Me.btnwxpay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnwxpay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnwxpay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnwxpay.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnwxpay.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnwxpay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnwxpay.Location = New System.Drawing.Point(0, 311)
        Me.btnwxpay.Margin = New System.Windows.Forms.Padding(0)
        Me.btnwxpay.Name = "btnwxpay"
        Me.btnwxpay.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnwxpay.Size = New System.Drawing.Size(206, 29)
        Me.btnwxpay.TabIndex = 9
        Me.btnwxpay.Text = "微信支付、微信会员、卡券"
        Me.btnwxpay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnwxpay.UseVisualStyleBackColor = False
        '
        'btnsendesms
        '
        Me.btnsendesms.BackColor = System.Drawing.Color.Transparent
        Me.btnsendesms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsendesms.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsendesms.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnsendesms.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnsendesms.FlatAppearance.BorderSize = 0
        Me.btnsendesms.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsendesms.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnsendesms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsendesms.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsendesms.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnsendesms.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsendesms.Location = New System.Drawing.Point(0, 282)
        Me.btnsendesms.Margin = New System.Windows.Forms.Padding(0)
        Me.btnsendesms.Name = "btnsendesms"
        Me.btnsendesms.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnsendesms.Size = New System.Drawing.Size(206, 29)
        Me.btnsendesms.TabIndex = 8
        Me.btnsendesms.Text = "短信发送"
        Me.btnsendesms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsendesms.UseVisualStyleBackColor = False
        '
        'btnscreen2
        '
        Me.btnscreen2.BackColor = System.Drawing.Color.Transparent
        Me.btnscreen2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnscreen2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnscreen2.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnscreen2.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnscreen2.FlatAppearance.BorderSize = 0
        Me.btnscreen2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnscreen2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnscreen2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnscreen2.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnscreen2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnscreen2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnscreen2.Location = New System.Drawing.Point(0, 253)
        Me.btnscreen2.Margin = New System.Windows.Forms.Padding(0)
        Me.btnscreen2.Name = "btnscreen2"
        Me.btnscreen2.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnscreen2.Size = New System.Drawing.Size(206, 29)
        Me.btnscreen2.TabIndex = 7
        Me.btnscreen2.Text = "双屏收银机--副屏设置"
        Me.btnscreen2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnscreen2.UseVisualStyleBackColor = False
        '
        'btnwjsb
        '
        Me.btnwjsb.BackColor = System.Drawing.Color.Transparent
        Me.btnwjsb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnwjsb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnwjsb.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnwjsb.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnwjsb.FlatAppearance.BorderSize = 0
        Me.btnwjsb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnwjsb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnwjsb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnwjsb.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnwjsb.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnwjsb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnwjsb.Location = New System.Drawing.Point(0, 224)
        Me.btnwjsb.Margin = New System.Windows.Forms.Padding(0)
        Me.btnwjsb.Name = "btnwjsb"
        Me.btnwjsb.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnwjsb.Size = New System.Drawing.Size(206, 29)
        Me.btnwjsb.TabIndex = 6
        Me.btnwjsb.Text = "零售外接设备的设置"
        Me.btnwjsb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnwjsb.UseVisualStyleBackColor = False
        '
        'btndb
        '
        Me.btndb.BackColor = System.Drawing.Color.Transparent
        Me.btndb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btndb.Dock = System.Windows.Forms.DockStyle.Top
        Me.btndb.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btndb.FlatAppearance.BorderSize = 0
        Me.btndb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btndb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btndb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndb.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndb.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btndb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndb.Location = New System.Drawing.Point(0, 195)
        Me.btndb.Margin = New System.Windows.Forms.Padding(0)
        Me.btndb.Name = "btndb"
        Me.btndb.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btndb.Size = New System.Drawing.Size(206, 29)
        Me.btndb.TabIndex = 5
        Me.btndb.Text = "数据库设置"
        Me.btndb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndb.UseVisualStyleBackColor = False
        '
        'btnhy
        '
        Me.btnhy.BackColor = System.Drawing.Color.Transparent
        Me.btnhy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnhy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnhy.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnhy.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnhy.FlatAppearance.BorderSize = 0
        Me.btnhy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnhy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnhy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnhy.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhy.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnhy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhy.Location = New System.Drawing.Point(0, 166)
        Me.btnhy.Margin = New System.Windows.Forms.Padding(0)
        Me.btnhy.Name = "btnhy"
        Me.btnhy.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnhy.Size = New System.Drawing.Size(206, 29)
        Me.btnhy.TabIndex = 4
        Me.btnhy.Text = "会员设置"
        Me.btnhy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnhy.UseVisualStyleBackColor = False
        '
        'btndjbh
        '
        Me.btndjbh.BackColor = System.Drawing.Color.Transparent
        Me.btndjbh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndjbh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btndjbh.Dock = System.Windows.Forms.DockStyle.Top
        Me.btndjbh.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btndjbh.FlatAppearance.BorderSize = 0
        Me.btndjbh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btndjbh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btndjbh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndjbh.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndjbh.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btndjbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndjbh.Location = New System.Drawing.Point(0, 137)
        Me.btndjbh.Margin = New System.Windows.Forms.Padding(0)
        Me.btndjbh.Name = "btndjbh"
        Me.btndjbh.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btndjbh.Size = New System.Drawing.Size(206, 29)
        Me.btndjbh.TabIndex = 3
        Me.btndjbh.Text = "单据编号"
        Me.btndjbh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndjbh.UseVisualStyleBackColor = False
        '
        'btnqtyw
        '
        Me.btnqtyw.BackColor = System.Drawing.Color.Transparent
        Me.btnqtyw.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnqtyw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnqtyw.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnqtyw.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnqtyw.FlatAppearance.BorderSize = 0
        Me.btnqtyw.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnqtyw.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnqtyw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnqtyw.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnqtyw.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnqtyw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnqtyw.Location = New System.Drawing.Point(0, 108)
        Me.btnqtyw.Margin = New System.Windows.Forms.Padding(0)
        Me.btnqtyw.Name = "btnqtyw"
        Me.btnqtyw.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnqtyw.Size = New System.Drawing.Size(206, 29)
        Me.btnqtyw.TabIndex = 2
        Me.btnqtyw.Text = "其它业务"
        Me.btnqtyw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnqtyw.UseVisualStyleBackColor = False
        '
        'btnls
        '
        Me.btnls.BackColor = System.Drawing.Color.Transparent
        Me.btnls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnls.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnls.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnls.FlatAppearance.BorderSize = 0
        Me.btnls.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnls.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnls.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnls.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnls.Location = New System.Drawing.Point(0, 79)
        Me.btnls.Margin = New System.Windows.Forms.Padding(0)
        Me.btnls.Name = "btnls"
        Me.btnls.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnls.Size = New System.Drawing.Size(206, 29)
        Me.btnls.TabIndex = 1
        Me.btnls.Text = "零售参数设置"
        Me.btnls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnls.UseVisualStyleBackColor = False
        '
        'btnSet_Sp_Find
        '
        Me.btnSet_Sp_Find.BackColor = System.Drawing.Color.Transparent
        Me.btnSet_Sp_Find.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSet_Sp_Find.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSet_Sp_Find.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSet_Sp_Find.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnSet_Sp_Find.FlatAppearance.BorderSize = 0
        Me.btnSet_Sp_Find.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSet_Sp_Find.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSet_Sp_Find.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSet_Sp_Find.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSet_Sp_Find.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnSet_Sp_Find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSet_Sp_Find.Location = New System.Drawing.Point(0, 50)
        Me.btnSet_Sp_Find.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSet_Sp_Find.Name = "btnSet_Sp_Find"
        Me.btnSet_Sp_Find.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnSet_Sp_Find.Size = New System.Drawing.Size(206, 29)
        Me.btnSet_Sp_Find.TabIndex = 0
        Me.btnSet_Sp_Find.Text = "商品筛选条件"
        Me.btnSet_Sp_Find.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSet_Sp_Find.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(206, 50)
        Me.Panel3.TabIndex = 11
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel1.Location = New System.Drawing.Point(15, 42)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(176, 1)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(128, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "项 目"
        '
        'panset
        '
        Me.panset.AutoScroll = True
        Me.panset.BackColor = System.Drawing.Color.White
        Me.panset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panset.Location = New System.Drawing.Point(206, 0)
        Me.panset.Margin = New System.Windows.Forms.Padding(2)
        Me.panset.Name = "panset"
        Me.panset.Size = New System.Drawing.Size(536, 561)
        Me.panset.TabIndex = 1
        '
        'btnzzsy
        '
        Me.btnzzsy.BackColor = System.Drawing.Color.Transparent
        Me.btnzzsy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnzzsy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnzzsy.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnzzsy.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnzzsy.FlatAppearance.BorderSize = 0
        Me.btnzzsy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnzzsy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnzzsy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnzzsy.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnzzsy.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnzzsy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnzzsy.Location = New System.Drawing.Point(0, 427)
        Me.btnzzsy.Margin = New System.Windows.Forms.Padding(0)
        Me.btnzzsy.Name = "btnzzsy"
        Me.btnzzsy.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnzzsy.Size = New System.Drawing.Size(206, 29)
        Me.btnzzsy.TabIndex = 15
        Me.btnzzsy.Text = "自助收银设置"
        Me.btnzzsy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnzzsy.UseVisualStyleBackColor = False
        '
        'frmset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 561)
        Me.Controls.Add(Me.panset)
        Me.Controls.Add(Me.panitem)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmset"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "系统设置"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panitem.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panitem As System.Windows.Forms.Panel
    Friend WithEvents panset As System.Windows.Forms.Panel
    Friend WithEvents btnqtyw As System.Windows.Forms.Button
    Friend WithEvents btnls As System.Windows.Forms.Button
    Friend WithEvents btnwjsb As System.Windows.Forms.Button
    Friend WithEvents btndb As System.Windows.Forms.Button
    Friend WithEvents btnSet_Sp_Find As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnhy As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents btnsql As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btndjbh As System.Windows.Forms.Button
    Friend WithEvents BtnOfflineSale As System.Windows.Forms.Button
    Friend WithEvents btnsendesms As System.Windows.Forms.Button
    Friend WithEvents btnwxpay As System.Windows.Forms.Button
    Friend WithEvents btnzfbpay As System.Windows.Forms.Button
    Friend WithEvents btnscreen2 As System.Windows.Forms.Button
    Friend WithEvents btnsp_auto_creat_spbh As System.Windows.Forms.Button
    Friend WithEvents btnzzsy As System.Windows.Forms.Button
End Class
