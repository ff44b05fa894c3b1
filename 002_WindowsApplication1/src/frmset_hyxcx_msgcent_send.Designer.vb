<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_msgcent_send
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.Btnsendhd = New System.Windows.Forms.Button()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.panmain = New System.Windows.Forms.Panel()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnselect = New System.Windows.Forms.Button()
        Me.btndel = New System.Windows.Forms.Button()
        Me.btncls = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pandjj = New System.Windows.Forms.Panel()
        Me.btnsenddjj = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnselectdjj = New System.Windows.Forms.Button()
        Me.lbljhdmc = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panhd = New System.Windows.Forms.Panel()
        Me.lbhdbh = New System.Windows.Forms.Label()
        Me.btnselecthd = New System.Windows.Forms.Button()
        Me.lbhdmc = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbjmc = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbjje = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panmain.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pandjj.SuspendLayout()
        Me.Panhd.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(754, 40)
        Me.Panel2.TabIndex = 0
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(4, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 4
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Btnsendhd
        '
        Me.Btnsendhd.AutoSize = True
        Me.Btnsendhd.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnsendhd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnsendhd.Location = New System.Drawing.Point(24, 61)
        Me.Btnsendhd.Name = "Btnsendhd"
        Me.Btnsendhd.Size = New System.Drawing.Size(132, 38)
        Me.Btnsendhd.TabIndex = 0
        Me.Btnsendhd.Text = "2. 发送消息"
        Me.Btnsendhd.UseVisualStyleBackColor = True
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(284, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "微商城--消息中心--发送消息"
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 363)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(758, 274)
        Me.DGV.TabIndex = 24
        '
        'panmain
        '
        Me.panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.panmain.Controls.Add(Me.LBmain)
        Me.panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmain.Location = New System.Drawing.Point(0, 0)
        Me.panmain.Name = "panmain"
        Me.panmain.Size = New System.Drawing.Size(758, 35)
        Me.panmain.TabIndex = 23
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(758, 44)
        Me.Pan_btn.TabIndex = 22
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'btnselect
        '
        Me.btnselect.Location = New System.Drawing.Point(118, 247)
        Me.btnselect.Name = "btnselect"
        Me.btnselect.Size = New System.Drawing.Size(76, 31)
        Me.btnselect.TabIndex = 25
        Me.btnselect.Text = "导入会员"
        Me.btnselect.UseVisualStyleBackColor = True
        '
        'btndel
        '
        Me.btndel.Location = New System.Drawing.Point(200, 247)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(76, 31)
        Me.btndel.TabIndex = 26
        Me.btndel.Text = "移除会员"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'btncls
        '
        Me.btncls.Location = New System.Drawing.Point(282, 247)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(76, 31)
        Me.btncls.TabIndex = 27
        Me.btncls.Text = "清空会员"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pandjj)
        Me.Panel1.Controls.Add(Me.Panhd)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btncls)
        Me.Panel1.Controls.Add(Me.btndel)
        Me.Panel1.Controls.Add(Me.btnselect)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(758, 284)
        Me.Panel1.TabIndex = 28
        '
        'pandjj
        '
        Me.pandjj.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pandjj.Controls.Add(Me.lbjje)
        Me.pandjj.Controls.Add(Me.Label8)
        Me.pandjj.Controls.Add(Me.lbjmc)
        Me.pandjj.Controls.Add(Me.Label5)
        Me.pandjj.Controls.Add(Me.btnsenddjj)
        Me.pandjj.Controls.Add(Me.Label4)
        Me.pandjj.Controls.Add(Me.btnselectdjj)
        Me.pandjj.Controls.Add(Me.lbljhdmc)
        Me.pandjj.Controls.Add(Me.Label6)
        Me.pandjj.Dock = System.Windows.Forms.DockStyle.Top
        Me.pandjj.Location = New System.Drawing.Point(0, 111)
        Me.pandjj.Name = "pandjj"
        Me.pandjj.Size = New System.Drawing.Size(758, 130)
        Me.pandjj.TabIndex = 39
        '
        'btnsenddjj
        '
        Me.btnsenddjj.AutoSize = True
        Me.btnsenddjj.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsenddjj.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsenddjj.Location = New System.Drawing.Point(24, 55)
        Me.btnsenddjj.Name = "btnsenddjj"
        Me.btnsenddjj.Size = New System.Drawing.Size(134, 38)
        Me.btnsenddjj.TabIndex = 38
        Me.btnsenddjj.Text = "2. 发送代金券"
        Me.btnsenddjj.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(551, 12)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "选择的是【微商城领券活动】里的代金券，会员在手机端会有新券消息通知,会员可以多次赠券相同的券"
        '
        'btnselectdjj
        '
        Me.btnselectdjj.Location = New System.Drawing.Point(24, 12)
        Me.btnselectdjj.Name = "btnselectdjj"
        Me.btnselectdjj.Size = New System.Drawing.Size(132, 38)
        Me.btnselectdjj.TabIndex = 36
        Me.btnselectdjj.Text = "1. 选择代金券"
        Me.btnselectdjj.UseVisualStyleBackColor = True
        '
        'lbljhdmc
        '
        Me.lbljhdmc.AutoSize = True
        Me.lbljhdmc.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbljhdmc.Location = New System.Drawing.Point(260, 18)
        Me.lbljhdmc.Name = "lbljhdmc"
        Me.lbljhdmc.Size = New System.Drawing.Size(64, 12)
        Me.lbljhdmc.TabIndex = 34
        Me.lbljhdmc.Text = "活动名称:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(170, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 12)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "领券活动名称:"
        '
        'Panhd
        '
        Me.Panhd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panhd.Controls.Add(Me.lbhdbh)
        Me.Panhd.Controls.Add(Me.Btnsendhd)
        Me.Panhd.Controls.Add(Me.btnselecthd)
        Me.Panhd.Controls.Add(Me.lbhdmc)
        Me.Panhd.Controls.Add(Me.Label3)
        Me.Panhd.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panhd.Location = New System.Drawing.Point(0, 0)
        Me.Panhd.Name = "Panhd"
        Me.Panhd.Size = New System.Drawing.Size(758, 111)
        Me.Panhd.TabIndex = 38
        '
        'lbhdbh
        '
        Me.lbhdbh.AutoSize = True
        Me.lbhdbh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhdbh.Location = New System.Drawing.Point(237, 50)
        Me.lbhdbh.Name = "lbhdbh"
        Me.lbhdbh.Size = New System.Drawing.Size(64, 12)
        Me.lbhdbh.TabIndex = 37
        Me.lbhdbh.Text = "活动名称:"
        '
        'btnselecthd
        '
        Me.btnselecthd.Location = New System.Drawing.Point(24, 15)
        Me.btnselecthd.Name = "btnselecthd"
        Me.btnselecthd.Size = New System.Drawing.Size(132, 38)
        Me.btnselecthd.TabIndex = 36
        Me.btnselecthd.Text = "1. 选择活动消息"
        Me.btnselecthd.UseVisualStyleBackColor = True
        '
        'lbhdmc
        '
        Me.lbhdmc.AutoSize = True
        Me.lbhdmc.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhdmc.Location = New System.Drawing.Point(237, 25)
        Me.lbhdmc.Name = "lbhdmc"
        Me.lbhdmc.Size = New System.Drawing.Size(64, 12)
        Me.lbhdmc.TabIndex = 34
        Me.lbhdmc.Text = "活动名称:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(170, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "活动名称:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 263)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "接收的会员列表:"
        '
        'lbjmc
        '
        Me.lbjmc.AutoSize = True
        Me.lbjmc.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjmc.Location = New System.Drawing.Point(260, 43)
        Me.lbjmc.Name = "lbjmc"
        Me.lbjmc.Size = New System.Drawing.Size(64, 12)
        Me.lbjmc.TabIndex = 40
        Me.lbjmc.Text = "活动名称:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(170, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "券名称:"
        '
        'lbjje
        '
        Me.lbjje.AutoSize = True
        Me.lbjje.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjje.Location = New System.Drawing.Point(260, 69)
        Me.lbjje.Name = "lbjje"
        Me.lbjje.Size = New System.Drawing.Size(64, 12)
        Me.lbjje.TabIndex = 42
        Me.lbjje.Text = "活动名称:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(170, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "券金额:"
        '
        'frmset_hyxcx_msgcent_send
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 637)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.panmain)
        Me.Name = "frmset_hyxcx_msgcent_send"
        Me.Text = "微商城--消息中心--发送消息"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panmain.ResumeLayout(False)
        Me.panmain.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pandjj.ResumeLayout(False)
        Me.pandjj.PerformLayout()
        Me.Panhd.ResumeLayout(False)
        Me.Panhd.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents Btnsendhd As System.Windows.Forms.Button
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnselect As System.Windows.Forms.Button
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbhdmc As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnselecthd As System.Windows.Forms.Button
    Friend WithEvents lbhdbh As System.Windows.Forms.Label
    Friend WithEvents pandjj As System.Windows.Forms.Panel
    Friend WithEvents btnselectdjj As System.Windows.Forms.Button
    Friend WithEvents lbljhdmc As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panhd As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnsenddjj As System.Windows.Forms.Button
    Friend WithEvents lbjje As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbjmc As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
