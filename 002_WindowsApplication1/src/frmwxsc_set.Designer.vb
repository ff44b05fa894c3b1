<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmwxsc_set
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
        Me.btnexit = New System.Windows.Forms.Button()
        Me.panitem = New System.Windows.Forms.Panel()
        Me.btnhelp = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btntalk = New System.Windows.Forms.Button()
        Me.btnmsgcent = New System.Windows.Forms.Button()
        Me.btndd = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnkhpj = New System.Windows.Forms.Button()
        Me.btnkhfk = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnhy_login_sale_qk = New System.Windows.Forms.Button()
        Me.btnkhvisit = New System.Windows.Forms.Button()
        Me.btnspfollow = New System.Windows.Forms.Button()
        Me.btnsearchwords_hot = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnenterhd_day = New System.Windows.Forms.Button()
        Me.btnenterhd_first = New System.Windows.Forms.Button()
        Me.btndjj_ljhd = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnpt = New System.Windows.Forms.Button()
        Me.btnsp_group = New System.Windows.Forms.Button()
        Me.btnonline_sale_sp = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnsend_gs = New System.Windows.Forms.Button()
        Me.btnzt_address = New System.Windows.Forms.Button()
        Me.btnpay = New System.Windows.Forms.Button()
        Me.btnSet = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panset = New System.Windows.Forms.Panel()
        Me.btnsdgl = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.panitem.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnexit.Location = New System.Drawing.Point(0, 666)
        Me.btnexit.Margin = New System.Windows.Forms.Padding(0)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnexit.Size = New System.Drawing.Size(206, 29)
        Me.btnexit.TabIndex = 15
        Me.btnexit.Text = "退出"
        Me.btnexit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'panitem
        '
        Me.panitem.Controls.Add(Me.btnexit)
        Me.panitem.Controls.Add(Me.btnhelp)
        Me.panitem.Controls.Add(Me.Panel6)
        Me.panitem.Controls.Add(Me.btnsdgl)
        Me.panitem.Controls.Add(Me.Panel9)
        Me.panitem.Controls.Add(Me.btntalk)
        Me.panitem.Controls.Add(Me.btnmsgcent)
        Me.panitem.Controls.Add(Me.btndd)
        Me.panitem.Controls.Add(Me.Panel8)
        Me.panitem.Controls.Add(Me.btnkhpj)
        Me.panitem.Controls.Add(Me.btnkhfk)
        Me.panitem.Controls.Add(Me.Panel7)
        Me.panitem.Controls.Add(Me.btnhy_login_sale_qk)
        Me.panitem.Controls.Add(Me.btnkhvisit)
        Me.panitem.Controls.Add(Me.btnspfollow)
        Me.panitem.Controls.Add(Me.btnsearchwords_hot)
        Me.panitem.Controls.Add(Me.Panel5)
        Me.panitem.Controls.Add(Me.btnenterhd_day)
        Me.panitem.Controls.Add(Me.btnenterhd_first)
        Me.panitem.Controls.Add(Me.btndjj_ljhd)
        Me.panitem.Controls.Add(Me.Panel4)
        Me.panitem.Controls.Add(Me.btnpt)
        Me.panitem.Controls.Add(Me.btnsp_group)
        Me.panitem.Controls.Add(Me.btnonline_sale_sp)
        Me.panitem.Controls.Add(Me.Panel2)
        Me.panitem.Controls.Add(Me.btnsend_gs)
        Me.panitem.Controls.Add(Me.btnzt_address)
        Me.panitem.Controls.Add(Me.btnpay)
        Me.panitem.Controls.Add(Me.btnSet)
        Me.panitem.Controls.Add(Me.Panel3)
        Me.panitem.Dock = System.Windows.Forms.DockStyle.Left
        Me.panitem.Location = New System.Drawing.Point(0, 0)
        Me.panitem.Margin = New System.Windows.Forms.Padding(2)
        Me.panitem.Name = "panitem"
        Me.panitem.Size = New System.Drawing.Size(206, 715)
        Me.panitem.TabIndex = 2
        '
        'btnhelp
        '
        Me.btnhelp.BackColor = System.Drawing.Color.Transparent
        Me.btnhelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnhelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnhelp.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnhelp.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnhelp.FlatAppearance.BorderSize = 0
        Me.btnhelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnhelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnhelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnhelp.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhelp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnhelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhelp.Location = New System.Drawing.Point(0, 637)
        Me.btnhelp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnhelp.Name = "btnhelp"
        Me.btnhelp.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnhelp.Size = New System.Drawing.Size(206, 29)
        Me.btnhelp.TabIndex = 30
        Me.btnhelp.Text = "商城使用说明"
        Me.btnhelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnhelp.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 606)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(206, 1)
        Me.Panel9.TabIndex = 28
        '
        'btntalk
        '
        Me.btntalk.BackColor = System.Drawing.Color.Transparent
        Me.btntalk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btntalk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btntalk.Dock = System.Windows.Forms.DockStyle.Top
        Me.btntalk.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btntalk.FlatAppearance.BorderSize = 0
        Me.btntalk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btntalk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btntalk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btntalk.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btntalk.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btntalk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntalk.Location = New System.Drawing.Point(0, 577)
        Me.btntalk.Margin = New System.Windows.Forms.Padding(0)
        Me.btntalk.Name = "btntalk"
        Me.btntalk.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btntalk.Size = New System.Drawing.Size(206, 29)
        Me.btntalk.TabIndex = 33
        Me.btntalk.Text = "客服"
        Me.btntalk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btntalk.UseVisualStyleBackColor = False
        '
        'btnmsgcent
        '
        Me.btnmsgcent.BackColor = System.Drawing.Color.Transparent
        Me.btnmsgcent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnmsgcent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnmsgcent.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnmsgcent.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnmsgcent.FlatAppearance.BorderSize = 0
        Me.btnmsgcent.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnmsgcent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnmsgcent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnmsgcent.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnmsgcent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnmsgcent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnmsgcent.Location = New System.Drawing.Point(0, 548)
        Me.btnmsgcent.Margin = New System.Windows.Forms.Padding(0)
        Me.btnmsgcent.Name = "btnmsgcent"
        Me.btnmsgcent.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnmsgcent.Size = New System.Drawing.Size(206, 29)
        Me.btnmsgcent.TabIndex = 32
        Me.btnmsgcent.Text = "消息中心"
        Me.btnmsgcent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnmsgcent.UseVisualStyleBackColor = False
        '
        'btndd
        '
        Me.btndd.BackColor = System.Drawing.Color.Transparent
        Me.btndd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btndd.Dock = System.Windows.Forms.DockStyle.Top
        Me.btndd.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btndd.FlatAppearance.BorderSize = 0
        Me.btndd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btndd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btndd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndd.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btndd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndd.Location = New System.Drawing.Point(0, 519)
        Me.btndd.Margin = New System.Windows.Forms.Padding(0)
        Me.btndd.Name = "btndd"
        Me.btndd.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btndd.Size = New System.Drawing.Size(206, 29)
        Me.btndd.TabIndex = 14
        Me.btndd.Text = "商城订单"
        Me.btndd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndd.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 518)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(206, 1)
        Me.Panel8.TabIndex = 27
        '
        'btnkhpj
        '
        Me.btnkhpj.BackColor = System.Drawing.Color.Transparent
        Me.btnkhpj.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnkhpj.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnkhpj.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnkhpj.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnkhpj.FlatAppearance.BorderSize = 0
        Me.btnkhpj.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnkhpj.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnkhpj.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnkhpj.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnkhpj.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnkhpj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkhpj.Location = New System.Drawing.Point(0, 489)
        Me.btnkhpj.Margin = New System.Windows.Forms.Padding(0)
        Me.btnkhpj.Name = "btnkhpj"
        Me.btnkhpj.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnkhpj.Size = New System.Drawing.Size(206, 29)
        Me.btnkhpj.TabIndex = 13
        Me.btnkhpj.Text = "会员评价"
        Me.btnkhpj.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnkhpj.UseVisualStyleBackColor = False
        '
        'btnkhfk
        '
        Me.btnkhfk.BackColor = System.Drawing.Color.Transparent
        Me.btnkhfk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnkhfk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnkhfk.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnkhfk.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnkhfk.FlatAppearance.BorderSize = 0
        Me.btnkhfk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnkhfk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnkhfk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnkhfk.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnkhfk.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnkhfk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkhfk.Location = New System.Drawing.Point(0, 460)
        Me.btnkhfk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnkhfk.Name = "btnkhfk"
        Me.btnkhfk.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnkhfk.Size = New System.Drawing.Size(206, 29)
        Me.btnkhfk.TabIndex = 12
        Me.btnkhfk.Text = "会员反馈及回复"
        Me.btnkhfk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnkhfk.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 459)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(206, 1)
        Me.Panel7.TabIndex = 26
        '
        'btnhy_login_sale_qk
        '
        Me.btnhy_login_sale_qk.BackColor = System.Drawing.Color.Transparent
        Me.btnhy_login_sale_qk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnhy_login_sale_qk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnhy_login_sale_qk.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnhy_login_sale_qk.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnhy_login_sale_qk.FlatAppearance.BorderSize = 0
        Me.btnhy_login_sale_qk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnhy_login_sale_qk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnhy_login_sale_qk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnhy_login_sale_qk.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnhy_login_sale_qk.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnhy_login_sale_qk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhy_login_sale_qk.Location = New System.Drawing.Point(0, 430)
        Me.btnhy_login_sale_qk.Margin = New System.Windows.Forms.Padding(0)
        Me.btnhy_login_sale_qk.Name = "btnhy_login_sale_qk"
        Me.btnhy_login_sale_qk.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnhy_login_sale_qk.Size = New System.Drawing.Size(206, 29)
        Me.btnhy_login_sale_qk.TabIndex = 37
        Me.btnhy_login_sale_qk.Text = "会员商城登录与消费情况"
        Me.btnhy_login_sale_qk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnhy_login_sale_qk.UseVisualStyleBackColor = False
        '
        'btnkhvisit
        '
        Me.btnkhvisit.BackColor = System.Drawing.Color.Transparent
        Me.btnkhvisit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnkhvisit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnkhvisit.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnkhvisit.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnkhvisit.FlatAppearance.BorderSize = 0
        Me.btnkhvisit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnkhvisit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnkhvisit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnkhvisit.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnkhvisit.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnkhvisit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnkhvisit.Location = New System.Drawing.Point(0, 401)
        Me.btnkhvisit.Margin = New System.Windows.Forms.Padding(0)
        Me.btnkhvisit.Name = "btnkhvisit"
        Me.btnkhvisit.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnkhvisit.Size = New System.Drawing.Size(206, 29)
        Me.btnkhvisit.TabIndex = 11
        Me.btnkhvisit.Text = "会员浏览痕迹"
        Me.btnkhvisit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnkhvisit.UseVisualStyleBackColor = False
        '
        'btnspfollow
        '
        Me.btnspfollow.BackColor = System.Drawing.Color.Transparent
        Me.btnspfollow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnspfollow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnspfollow.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnspfollow.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnspfollow.FlatAppearance.BorderSize = 0
        Me.btnspfollow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnspfollow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnspfollow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnspfollow.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnspfollow.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnspfollow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnspfollow.Location = New System.Drawing.Point(0, 372)
        Me.btnspfollow.Margin = New System.Windows.Forms.Padding(0)
        Me.btnspfollow.Name = "btnspfollow"
        Me.btnspfollow.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnspfollow.Size = New System.Drawing.Size(206, 29)
        Me.btnspfollow.TabIndex = 10
        Me.btnspfollow.Text = "会员关注商品"
        Me.btnspfollow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnspfollow.UseVisualStyleBackColor = False
        '
        'btnsearchwords_hot
        '
        Me.btnsearchwords_hot.BackColor = System.Drawing.Color.Transparent
        Me.btnsearchwords_hot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsearchwords_hot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsearchwords_hot.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnsearchwords_hot.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnsearchwords_hot.FlatAppearance.BorderSize = 0
        Me.btnsearchwords_hot.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsearchwords_hot.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnsearchwords_hot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsearchwords_hot.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsearchwords_hot.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnsearchwords_hot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsearchwords_hot.Location = New System.Drawing.Point(0, 343)
        Me.btnsearchwords_hot.Margin = New System.Windows.Forms.Padding(0)
        Me.btnsearchwords_hot.Name = "btnsearchwords_hot"
        Me.btnsearchwords_hot.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnsearchwords_hot.Size = New System.Drawing.Size(206, 29)
        Me.btnsearchwords_hot.TabIndex = 9
        Me.btnsearchwords_hot.Text = "热搜关键字"
        Me.btnsearchwords_hot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsearchwords_hot.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 342)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(206, 1)
        Me.Panel5.TabIndex = 18
        '
        'btnenterhd_day
        '
        Me.btnenterhd_day.BackColor = System.Drawing.Color.Transparent
        Me.btnenterhd_day.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnenterhd_day.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnenterhd_day.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnenterhd_day.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnenterhd_day.FlatAppearance.BorderSize = 0
        Me.btnenterhd_day.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnenterhd_day.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnenterhd_day.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnenterhd_day.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnenterhd_day.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnenterhd_day.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnenterhd_day.Location = New System.Drawing.Point(0, 313)
        Me.btnenterhd_day.Margin = New System.Windows.Forms.Padding(0)
        Me.btnenterhd_day.Name = "btnenterhd_day"
        Me.btnenterhd_day.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnenterhd_day.Size = New System.Drawing.Size(206, 29)
        Me.btnenterhd_day.TabIndex = 36
        Me.btnenterhd_day.Text = "会员每天登录商城的活动"
        Me.btnenterhd_day.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnenterhd_day.UseVisualStyleBackColor = False
        '
        'btnenterhd_first
        '
        Me.btnenterhd_first.BackColor = System.Drawing.Color.Transparent
        Me.btnenterhd_first.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnenterhd_first.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnenterhd_first.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnenterhd_first.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnenterhd_first.FlatAppearance.BorderSize = 0
        Me.btnenterhd_first.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnenterhd_first.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnenterhd_first.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnenterhd_first.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnenterhd_first.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnenterhd_first.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnenterhd_first.Location = New System.Drawing.Point(0, 284)
        Me.btnenterhd_first.Margin = New System.Windows.Forms.Padding(0)
        Me.btnenterhd_first.Name = "btnenterhd_first"
        Me.btnenterhd_first.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnenterhd_first.Size = New System.Drawing.Size(206, 29)
        Me.btnenterhd_first.TabIndex = 35
        Me.btnenterhd_first.Text = "会员首次登录商城的活动"
        Me.btnenterhd_first.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnenterhd_first.UseVisualStyleBackColor = False
        '
        'btndjj_ljhd
        '
        Me.btndjj_ljhd.BackColor = System.Drawing.Color.Transparent
        Me.btndjj_ljhd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndjj_ljhd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btndjj_ljhd.Dock = System.Windows.Forms.DockStyle.Top
        Me.btndjj_ljhd.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btndjj_ljhd.FlatAppearance.BorderSize = 0
        Me.btndjj_ljhd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btndjj_ljhd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btndjj_ljhd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndjj_ljhd.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndjj_ljhd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btndjj_ljhd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndjj_ljhd.Location = New System.Drawing.Point(0, 255)
        Me.btndjj_ljhd.Margin = New System.Windows.Forms.Padding(0)
        Me.btndjj_ljhd.Name = "btndjj_ljhd"
        Me.btndjj_ljhd.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btndjj_ljhd.Size = New System.Drawing.Size(206, 29)
        Me.btndjj_ljhd.TabIndex = 8
        Me.btndjj_ljhd.Text = "商城领券活动"
        Me.btndjj_ljhd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btndjj_ljhd.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 254)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(206, 1)
        Me.Panel4.TabIndex = 17
        '
        'btnpt
        '
        Me.btnpt.BackColor = System.Drawing.Color.Transparent
        Me.btnpt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnpt.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnpt.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnpt.FlatAppearance.BorderSize = 0
        Me.btnpt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnpt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnpt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnpt.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnpt.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnpt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnpt.Location = New System.Drawing.Point(0, 225)
        Me.btnpt.Margin = New System.Windows.Forms.Padding(0)
        Me.btnpt.Name = "btnpt"
        Me.btnpt.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnpt.Size = New System.Drawing.Size(206, 29)
        Me.btnpt.TabIndex = 34
        Me.btnpt.Text = "拼团商品管理"
        Me.btnpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnpt.UseVisualStyleBackColor = False
        '
        'btnsp_group
        '
        Me.btnsp_group.BackColor = System.Drawing.Color.Transparent
        Me.btnsp_group.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsp_group.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsp_group.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnsp_group.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnsp_group.FlatAppearance.BorderSize = 0
        Me.btnsp_group.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsp_group.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnsp_group.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsp_group.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsp_group.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnsp_group.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsp_group.Location = New System.Drawing.Point(0, 196)
        Me.btnsp_group.Margin = New System.Windows.Forms.Padding(0)
        Me.btnsp_group.Name = "btnsp_group"
        Me.btnsp_group.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnsp_group.Size = New System.Drawing.Size(206, 29)
        Me.btnsp_group.TabIndex = 29
        Me.btnsp_group.Text = "商品进行分组关联"
        Me.btnsp_group.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsp_group.UseVisualStyleBackColor = False
        '
        'btnonline_sale_sp
        '
        Me.btnonline_sale_sp.BackColor = System.Drawing.Color.Transparent
        Me.btnonline_sale_sp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnonline_sale_sp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnonline_sale_sp.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnonline_sale_sp.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnonline_sale_sp.FlatAppearance.BorderSize = 0
        Me.btnonline_sale_sp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnonline_sale_sp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnonline_sale_sp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnonline_sale_sp.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnonline_sale_sp.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnonline_sale_sp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnonline_sale_sp.Location = New System.Drawing.Point(0, 167)
        Me.btnonline_sale_sp.Margin = New System.Windows.Forms.Padding(0)
        Me.btnonline_sale_sp.Name = "btnonline_sale_sp"
        Me.btnonline_sale_sp.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnonline_sale_sp.Size = New System.Drawing.Size(206, 29)
        Me.btnonline_sale_sp.TabIndex = 3
        Me.btnonline_sale_sp.Text = "定义微商城可售商品"
        Me.btnonline_sale_sp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnonline_sale_sp.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 166)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(206, 1)
        Me.Panel2.TabIndex = 16
        '
        'btnsend_gs
        '
        Me.btnsend_gs.BackColor = System.Drawing.Color.Transparent
        Me.btnsend_gs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsend_gs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsend_gs.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnsend_gs.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnsend_gs.FlatAppearance.BorderSize = 0
        Me.btnsend_gs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsend_gs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnsend_gs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsend_gs.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsend_gs.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnsend_gs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsend_gs.Location = New System.Drawing.Point(0, 137)
        Me.btnsend_gs.Margin = New System.Windows.Forms.Padding(0)
        Me.btnsend_gs.Name = "btnsend_gs"
        Me.btnsend_gs.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnsend_gs.Size = New System.Drawing.Size(206, 29)
        Me.btnsend_gs.TabIndex = 2
        Me.btnsend_gs.Text = "物流公司"
        Me.btnsend_gs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsend_gs.UseVisualStyleBackColor = False
        '
        'btnzt_address
        '
        Me.btnzt_address.BackColor = System.Drawing.Color.Transparent
        Me.btnzt_address.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnzt_address.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnzt_address.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnzt_address.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnzt_address.FlatAppearance.BorderSize = 0
        Me.btnzt_address.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnzt_address.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnzt_address.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnzt_address.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnzt_address.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnzt_address.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnzt_address.Location = New System.Drawing.Point(0, 108)
        Me.btnzt_address.Margin = New System.Windows.Forms.Padding(0)
        Me.btnzt_address.Name = "btnzt_address"
        Me.btnzt_address.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnzt_address.Size = New System.Drawing.Size(206, 29)
        Me.btnzt_address.TabIndex = 31
        Me.btnzt_address.Text = "商家的自提地址信息"
        Me.btnzt_address.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnzt_address.UseVisualStyleBackColor = False
        '
        'btnpay
        '
        Me.btnpay.BackColor = System.Drawing.Color.Transparent
        Me.btnpay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnpay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnpay.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnpay.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnpay.FlatAppearance.BorderSize = 0
        Me.btnpay.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnpay.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnpay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnpay.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnpay.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnpay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnpay.Location = New System.Drawing.Point(0, 79)
        Me.btnpay.Margin = New System.Windows.Forms.Padding(0)
        Me.btnpay.Name = "btnpay"
        Me.btnpay.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnpay.Size = New System.Drawing.Size(206, 29)
        Me.btnpay.TabIndex = 1
        Me.btnpay.Text = "微信支付参数"
        Me.btnpay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnpay.UseVisualStyleBackColor = False
        '
        'btnSet
        '
        Me.btnSet.BackColor = System.Drawing.Color.Transparent
        Me.btnSet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSet.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnSet.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnSet.FlatAppearance.BorderSize = 0
        Me.btnSet.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnSet.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSet.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSet.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSet.Location = New System.Drawing.Point(0, 50)
        Me.btnSet.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSet.Name = "btnSet"
        Me.btnSet.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnSet.Size = New System.Drawing.Size(206, 29)
        Me.btnSet.TabIndex = 0
        Me.btnSet.Text = "微商城信息"
        Me.btnSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSet.UseVisualStyleBackColor = False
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
        Me.Panel1.Size = New System.Drawing.Size(178, 1)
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
        Me.Label1.Text = "操 作"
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
        Me.panset.Size = New System.Drawing.Size(825, 715)
        Me.panset.TabIndex = 3
        '
        'btnsdgl
        '
        Me.btnsdgl.BackColor = System.Drawing.Color.Transparent
        Me.btnsdgl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsdgl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsdgl.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnsdgl.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.btnsdgl.FlatAppearance.BorderSize = 0
        Me.btnsdgl.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsdgl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnsdgl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsdgl.Font = New System.Drawing.Font("微软雅黑", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsdgl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.btnsdgl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsdgl.Location = New System.Drawing.Point(0, 607)
        Me.btnsdgl.Margin = New System.Windows.Forms.Padding(0)
        Me.btnsdgl.Name = "btnsdgl"
        Me.btnsdgl.Padding = New System.Windows.Forms.Padding(10, 0, 8, 0)
        Me.btnsdgl.Size = New System.Drawing.Size(206, 29)
        Me.btnsdgl.TabIndex = 38
        Me.btnsdgl.Text = "书单管理"
        Me.btnsdgl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnsdgl.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 636)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(206, 1)
        Me.Panel6.TabIndex = 39
        '
        'frmwxsc_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 715)
        Me.Controls.Add(Me.panset)
        Me.Controls.Add(Me.panitem)
        Me.Name = "frmwxsc_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "微商城"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panitem.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents panitem As System.Windows.Forms.Panel
    Friend WithEvents btndd As System.Windows.Forms.Button
    Friend WithEvents btnkhfk As System.Windows.Forms.Button
    Friend WithEvents btnSet As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panset As System.Windows.Forms.Panel
    Friend WithEvents btnonline_sale_sp As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnsearchwords_hot As System.Windows.Forms.Button
    Friend WithEvents btnkhpj As System.Windows.Forms.Button
    Friend WithEvents btnkhvisit As System.Windows.Forms.Button
    Friend WithEvents btnspfollow As System.Windows.Forms.Button
    Friend WithEvents btnsend_gs As System.Windows.Forms.Button
    Friend WithEvents btnpay As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btndjj_ljhd As System.Windows.Forms.Button
    Friend WithEvents btnsp_group As System.Windows.Forms.Button
    Friend WithEvents btnhelp As System.Windows.Forms.Button
    Friend WithEvents btnzt_address As System.Windows.Forms.Button
    Friend WithEvents btntalk As System.Windows.Forms.Button
    Friend WithEvents btnmsgcent As System.Windows.Forms.Button
    Friend WithEvents btnpt As System.Windows.Forms.Button
    Friend WithEvents btnenterhd_day As System.Windows.Forms.Button
    Friend WithEvents btnenterhd_first As System.Windows.Forms.Button
    Friend WithEvents btnhy_login_sale_qk As System.Windows.Forms.Button
    Friend WithEvents btnsdgl As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
