<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmreport_zhcx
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage_SpFind = New System.Windows.Forms.TabPage()
        Me.TabPage_spkc = New System.Windows.Forms.TabPage()
        Me.TabPage_Lsjr = New System.Windows.Forms.TabPage()
        Me.TabPage_crj = New System.Windows.Forms.TabPage()
        Me.TabPage_jybb = New System.Windows.Forms.TabPage()
        Me.TabPage_hyFind = New System.Windows.Forms.TabPage()
        Me.TabPage_khfind = New System.Windows.Forms.TabPage()
        Me.TabPage_pf = New System.Windows.Forms.TabPage()
        Me.TabPage_gysfind = New System.Windows.Forms.TabPage()
        Me.TabPage_jh = New System.Windows.Forms.TabPage()
        Me.TabPage_pd = New System.Windows.Forms.TabPage()
        Me.TabPage_bs = New System.Windows.Forms.TabPage()
        Me.TabPage_by = New System.Windows.Forms.TabPage()
        Me.TabPage_zc = New System.Windows.Forms.TabPage()
        Me.TabPage_db = New System.Windows.Forms.TabPage()
        Me.TabPage_skd = New System.Windows.Forms.TabPage()
        Me.TabPage_fkd = New System.Windows.Forms.TabPage()
        Me.TabPage_qtsr = New System.Windows.Forms.TabPage()
        Me.TabPage_fyzc = New System.Windows.Forms.TabPage()
        Me.TabPage_jbbb = New System.Windows.Forms.TabPage()
        Me.TabPage_spjxmx = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.TabPage_IC = New System.Windows.Forms.TabPage()
        Me.TabControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage_SpFind)
        Me.TabControl1.Controls.Add(Me.TabPage_spkc)
        Me.TabControl1.Controls.Add(Me.TabPage_Lsjr)
        Me.TabControl1.Controls.Add(Me.TabPage_crj)
        Me.TabControl1.Controls.Add(Me.TabPage_jybb)
        Me.TabControl1.Controls.Add(Me.TabPage_hyFind)
        Me.TabControl1.Controls.Add(Me.TabPage_IC)
        Me.TabControl1.Controls.Add(Me.TabPage_khfind)
        Me.TabControl1.Controls.Add(Me.TabPage_pf)
        Me.TabControl1.Controls.Add(Me.TabPage_gysfind)
        Me.TabControl1.Controls.Add(Me.TabPage_jh)
        Me.TabControl1.Controls.Add(Me.TabPage_pd)
        Me.TabControl1.Controls.Add(Me.TabPage_bs)
        Me.TabControl1.Controls.Add(Me.TabPage_by)
        Me.TabControl1.Controls.Add(Me.TabPage_zc)
        Me.TabControl1.Controls.Add(Me.TabPage_db)
        Me.TabControl1.Controls.Add(Me.TabPage_skd)
        Me.TabControl1.Controls.Add(Me.TabPage_fkd)
        Me.TabControl1.Controls.Add(Me.TabPage_qtsr)
        Me.TabControl1.Controls.Add(Me.TabPage_fyzc)
        Me.TabControl1.Controls.Add(Me.TabPage_jbbb)
        Me.TabControl1.Controls.Add(Me.TabPage_spjxmx)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 40)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 10)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(766, 582)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage_SpFind
        '
        Me.TabPage_SpFind.Location = New System.Drawing.Point(4, 115)
        Me.TabPage_SpFind.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_SpFind.Name = "TabPage_SpFind"
        Me.TabPage_SpFind.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_SpFind.Size = New System.Drawing.Size(758, 463)
        Me.TabPage_SpFind.TabIndex = 0
        Me.TabPage_SpFind.Text = "商品查询"
        Me.TabPage_SpFind.UseVisualStyleBackColor = True
        '
        'TabPage_spkc
        '
        Me.TabPage_spkc.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_spkc.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_spkc.Name = "TabPage_spkc"
        Me.TabPage_spkc.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_spkc.TabIndex = 19
        Me.TabPage_spkc.Text = "库存查询"
        Me.TabPage_spkc.UseVisualStyleBackColor = True
        '
        'TabPage_Lsjr
        '
        Me.TabPage_Lsjr.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_Lsjr.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_Lsjr.Name = "TabPage_Lsjr"
        Me.TabPage_Lsjr.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_Lsjr.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_Lsjr.TabIndex = 1
        Me.TabPage_Lsjr.Text = "零售单"
        Me.TabPage_Lsjr.UseVisualStyleBackColor = True
        '
        'TabPage_crj
        '
        Me.TabPage_crj.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_crj.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_crj.Name = "TabPage_crj"
        Me.TabPage_crj.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_crj.TabIndex = 2
        Me.TabPage_crj.Text = "出入金记录"
        Me.TabPage_crj.UseVisualStyleBackColor = True
        '
        'TabPage_jybb
        '
        Me.TabPage_jybb.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_jybb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_jybb.Name = "TabPage_jybb"
        Me.TabPage_jybb.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_jybb.TabIndex = 17
        Me.TabPage_jybb.Text = "经营报表"
        Me.TabPage_jybb.UseVisualStyleBackColor = True
        '
        'TabPage_hyFind
        '
        Me.TabPage_hyFind.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_hyFind.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_hyFind.Name = "TabPage_hyFind"
        Me.TabPage_hyFind.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_hyFind.TabIndex = 3
        Me.TabPage_hyFind.Text = "会员查询"
        Me.TabPage_hyFind.UseVisualStyleBackColor = True
        '
        'TabPage_khfind
        '
        Me.TabPage_khfind.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_khfind.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_khfind.Name = "TabPage_khfind"
        Me.TabPage_khfind.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_khfind.TabIndex = 15
        Me.TabPage_khfind.Text = "客户"
        Me.TabPage_khfind.UseVisualStyleBackColor = True
        '
        'TabPage_pf
        '
        Me.TabPage_pf.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_pf.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_pf.Name = "TabPage_pf"
        Me.TabPage_pf.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_pf.TabIndex = 4
        Me.TabPage_pf.Text = "批发单"
        Me.TabPage_pf.UseVisualStyleBackColor = True
        '
        'TabPage_gysfind
        '
        Me.TabPage_gysfind.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_gysfind.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_gysfind.Name = "TabPage_gysfind"
        Me.TabPage_gysfind.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_gysfind.TabIndex = 16
        Me.TabPage_gysfind.Text = "供应商"
        Me.TabPage_gysfind.UseVisualStyleBackColor = True
        '
        'TabPage_jh
        '
        Me.TabPage_jh.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_jh.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_jh.Name = "TabPage_jh"
        Me.TabPage_jh.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_jh.TabIndex = 5
        Me.TabPage_jh.Text = "进货单"
        Me.TabPage_jh.UseVisualStyleBackColor = True
        '
        'TabPage_pd
        '
        Me.TabPage_pd.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_pd.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_pd.Name = "TabPage_pd"
        Me.TabPage_pd.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_pd.TabIndex = 6
        Me.TabPage_pd.Text = "盘点单"
        Me.TabPage_pd.UseVisualStyleBackColor = True
        '
        'TabPage_bs
        '
        Me.TabPage_bs.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_bs.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_bs.Name = "TabPage_bs"
        Me.TabPage_bs.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_bs.TabIndex = 7
        Me.TabPage_bs.Text = "报损单"
        Me.TabPage_bs.UseVisualStyleBackColor = True
        '
        'TabPage_by
        '
        Me.TabPage_by.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_by.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_by.Name = "TabPage_by"
        Me.TabPage_by.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_by.TabIndex = 8
        Me.TabPage_by.Text = "报溢单"
        Me.TabPage_by.UseVisualStyleBackColor = True
        '
        'TabPage_zc
        '
        Me.TabPage_zc.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_zc.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_zc.Name = "TabPage_zc"
        Me.TabPage_zc.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_zc.TabIndex = 9
        Me.TabPage_zc.Text = "转仓单"
        Me.TabPage_zc.UseVisualStyleBackColor = True
        '
        'TabPage_db
        '
        Me.TabPage_db.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_db.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_db.Name = "TabPage_db"
        Me.TabPage_db.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_db.TabIndex = 10
        Me.TabPage_db.Text = "调拨单"
        Me.TabPage_db.UseVisualStyleBackColor = True
        '
        'TabPage_skd
        '
        Me.TabPage_skd.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_skd.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_skd.Name = "TabPage_skd"
        Me.TabPage_skd.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_skd.TabIndex = 11
        Me.TabPage_skd.Text = "收款单"
        Me.TabPage_skd.UseVisualStyleBackColor = True
        '
        'TabPage_fkd
        '
        Me.TabPage_fkd.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_fkd.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_fkd.Name = "TabPage_fkd"
        Me.TabPage_fkd.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_fkd.TabIndex = 12
        Me.TabPage_fkd.Text = "付款单"
        Me.TabPage_fkd.UseVisualStyleBackColor = True
        '
        'TabPage_qtsr
        '
        Me.TabPage_qtsr.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_qtsr.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_qtsr.Name = "TabPage_qtsr"
        Me.TabPage_qtsr.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_qtsr.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_qtsr.TabIndex = 13
        Me.TabPage_qtsr.Text = "其它收入"
        Me.TabPage_qtsr.UseVisualStyleBackColor = True
        '
        'TabPage_fyzc
        '
        Me.TabPage_fyzc.Location = New System.Drawing.Point(4, 77)
        Me.TabPage_fyzc.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_fyzc.Name = "TabPage_fyzc"
        Me.TabPage_fyzc.Size = New System.Drawing.Size(758, 501)
        Me.TabPage_fyzc.TabIndex = 14
        Me.TabPage_fyzc.Text = "费用支出"
        Me.TabPage_fyzc.UseVisualStyleBackColor = True
        '
        'TabPage_jbbb
        '
        Me.TabPage_jbbb.Location = New System.Drawing.Point(4, 115)
        Me.TabPage_jbbb.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_jbbb.Name = "TabPage_jbbb"
        Me.TabPage_jbbb.Size = New System.Drawing.Size(758, 463)
        Me.TabPage_jbbb.TabIndex = 18
        Me.TabPage_jbbb.Text = "零售交班报表"
        Me.TabPage_jbbb.UseVisualStyleBackColor = True
        '
        'TabPage_spjxmx
        '
        Me.TabPage_spjxmx.Location = New System.Drawing.Point(4, 115)
        Me.TabPage_spjxmx.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabPage_spjxmx.Name = "TabPage_spjxmx"
        Me.TabPage_spjxmx.Size = New System.Drawing.Size(758, 463)
        Me.TabPage_spjxmx.TabIndex = 20
        Me.TabPage_spjxmx.Text = "商品进销明细"
        Me.TabPage_spjxmx.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(766, 40)
        Me.Panel1.TabIndex = 37
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "综合查询"
        '
        'TabPage_IC
        '
        Me.TabPage_IC.Location = New System.Drawing.Point(4, 39)
        Me.TabPage_IC.Name = "TabPage_IC"
        Me.TabPage_IC.Size = New System.Drawing.Size(758, 539)
        Me.TabPage_IC.TabIndex = 21
        Me.TabPage_IC.Text = "IC卡"
        Me.TabPage_IC.UseVisualStyleBackColor = True
        '
        'frmreport_zhcx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 622)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "frmreport_zhcx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "综合查询"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_SpFind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Lsjr As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_crj As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents TabPage_hyFind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_pf As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_jh As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_pd As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_bs As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_by As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_zc As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_db As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_skd As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_fkd As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_khfind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_gysfind As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_qtsr As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_fyzc As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_jybb As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_jbbb As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_spkc As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_spjxmx As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_IC As System.Windows.Forms.TabPage
End Class
