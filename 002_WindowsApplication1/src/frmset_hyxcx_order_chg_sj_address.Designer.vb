<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_order_chg_sj_address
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
    Friend WithEvents btnclose As System.Windows.Forms.Button

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnok As System.Windows.Forms.Button

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.txttel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtlxr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btndown_ssq_info = New System.Windows.Forms.Button()
        Me.cmbqu = New System.Windows.Forms.ComboBox()
        Me.cmbshi = New System.Windows.Forms.ComboBox()
        Me.cmbshe = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtsj = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(463, 411)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(89, 43)
        Me.btnclose.TabIndex = 8
        Me.btnclose.Text = "&C 关 闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(360, 411)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(89, 43)
        Me.btnok.TabIndex = 7
        Me.btnok.Text = "&S 保 存"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'txttel
        '
        Me.txttel.Location = New System.Drawing.Point(103, 324)
        Me.txttel.Name = "txttel"
        Me.txttel.Size = New System.Drawing.Size(168, 21)
        Me.txttel.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 329)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 739
        Me.Label5.Text = "电话:"
        '
        'txtlxr
        '
        Me.txtlxr.Location = New System.Drawing.Point(103, 244)
        Me.txtlxr.Name = "txtlxr"
        Me.txtlxr.Size = New System.Drawing.Size(168, 21)
        Me.txtlxr.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 251)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 737
        Me.Label4.Text = "收件人:"
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(103, 204)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(449, 21)
        Me.txtaddress.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 734
        Me.Label2.Text = "区:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(56, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 735
        Me.Label3.Text = "地址:"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "更改地址"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(68, 134)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 12)
        Me.Label1.TabIndex = 733
        Me.Label1.Text = "市:"
        '
        'btndown_ssq_info
        '
        Me.btndown_ssq_info.AutoSize = True
        Me.btndown_ssq_info.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndown_ssq_info.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndown_ssq_info.Location = New System.Drawing.Point(14, 425)
        Me.btndown_ssq_info.Name = "btndown_ssq_info"
        Me.btndown_ssq_info.Size = New System.Drawing.Size(123, 29)
        Me.btndown_ssq_info.TabIndex = 732
        Me.btndown_ssq_info.Text = "获取最新省市区数据"
        Me.btndown_ssq_info.UseVisualStyleBackColor = True
        '
        'cmbqu
        '
        Me.cmbqu.FormattingEnabled = True
        Me.cmbqu.Location = New System.Drawing.Point(103, 165)
        Me.cmbqu.Name = "cmbqu"
        Me.cmbqu.Size = New System.Drawing.Size(168, 20)
        Me.cmbqu.TabIndex = 2
        '
        'cmbshi
        '
        Me.cmbshi.FormattingEnabled = True
        Me.cmbshi.Location = New System.Drawing.Point(103, 126)
        Me.cmbshi.Name = "cmbshi"
        Me.cmbshi.Size = New System.Drawing.Size(168, 20)
        Me.cmbshi.TabIndex = 1
        '
        'cmbshe
        '
        Me.cmbshe.FormattingEnabled = True
        Me.cmbshe.Location = New System.Drawing.Point(103, 87)
        Me.cmbshe.Name = "cmbshe"
        Me.cmbshe.Size = New System.Drawing.Size(168, 20)
        Me.cmbshe.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(68, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 731
        Me.Label6.Text = "省:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(604, 35)
        Me.Panel1.TabIndex = 727
        '
        'txtsj
        '
        Me.txtsj.Location = New System.Drawing.Point(103, 284)
        Me.txtsj.Name = "txtsj"
        Me.txtsj.Size = New System.Drawing.Size(168, 21)
        Me.txtsj.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(56, 290)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 750
        Me.Label7.Text = "手机:"
        '
        'frmset_hyxcx_order_chg_sj_address
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 467)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtsj)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.txttel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtlxr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btndown_ssq_info)
        Me.Controls.Add(Me.cmbqu)
        Me.Controls.Add(Me.cmbshi)
        Me.Controls.Add(Me.cmbshe)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_hyxcx_order_chg_sj_address"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更改地址"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txttel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtlxr As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btndown_ssq_info As System.Windows.Forms.Button
    Friend WithEvents cmbqu As System.Windows.Forms.ComboBox
    Friend WithEvents cmbshi As System.Windows.Forms.ComboBox
    Friend WithEvents cmbshe As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtsj As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
