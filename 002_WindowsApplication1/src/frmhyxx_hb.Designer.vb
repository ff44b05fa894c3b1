<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_hb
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
        Me.LBmain = New System.Windows.Forms.Label()
        Me.txtbz_sou = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtsj_sou = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtknye_sou = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxTxm_sou = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txthykh_sou = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pansou = New System.Windows.Forms.Panel()
        Me.txtjf_sou = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtJE_LsWfQk_sou = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BtnSelect_hykh_sou = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtjf_dsg = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtJE_LsWfQk_dsg = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnSelect_hykh_dsg = New System.Windows.Forms.Button()
        Me.txtbz_dsg = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtsj_dsg = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtknye_dsg = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtxm_dsg = New System.Windows.Forms.TextBox()
        Me.txthykh_dsg = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnreadme = New System.Windows.Forms.Button()
        Me.Panel5.SuspendLayout()
        Me.pansou.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(16, 15)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(116, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员合并"
        '
        'txtbz_sou
        '
        Me.txtbz_sou.BackColor = System.Drawing.SystemColors.Control
        Me.txtbz_sou.Location = New System.Drawing.Point(129, 274)
        Me.txtbz_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.txtbz_sou.Name = "txtbz_sou"
        Me.txtbz_sou.ReadOnly = True
        Me.txtbz_sou.Size = New System.Drawing.Size(182, 25)
        Me.txtbz_sou.TabIndex = 717
        Me.txtbz_sou.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(42, 285)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 718
        Me.Label3.Text = "其它说明:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtsj_sou
        '
        Me.txtsj_sou.BackColor = System.Drawing.SystemColors.Control
        Me.txtsj_sou.Location = New System.Drawing.Point(129, 233)
        Me.txtsj_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.txtsj_sou.Name = "txtsj_sou"
        Me.txtsj_sou.ReadOnly = True
        Me.txtsj_sou.Size = New System.Drawing.Size(182, 25)
        Me.txtsj_sou.TabIndex = 715
        Me.txtsj_sou.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(72, 244)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 15)
        Me.Label5.TabIndex = 716
        Me.Label5.Text = "手机:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtknye_sou
        '
        Me.txtknye_sou.BackColor = System.Drawing.SystemColors.Control
        Me.txtknye_sou.Location = New System.Drawing.Point(129, 107)
        Me.txtknye_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.txtknye_sou.Name = "txtknye_sou"
        Me.txtknye_sou.ReadOnly = True
        Me.txtknye_sou.Size = New System.Drawing.Size(182, 25)
        Me.txtknye_sou.TabIndex = 713
        Me.txtknye_sou.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 118)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 714
        Me.Label2.Text = "卡内余额:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(550, 476)
        Me.btnok.Margin = New System.Windows.Forms.Padding(4)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(101, 43)
        Me.btnok.TabIndex = 2
        Me.btnok.Text = "&Y 开始合并"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(655, 476)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(101, 43)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 37)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 707
        Me.Label1.Text = "会员卡号:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxTxm_sou
        '
        Me.TxTxm_sou.BackColor = System.Drawing.SystemColors.Control
        Me.TxTxm_sou.Location = New System.Drawing.Point(129, 66)
        Me.TxTxm_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.TxTxm_sou.Name = "TxTxm_sou"
        Me.TxTxm_sou.ReadOnly = True
        Me.TxTxm_sou.Size = New System.Drawing.Size(182, 25)
        Me.TxTxm_sou.TabIndex = 706
        Me.TxTxm_sou.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(797, 52)
        Me.Panel5.TabIndex = 709
        '
        'txthykh_sou
        '
        Me.txthykh_sou.BackColor = System.Drawing.SystemColors.Window
        Me.txthykh_sou.Location = New System.Drawing.Point(129, 25)
        Me.txthykh_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.txthykh_sou.Name = "txthykh_sou"
        Me.txthykh_sou.Size = New System.Drawing.Size(169, 25)
        Me.txthykh_sou.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(72, 77)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 708
        Me.Label10.Text = "姓名:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pansou
        '
        Me.pansou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pansou.Controls.Add(Me.txtjf_sou)
        Me.pansou.Controls.Add(Me.Label16)
        Me.pansou.Controls.Add(Me.txtJE_LsWfQk_sou)
        Me.pansou.Controls.Add(Me.Label14)
        Me.pansou.Controls.Add(Me.BtnSelect_hykh_sou)
        Me.pansou.Controls.Add(Me.txtbz_sou)
        Me.pansou.Controls.Add(Me.Label3)
        Me.pansou.Controls.Add(Me.txtsj_sou)
        Me.pansou.Controls.Add(Me.Label5)
        Me.pansou.Controls.Add(Me.txtknye_sou)
        Me.pansou.Controls.Add(Me.Label2)
        Me.pansou.Controls.Add(Me.Label1)
        Me.pansou.Controls.Add(Me.TxTxm_sou)
        Me.pansou.Controls.Add(Me.txthykh_sou)
        Me.pansou.Controls.Add(Me.Label10)
        Me.pansou.Location = New System.Drawing.Point(34, 95)
        Me.pansou.Name = "pansou"
        Me.pansou.Size = New System.Drawing.Size(357, 359)
        Me.pansou.TabIndex = 0
        '
        'txtjf_sou
        '
        Me.txtjf_sou.BackColor = System.Drawing.SystemColors.Control
        Me.txtjf_sou.Location = New System.Drawing.Point(129, 192)
        Me.txtjf_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.txtjf_sou.Name = "txtjf_sou"
        Me.txtjf_sou.ReadOnly = True
        Me.txtjf_sou.Size = New System.Drawing.Size(182, 25)
        Me.txtjf_sou.TabIndex = 723
        Me.txtjf_sou.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(72, 203)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 15)
        Me.Label16.TabIndex = 724
        Me.Label16.Text = "积分:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtJE_LsWfQk_sou
        '
        Me.txtJE_LsWfQk_sou.BackColor = System.Drawing.SystemColors.Control
        Me.txtJE_LsWfQk_sou.Location = New System.Drawing.Point(129, 149)
        Me.txtJE_LsWfQk_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJE_LsWfQk_sou.Name = "txtJE_LsWfQk_sou"
        Me.txtJE_LsWfQk_sou.ReadOnly = True
        Me.txtJE_LsWfQk_sou.Size = New System.Drawing.Size(182, 25)
        Me.txtJE_LsWfQk_sou.TabIndex = 719
        Me.txtJE_LsWfQk_sou.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 160)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 15)
        Me.Label14.TabIndex = 720
        Me.Label14.Text = "零售欠款未付:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BtnSelect_hykh_sou
        '
        Me.BtnSelect_hykh_sou.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_hykh_sou.Location = New System.Drawing.Point(302, 23)
        Me.BtnSelect_hykh_sou.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_hykh_sou.Name = "BtnSelect_hykh_sou"
        Me.BtnSelect_hykh_sou.Size = New System.Drawing.Size(33, 29)
        Me.BtnSelect_hykh_sou.TabIndex = 1
        Me.BtnSelect_hykh_sou.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_hykh_sou.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(31, 77)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 15)
        Me.Label11.TabIndex = 730
        Me.Label11.Text = "原卡号:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(401, 77)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 15)
        Me.Label4.TabIndex = 732
        Me.Label4.Text = "新卡号:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txtjf_dsg)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.txtJE_LsWfQk_dsg)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.BtnSelect_hykh_dsg)
        Me.Panel2.Controls.Add(Me.txtbz_dsg)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtsj_dsg)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txtknye_dsg)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtxm_dsg)
        Me.Panel2.Controls.Add(Me.txthykh_dsg)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Location = New System.Drawing.Point(404, 95)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(357, 359)
        Me.Panel2.TabIndex = 1
        '
        'txtjf_dsg
        '
        Me.txtjf_dsg.BackColor = System.Drawing.SystemColors.Control
        Me.txtjf_dsg.Location = New System.Drawing.Point(129, 192)
        Me.txtjf_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.txtjf_dsg.Name = "txtjf_dsg"
        Me.txtjf_dsg.ReadOnly = True
        Me.txtjf_dsg.Size = New System.Drawing.Size(182, 25)
        Me.txtjf_dsg.TabIndex = 721
        Me.txtjf_dsg.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(72, 203)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 15)
        Me.Label15.TabIndex = 722
        Me.Label15.Text = "积分:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtJE_LsWfQk_dsg
        '
        Me.txtJE_LsWfQk_dsg.BackColor = System.Drawing.SystemColors.Control
        Me.txtJE_LsWfQk_dsg.Location = New System.Drawing.Point(129, 149)
        Me.txtJE_LsWfQk_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.txtJE_LsWfQk_dsg.Name = "txtJE_LsWfQk_dsg"
        Me.txtJE_LsWfQk_dsg.ReadOnly = True
        Me.txtJE_LsWfQk_dsg.Size = New System.Drawing.Size(182, 25)
        Me.txtJE_LsWfQk_dsg.TabIndex = 719
        Me.txtJE_LsWfQk_dsg.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 160)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 15)
        Me.Label13.TabIndex = 720
        Me.Label13.Text = "零售欠款未付:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BtnSelect_hykh_dsg
        '
        Me.BtnSelect_hykh_dsg.Image = My.Resources.Resources.放大镜
        Me.BtnSelect_hykh_dsg.Location = New System.Drawing.Point(302, 21)
        Me.BtnSelect_hykh_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_hykh_dsg.Name = "BtnSelect_hykh_dsg"
        Me.BtnSelect_hykh_dsg.Size = New System.Drawing.Size(33, 29)
        Me.BtnSelect_hykh_dsg.TabIndex = 1
        Me.BtnSelect_hykh_dsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_hykh_dsg.UseVisualStyleBackColor = True
        '
        'txtbz_dsg
        '
        Me.txtbz_dsg.BackColor = System.Drawing.SystemColors.Control
        Me.txtbz_dsg.Location = New System.Drawing.Point(129, 274)
        Me.txtbz_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.txtbz_dsg.Name = "txtbz_dsg"
        Me.txtbz_dsg.ReadOnly = True
        Me.txtbz_dsg.Size = New System.Drawing.Size(182, 25)
        Me.txtbz_dsg.TabIndex = 717
        Me.txtbz_dsg.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 285)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 718
        Me.Label6.Text = "其它说明:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtsj_dsg
        '
        Me.txtsj_dsg.BackColor = System.Drawing.SystemColors.Control
        Me.txtsj_dsg.Location = New System.Drawing.Point(129, 233)
        Me.txtsj_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.txtsj_dsg.Name = "txtsj_dsg"
        Me.txtsj_dsg.ReadOnly = True
        Me.txtsj_dsg.Size = New System.Drawing.Size(182, 25)
        Me.txtsj_dsg.TabIndex = 715
        Me.txtsj_dsg.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(72, 244)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 15)
        Me.Label7.TabIndex = 716
        Me.Label7.Text = "手机:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtknye_dsg
        '
        Me.txtknye_dsg.BackColor = System.Drawing.SystemColors.Control
        Me.txtknye_dsg.Location = New System.Drawing.Point(129, 107)
        Me.txtknye_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.txtknye_dsg.Name = "txtknye_dsg"
        Me.txtknye_dsg.ReadOnly = True
        Me.txtknye_dsg.Size = New System.Drawing.Size(182, 25)
        Me.txtknye_dsg.TabIndex = 713
        Me.txtknye_dsg.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(42, 118)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 15)
        Me.Label8.TabIndex = 714
        Me.Label8.Text = "卡内余额:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 37)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 15)
        Me.Label9.TabIndex = 707
        Me.Label9.Text = "会员卡号:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtxm_dsg
        '
        Me.txtxm_dsg.BackColor = System.Drawing.SystemColors.Control
        Me.txtxm_dsg.Location = New System.Drawing.Point(129, 66)
        Me.txtxm_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.txtxm_dsg.Name = "txtxm_dsg"
        Me.txtxm_dsg.ReadOnly = True
        Me.txtxm_dsg.Size = New System.Drawing.Size(182, 25)
        Me.txtxm_dsg.TabIndex = 706
        Me.txtxm_dsg.TabStop = False
        '
        'txthykh_dsg
        '
        Me.txthykh_dsg.BackColor = System.Drawing.SystemColors.Window
        Me.txthykh_dsg.Location = New System.Drawing.Point(129, 25)
        Me.txthykh_dsg.Margin = New System.Windows.Forms.Padding(4)
        Me.txthykh_dsg.Name = "txthykh_dsg"
        Me.txthykh_dsg.Size = New System.Drawing.Size(169, 25)
        Me.txthykh_dsg.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(72, 77)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 15)
        Me.Label12.TabIndex = 708
        Me.Label12.Text = "姓名:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnreadme
        '
        Me.btnreadme.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnreadme.Image = My.Resources.Resources.问号
        Me.btnreadme.Location = New System.Drawing.Point(2, 491)
        Me.btnreadme.Margin = New System.Windows.Forms.Padding(4)
        Me.btnreadme.Name = "btnreadme"
        Me.btnreadme.Size = New System.Drawing.Size(34, 28)
        Me.btnreadme.TabIndex = 4
        Me.btnreadme.UseVisualStyleBackColor = True
        '
        'frmhyxx_hb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(797, 536)
        Me.Controls.Add(Me.btnreadme)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.pansou)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmhyxx_hb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员合并"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pansou.ResumeLayout(False)
        Me.pansou.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents txtbz_sou As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtsj_sou As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtknye_sou As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxTxm_sou As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txthykh_sou As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pansou As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtbz_dsg As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtsj_dsg As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtknye_dsg As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtxm_dsg As System.Windows.Forms.TextBox
    Friend WithEvents txthykh_dsg As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnreadme As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_hykh_sou As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_hykh_dsg As System.Windows.Forms.Button
    Friend WithEvents txtJE_LsWfQk_sou As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtJE_LsWfQk_dsg As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtjf_dsg As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtjf_sou As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
