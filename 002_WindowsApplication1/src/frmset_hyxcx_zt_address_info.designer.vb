<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_zt_address_info
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.btndown_ssq_info = New System.Windows.Forms.Button()
        Me.cmbqu = New System.Windows.Forms.ComboBox()
        Me.cmbshi = New System.Windows.Forms.ComboBox()
        Me.cmbshe = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.txtlxr = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txttel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.chkdefault_address_flag = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbckname = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbstorename = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(581, 35)
        Me.Panel1.TabIndex = 58
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(198, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商家提供的自提地址"
        '
        'btndown_ssq_info
        '
        Me.btndown_ssq_info.AutoSize = True
        Me.btndown_ssq_info.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btndown_ssq_info.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndown_ssq_info.Location = New System.Drawing.Point(14, 408)
        Me.btndown_ssq_info.Name = "btndown_ssq_info"
        Me.btndown_ssq_info.Size = New System.Drawing.Size(123, 29)
        Me.btndown_ssq_info.TabIndex = 704
        Me.btndown_ssq_info.Text = "获取最新省市区数据"
        Me.btndown_ssq_info.UseVisualStyleBackColor = True
        '
        'cmbqu
        '
        Me.cmbqu.FormattingEnabled = True
        Me.cmbqu.Location = New System.Drawing.Point(103, 146)
        Me.cmbqu.Name = "cmbqu"
        Me.cmbqu.Size = New System.Drawing.Size(168, 20)
        Me.cmbqu.TabIndex = 702
        '
        'cmbshi
        '
        Me.cmbshi.FormattingEnabled = True
        Me.cmbshi.Location = New System.Drawing.Point(103, 108)
        Me.cmbshi.Name = "cmbshi"
        Me.cmbshi.Size = New System.Drawing.Size(168, 20)
        Me.cmbshi.TabIndex = 701
        '
        'cmbshe
        '
        Me.cmbshe.FormattingEnabled = True
        Me.cmbshe.Location = New System.Drawing.Point(103, 70)
        Me.cmbshe.Name = "cmbshe"
        Me.cmbshe.Size = New System.Drawing.Size(168, 20)
        Me.cmbshe.TabIndex = 700
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(68, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 12)
        Me.Label6.TabIndex = 703
        Me.Label6.Text = "省:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(68, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 12)
        Me.Label1.TabIndex = 705
        Me.Label1.Text = "市:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 12)
        Me.Label2.TabIndex = 706
        Me.Label2.Text = "区:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(56, 192)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 707
        Me.Label3.Text = "地址:"
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(103, 184)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(449, 21)
        Me.txtaddress.TabIndex = 708
        '
        'txtlxr
        '
        Me.txtlxr.Location = New System.Drawing.Point(103, 223)
        Me.txtlxr.Name = "txtlxr"
        Me.txtlxr.Size = New System.Drawing.Size(168, 21)
        Me.txtlxr.TabIndex = 710
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 230)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 709
        Me.Label4.Text = "联系人:"
        '
        'txttel
        '
        Me.txttel.Location = New System.Drawing.Point(103, 262)
        Me.txttel.Name = "txttel"
        Me.txttel.Size = New System.Drawing.Size(168, 21)
        Me.txttel.TabIndex = 712
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 268)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 711
        Me.Label5.Text = "电话:"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(360, 394)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(89, 43)
        Me.btnok.TabIndex = 713
        Me.btnok.Text = "&S 保 存"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(463, 394)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(89, 43)
        Me.btnclose.TabIndex = 714
        Me.btnclose.Text = "&C 关 闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'chkdefault_address_flag
        '
        Me.chkdefault_address_flag.AutoSize = True
        Me.chkdefault_address_flag.Location = New System.Drawing.Point(318, 74)
        Me.chkdefault_address_flag.Name = "chkdefault_address_flag"
        Me.chkdefault_address_flag.Size = New System.Drawing.Size(96, 16)
        Me.chkdefault_address_flag.TabIndex = 715
        Me.chkdefault_address_flag.Text = "默认提货地址"
        Me.chkdefault_address_flag.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(56, 307)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 723
        Me.Label8.Text = "仓库:"
        '
        'cmbckname
        '
        Me.cmbckname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbckname.FormattingEnabled = True
        Me.cmbckname.Location = New System.Drawing.Point(103, 299)
        Me.cmbckname.Name = "cmbckname"
        Me.cmbckname.Size = New System.Drawing.Size(168, 20)
        Me.cmbckname.TabIndex = 722
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 345)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 721
        Me.Label7.Text = "门店名称:"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(12, 477)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(545, 12)
        Me.Label9.TabIndex = 724
        Me.Label9.Text = "客户下单时选择这个自提地址，库存就从对应的这个仓库扣减，并且销售也记录在这个仓库对应的门店"
        '
        'lbstorename
        '
        Me.lbstorename.AutoSize = True
        Me.lbstorename.Location = New System.Drawing.Point(101, 345)
        Me.lbstorename.Name = "lbstorename"
        Me.lbstorename.Size = New System.Drawing.Size(59, 12)
        Me.lbstorename.TabIndex = 725
        Me.lbstorename.Text = "门店名称:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(12, 498)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(299, 12)
        Me.Label10.TabIndex = 726
        Me.Label10.Text = "订单的自提地址信息,也可以在订单生成后，再进行修改"
        '
        'frmset_hyxcx_zt_address_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(581, 521)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbstorename)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbckname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.chkdefault_address_flag)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.txttel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtlxr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btndown_ssq_info)
        Me.Controls.Add(Me.cmbqu)
        Me.Controls.Add(Me.cmbshi)
        Me.Controls.Add(Me.cmbshe)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmset_hyxcx_zt_address_info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商家提供的自提地址"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents btndown_ssq_info As System.Windows.Forms.Button
    Friend WithEvents cmbqu As System.Windows.Forms.ComboBox
    Friend WithEvents cmbshi As System.Windows.Forms.ComboBox
    Friend WithEvents cmbshe As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents txtlxr As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txttel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents chkdefault_address_flag As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbckname As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbstorename As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
