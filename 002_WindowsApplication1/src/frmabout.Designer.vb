<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmabout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmabout))
        Me.btnclose = New System.Windows.Forms.Button()
        Me.lbreg = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbhttp = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.picsq = New System.Windows.Forms.PictureBox()
        Me.lbsoftver = New System.Windows.Forms.Label()
        Me.ApplicationTitle = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnsoft_update = New System.Windows.Forms.Button()
        Me.lbdog_serieal_no = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanOEM_NORLEREL_CLOSE_QX = New System.Windows.Forms.Panel()
        CType(Me.picsq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnclose.Location = New System.Drawing.Point(434, 10)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(25, 19)
        Me.btnclose.TabIndex = 0
        Me.btnclose.Text = "X"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'lbreg
        '
        Me.lbreg.AutoSize = True
        Me.lbreg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbreg.ForeColor = System.Drawing.Color.Red
        Me.lbreg.Location = New System.Drawing.Point(396, 86)
        Me.lbreg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbreg.Name = "lbreg"
        Me.lbreg.Size = New System.Drawing.Size(44, 12)
        Me.lbreg.TabIndex = 58
        Me.lbreg.Text = "未注册"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(230, 211)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 16)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "邮箱:service@bookstore.example"
        '
        'lbhttp
        '
        Me.lbhttp.BackColor = System.Drawing.Color.Transparent
        Me.lbhttp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbhttp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbhttp.ForeColor = System.Drawing.Color.Gray
        Me.lbhttp.Location = New System.Drawing.Point(230, 191)
        Me.lbhttp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhttp.Name = "lbhttp"
        Me.lbhttp.Size = New System.Drawing.Size(181, 16)
        Me.lbhttp.TabIndex = 55
        Me.lbhttp.Text = "网址:www.bookstore.example"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(230, 171)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(181, 16)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "电话:000-00000000"
        '
        'picsq
        '
        Me.picsq.BackgroundImage = CType(resources.GetObject("picsq.BackgroundImage"), System.Drawing.Image)
        Me.picsq.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picsq.Location = New System.Drawing.Point(52, 38)
        Me.picsq.Margin = New System.Windows.Forms.Padding(2)
        Me.picsq.Name = "picsq"
        Me.picsq.Size = New System.Drawing.Size(87, 88)
        Me.picsq.TabIndex = 52
        Me.picsq.TabStop = False
        '
        'lbsoftver
        '
        Me.lbsoftver.BackColor = System.Drawing.Color.Transparent
        Me.lbsoftver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbsoftver.ForeColor = System.Drawing.Color.Gray
        Me.lbsoftver.Location = New System.Drawing.Point(141, 41)
        Me.lbsoftver.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbsoftver.Name = "lbsoftver"
        Me.lbsoftver.Size = New System.Drawing.Size(181, 16)
        Me.lbsoftver.TabIndex = 51
        Me.lbsoftver.Text = "软件版本 {0}.{1:00}"
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.AutoSize = True
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.Location = New System.Drawing.Point(212, 106)
        Me.ApplicationTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(253, 29)
        Me.ApplicationTitle.TabIndex = 50
        Me.ApplicationTitle.Text = "大洋图书销售管理系统"
        Me.ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(230, 151)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(181, 16)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "开发商:示例软件技术有限公司"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(230, 231)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(181, 16)
        Me.Label18.TabIndex = 59
        Me.Label18.Text = "QQ :100000"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(11, 292)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(408, 16)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "注册说明:注册正版软件提供加密狗，并提供商品资料库提高录入速度。"
        '
        'btnsoft_update
        '
        Me.btnsoft_update.AutoSize = True
        Me.btnsoft_update.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnsoft_update.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnsoft_update.Location = New System.Drawing.Point(14, 242)
        Me.btnsoft_update.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsoft_update.Name = "btnsoft_update"
        Me.btnsoft_update.Size = New System.Drawing.Size(81, 26)
        Me.btnsoft_update.TabIndex = 1
        Me.btnsoft_update.Text = "&U 软件升级"
        Me.btnsoft_update.UseVisualStyleBackColor = True
        '
        'lbdog_serieal_no
        '
        Me.lbdog_serieal_no.BackColor = System.Drawing.Color.Transparent
        Me.lbdog_serieal_no.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbdog_serieal_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbdog_serieal_no.ForeColor = System.Drawing.Color.Gray
        Me.lbdog_serieal_no.Location = New System.Drawing.Point(230, 250)
        Me.lbdog_serieal_no.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbdog_serieal_no.Name = "lbdog_serieal_no"
        Me.lbdog_serieal_no.Size = New System.Drawing.Size(181, 16)
        Me.lbdog_serieal_no.TabIndex = 63
        Me.lbdog_serieal_no.Text = "锁 :100000"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(230, 270)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 16)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "支持微信、支付宝的扫码收款"
        '
        'PanOEM_NORLEREL_CLOSE_QX
        '
        Me.PanOEM_NORLEREL_CLOSE_QX.Location = New System.Drawing.Point(52, 4)
        Me.PanOEM_NORLEREL_CLOSE_QX.Name = "PanOEM_NORLEREL_CLOSE_QX"
        Me.PanOEM_NORLEREL_CLOSE_QX.Size = New System.Drawing.Size(87, 31)
        Me.PanOEM_NORLEREL_CLOSE_QX.TabIndex = 65
        '
        'frmabout
        '
        Me.AcceptButton = Me.btnclose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(467, 312)
        Me.ControlBox = false
        Me.Controls.Add(Me.PanOEM_NORLEREL_CLOSE_QX)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbdog_serieal_no)
        Me.Controls.Add(Me.btnsoft_update)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lbreg)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbhttp)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.picsq)
        Me.Controls.Add(Me.lbsoftver)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.Controls.Add(Me.btnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmabout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picsq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents lbreg As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbhttp As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents picsq As System.Windows.Forms.PictureBox
    Friend WithEvents lbsoftver As System.Windows.Forms.Label
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnsoft_update As System.Windows.Forms.Button
    Friend WithEvents lbdog_serieal_no As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanOEM_NORLEREL_CLOSE_QX As System.Windows.Forms.Panel
End Class
