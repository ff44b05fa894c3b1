<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_chg_spxg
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
        Me.panxgsp_win = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panxgsp_lb = New System.Windows.Forms.Panel()
        Me.dgvxgsp_lb = New System.Windows.Forms.DataGridView()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnxgsp_lb_select_cancel = New System.Windows.Forms.Button()
        Me.btnxgsp_lb_select_fx = New System.Windows.Forms.Button()
        Me.btnxgsp_lb_select_allrow = New System.Windows.Forms.Button()
        Me.Panxgsp_sp = New System.Windows.Forms.Panel()
        Me.DGV = New WindowsApplication1.DataGridViewX()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnxgsp_cls = New System.Windows.Forms.Button()
        Me.btnxgsp_del = New System.Windows.Forms.Button()
        Me.btmxgsp_add = New System.Windows.Forms.Button()
        Me.Panxgsp_type = New System.Windows.Forms.Panel()
        Me.Optxgsp_lb = New System.Windows.Forms.RadioButton()
        Me.Optxgsp_sp = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Chkxgsp = New System.Windows.Forms.CheckBox()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnChg = New System.Windows.Forms.Button()
        Me.panxgsp_win.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panxgsp_lb.SuspendLayout()
        CType(Me.dgvxgsp_lb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panxgsp_sp.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panxgsp_type.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.panmain.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'panxgsp_win
        '
        Me.panxgsp_win.Controls.Add(Me.Panel1)
        Me.panxgsp_win.Controls.Add(Me.Panel11)
        Me.panxgsp_win.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panxgsp_win.Location = New System.Drawing.Point(0, 88)
        Me.panxgsp_win.Name = "panxgsp_win"
        Me.panxgsp_win.Size = New System.Drawing.Size(754, 467)
        Me.panxgsp_win.TabIndex = 782
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panxgsp_lb)
        Me.Panel1.Controls.Add(Me.Panxgsp_sp)
        Me.Panel1.Controls.Add(Me.Panxgsp_type)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 77)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(754, 390)
        Me.Panel1.TabIndex = 782
        '
        'Panxgsp_lb
        '
        Me.Panxgsp_lb.Controls.Add(Me.dgvxgsp_lb)
        Me.Panxgsp_lb.Controls.Add(Me.Panel14)
        Me.Panxgsp_lb.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panxgsp_lb.Location = New System.Drawing.Point(345, 35)
        Me.Panxgsp_lb.Name = "Panxgsp_lb"
        Me.Panxgsp_lb.Size = New System.Drawing.Size(351, 355)
        Me.Panxgsp_lb.TabIndex = 782
        '
        'dgvxgsp_lb
        '
        Me.dgvxgsp_lb.AllowUserToAddRows = False
        Me.dgvxgsp_lb.AllowUserToDeleteRows = False
        Me.dgvxgsp_lb.AllowUserToResizeRows = False
        Me.dgvxgsp_lb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvxgsp_lb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvxgsp_lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvxgsp_lb.Location = New System.Drawing.Point(0, 0)
        Me.dgvxgsp_lb.Name = "dgvxgsp_lb"
        Me.dgvxgsp_lb.ReadOnly = True
        Me.dgvxgsp_lb.RowHeadersVisible = False
        Me.dgvxgsp_lb.RowTemplate.Height = 23
        Me.dgvxgsp_lb.Size = New System.Drawing.Size(258, 355)
        Me.dgvxgsp_lb.TabIndex = 776
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.btnxgsp_lb_select_cancel)
        Me.Panel14.Controls.Add(Me.btnxgsp_lb_select_fx)
        Me.Panel14.Controls.Add(Me.btnxgsp_lb_select_allrow)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(258, 0)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(93, 355)
        Me.Panel14.TabIndex = 777
        '
        'btnxgsp_lb_select_cancel
        '
        Me.btnxgsp_lb_select_cancel.AutoSize = True
        Me.btnxgsp_lb_select_cancel.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnxgsp_lb_select_cancel.Location = New System.Drawing.Point(0, 58)
        Me.btnxgsp_lb_select_cancel.Name = "btnxgsp_lb_select_cancel"
        Me.btnxgsp_lb_select_cancel.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_lb_select_cancel.TabIndex = 2
        Me.btnxgsp_lb_select_cancel.Text = "取消所有选取"
        Me.btnxgsp_lb_select_cancel.UseVisualStyleBackColor = True
        '
        'btnxgsp_lb_select_fx
        '
        Me.btnxgsp_lb_select_fx.AutoSize = True
        Me.btnxgsp_lb_select_fx.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnxgsp_lb_select_fx.Location = New System.Drawing.Point(0, 29)
        Me.btnxgsp_lb_select_fx.Name = "btnxgsp_lb_select_fx"
        Me.btnxgsp_lb_select_fx.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_lb_select_fx.TabIndex = 1
        Me.btnxgsp_lb_select_fx.Text = "反向选取"
        Me.btnxgsp_lb_select_fx.UseVisualStyleBackColor = True
        '
        'btnxgsp_lb_select_allrow
        '
        Me.btnxgsp_lb_select_allrow.AutoSize = True
        Me.btnxgsp_lb_select_allrow.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnxgsp_lb_select_allrow.Location = New System.Drawing.Point(0, 0)
        Me.btnxgsp_lb_select_allrow.Name = "btnxgsp_lb_select_allrow"
        Me.btnxgsp_lb_select_allrow.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_lb_select_allrow.TabIndex = 0
        Me.btnxgsp_lb_select_allrow.Text = "选取所有行"
        Me.btnxgsp_lb_select_allrow.UseVisualStyleBackColor = True
        '
        'Panxgsp_sp
        '
        Me.Panxgsp_sp.Controls.Add(Me.DGV)
        Me.Panxgsp_sp.Controls.Add(Me.Panel6)
        Me.Panxgsp_sp.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panxgsp_sp.Location = New System.Drawing.Point(0, 35)
        Me.Panxgsp_sp.Name = "Panxgsp_sp"
        Me.Panxgsp_sp.Size = New System.Drawing.Size(345, 355)
        Me.Panxgsp_sp.TabIndex = 781
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(252, 355)
        Me.DGV.TabIndex = 1
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnxgsp_cls)
        Me.Panel6.Controls.Add(Me.btnxgsp_del)
        Me.Panel6.Controls.Add(Me.btmxgsp_add)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(252, 0)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(93, 355)
        Me.Panel6.TabIndex = 2
        '
        'btnxgsp_cls
        '
        Me.btnxgsp_cls.AutoSize = True
        Me.btnxgsp_cls.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnxgsp_cls.Location = New System.Drawing.Point(0, 58)
        Me.btnxgsp_cls.Name = "btnxgsp_cls"
        Me.btnxgsp_cls.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_cls.TabIndex = 2
        Me.btnxgsp_cls.Text = "表格清空"
        Me.btnxgsp_cls.UseVisualStyleBackColor = True
        '
        'btnxgsp_del
        '
        Me.btnxgsp_del.AutoSize = True
        Me.btnxgsp_del.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnxgsp_del.Location = New System.Drawing.Point(0, 29)
        Me.btnxgsp_del.Name = "btnxgsp_del"
        Me.btnxgsp_del.Size = New System.Drawing.Size(93, 29)
        Me.btnxgsp_del.TabIndex = 1
        Me.btnxgsp_del.Text = "删除限购商品"
        Me.btnxgsp_del.UseVisualStyleBackColor = True
        '
        'btmxgsp_add
        '
        Me.btmxgsp_add.AutoSize = True
        Me.btmxgsp_add.Dock = System.Windows.Forms.DockStyle.Top
        Me.btmxgsp_add.Location = New System.Drawing.Point(0, 0)
        Me.btmxgsp_add.Name = "btmxgsp_add"
        Me.btmxgsp_add.Size = New System.Drawing.Size(93, 29)
        Me.btmxgsp_add.TabIndex = 0
        Me.btmxgsp_add.Text = "增加限购商品"
        Me.btmxgsp_add.UseVisualStyleBackColor = True
        '
        'Panxgsp_type
        '
        Me.Panxgsp_type.Controls.Add(Me.Optxgsp_lb)
        Me.Panxgsp_type.Controls.Add(Me.Optxgsp_sp)
        Me.Panxgsp_type.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panxgsp_type.Location = New System.Drawing.Point(0, 0)
        Me.Panxgsp_type.Name = "Panxgsp_type"
        Me.Panxgsp_type.Size = New System.Drawing.Size(754, 35)
        Me.Panxgsp_type.TabIndex = 780
        '
        'Optxgsp_lb
        '
        Me.Optxgsp_lb.AutoSize = True
        Me.Optxgsp_lb.Location = New System.Drawing.Point(345, 14)
        Me.Optxgsp_lb.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxgsp_lb.Name = "Optxgsp_lb"
        Me.Optxgsp_lb.Size = New System.Drawing.Size(95, 16)
        Me.Optxgsp_lb.TabIndex = 779
        Me.Optxgsp_lb.Text = "指定商品类别"
        Me.Optxgsp_lb.UseVisualStyleBackColor = True
        '
        'Optxgsp_sp
        '
        Me.Optxgsp_sp.AutoSize = True
        Me.Optxgsp_sp.Checked = True
        Me.Optxgsp_sp.Location = New System.Drawing.Point(14, 14)
        Me.Optxgsp_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.Optxgsp_sp.Name = "Optxgsp_sp"
        Me.Optxgsp_sp.Size = New System.Drawing.Size(95, 16)
        Me.Optxgsp_sp.TabIndex = 778
        Me.Optxgsp_sp.TabStop = True
        Me.Optxgsp_sp.Text = "指定商品明细"
        Me.Optxgsp_sp.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.Chkxgsp)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(754, 77)
        Me.Panel11.TabIndex = 781
        '
        'Chkxgsp
        '
        Me.Chkxgsp.AutoSize = True
        Me.Chkxgsp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Chkxgsp.Location = New System.Drawing.Point(14, 43)
        Me.Chkxgsp.Name = "Chkxgsp"
        Me.Chkxgsp.Size = New System.Drawing.Size(154, 16)
        Me.Chkxgsp.TabIndex = 4
        Me.Chkxgsp.Text = "此卡只限购买以下商品"
        Me.Chkxgsp.UseVisualStyleBackColor = True
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(754, 35)
        Me.panmain.TabIndex = 784
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(240, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "批量更改会员的商品限购"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(754, 53)
        Me.Pan_btn.TabIndex = 785
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnChg)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(750, 49)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(91, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 39)
        Me.Btnclose.TabIndex = 10
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnChg
        '
        Me.BtnChg.AutoSize = True
        Me.BtnChg.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnChg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnChg.Location = New System.Drawing.Point(4, 5)
        Me.BtnChg.Name = "BtnChg"
        Me.BtnChg.Size = New System.Drawing.Size(87, 39)
        Me.BtnChg.TabIndex = 0
        Me.BtnChg.Text = "确认批量更改"
        Me.BtnChg.UseVisualStyleBackColor = True
        '
        'frmhyxx_chg_spxg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 555)
        Me.Controls.Add(Me.panxgsp_win)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Name = "frmhyxx_chg_spxg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量更改会员的商品限购"
        Me.panxgsp_win.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panxgsp_lb.ResumeLayout(False)
        CType(Me.dgvxgsp_lb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panxgsp_sp.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panxgsp_type.ResumeLayout(False)
        Me.Panxgsp_type.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panxgsp_win As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panxgsp_lb As System.Windows.Forms.Panel
    Friend WithEvents dgvxgsp_lb As System.Windows.Forms.DataGridView
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents btnxgsp_lb_select_allrow As System.Windows.Forms.Button
    Friend WithEvents btnxgsp_lb_select_fx As System.Windows.Forms.Button
    Friend WithEvents btnxgsp_lb_select_cancel As System.Windows.Forms.Button
    Friend WithEvents Panxgsp_sp As System.Windows.Forms.Panel
    Friend WithEvents DGV As WindowsApplication1.DataGridViewX
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btmxgsp_add As System.Windows.Forms.Button
    Friend WithEvents btnxgsp_del As System.Windows.Forms.Button
    Friend WithEvents btnxgsp_cls As System.Windows.Forms.Button
    Friend WithEvents Panxgsp_type As System.Windows.Forms.Panel
    Friend WithEvents Optxgsp_lb As System.Windows.Forms.RadioButton
    Friend WithEvents Optxgsp_sp As System.Windows.Forms.RadioButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Chkxgsp As System.Windows.Forms.CheckBox
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnChg As System.Windows.Forms.Button
End Class
