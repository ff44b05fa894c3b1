<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_lib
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
        Me.btnabout = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbsplib_use_flag_yxq = New System.Windows.Forms.Label()
        Me.cmbDoc_Yw_NewAdd = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chknewadd_zc = New System.Windows.Forms.CheckBox()
        Me.chknewadd_by = New System.Windows.Forms.CheckBox()
        Me.chknewadd_bs = New System.Windows.Forms.CheckBox()
        Me.chknewadd_pd = New System.Windows.Forms.CheckBox()
        Me.chknewadd_pf = New System.Windows.Forms.CheckBox()
        Me.chknewadd_jh = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chklib_down_db = New System.Windows.Forms.CheckBox()
        Me.chklib_down_sjyd = New System.Windows.Forms.CheckBox()
        Me.chklib_down_pf = New System.Windows.Forms.CheckBox()
        Me.chklib_down_doc = New System.Windows.Forms.CheckBox()
        Me.chklib_down_pd = New System.Windows.Forms.CheckBox()
        Me.chklib_down_jh = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkSPLIB_Use = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnabout
        '
        Me.btnabout.Location = New System.Drawing.Point(402, 295)
        Me.btnabout.Name = "btnabout"
        Me.btnabout.Size = New System.Drawing.Size(96, 30)
        Me.btnabout.TabIndex = 158
        Me.btnabout.Text = "联系我们"
        Me.btnabout.UseVisualStyleBackColor = True
        Me.btnabout.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(45, 310)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(338, 12)
        Me.Label4.TabIndex = 157
        Me.Label4.Text = "ID号都是由开发商分配给用户的唯一编码,请与开发商联系"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Visible = False
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(72, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "商品库"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnclose)
        Me.Panel7.Controls.Add(Me.btnsave)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel7.Size = New System.Drawing.Size(649, 40)
        Me.Panel7.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(101, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.AutoSize = True
        Me.btnsave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(4, 5)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(97, 30)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "检查并保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 35)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(779, 44)
        Me.Panel6.TabIndex = 156
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(779, 35)
        Me.Panel1.TabIndex = 155
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lbsplib_use_flag_yxq)
        Me.Panel4.Controls.Add(Me.btnabout)
        Me.Panel4.Controls.Add(Me.cmbDoc_Yw_NewAdd)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.chknewadd_zc)
        Me.Panel4.Controls.Add(Me.chknewadd_by)
        Me.Panel4.Controls.Add(Me.chknewadd_bs)
        Me.Panel4.Controls.Add(Me.chknewadd_pd)
        Me.Panel4.Controls.Add(Me.chknewadd_pf)
        Me.Panel4.Controls.Add(Me.chknewadd_jh)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.chklib_down_db)
        Me.Panel4.Controls.Add(Me.chklib_down_sjyd)
        Me.Panel4.Controls.Add(Me.chklib_down_pf)
        Me.Panel4.Controls.Add(Me.chklib_down_doc)
        Me.Panel4.Controls.Add(Me.chklib_down_pd)
        Me.Panel4.Controls.Add(Me.chklib_down_jh)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.chkSPLIB_Use)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Location = New System.Drawing.Point(22, 117)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(729, 247)
        Me.Panel4.TabIndex = 159
        '
        'lbsplib_use_flag_yxq
        '
        Me.lbsplib_use_flag_yxq.AutoSize = True
        Me.lbsplib_use_flag_yxq.Font = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbsplib_use_flag_yxq.ForeColor = System.Drawing.Color.Red
        Me.lbsplib_use_flag_yxq.Location = New System.Drawing.Point(121, 248)
        Me.lbsplib_use_flag_yxq.Name = "lbsplib_use_flag_yxq"
        Me.lbsplib_use_flag_yxq.Size = New System.Drawing.Size(130, 15)
        Me.lbsplib_use_flag_yxq.TabIndex = 249
        Me.lbsplib_use_flag_yxq.Text = "增强版商品库 : "
        Me.lbsplib_use_flag_yxq.Visible = False
        '
        'cmbDoc_Yw_NewAdd
        '
        Me.cmbDoc_Yw_NewAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoc_Yw_NewAdd.FormattingEnabled = True
        Me.cmbDoc_Yw_NewAdd.Location = New System.Drawing.Point(179, 190)
        Me.cmbDoc_Yw_NewAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbDoc_Yw_NewAdd.Name = "cmbDoc_Yw_NewAdd"
        Me.cmbDoc_Yw_NewAdd.Size = New System.Drawing.Size(384, 20)
        Me.cmbDoc_Yw_NewAdd.TabIndex = 247
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(77, 194)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(95, 12)
        Me.Label20.TabIndex = 248
        Me.Label20.Text = "新增商品的方式:"
        '
        'chknewadd_zc
        '
        Me.chknewadd_zc.AutoSize = True
        Me.chknewadd_zc.Location = New System.Drawing.Point(424, 164)
        Me.chknewadd_zc.Margin = New System.Windows.Forms.Padding(2)
        Me.chknewadd_zc.Name = "chknewadd_zc"
        Me.chknewadd_zc.Size = New System.Drawing.Size(48, 16)
        Me.chknewadd_zc.TabIndex = 246
        Me.chknewadd_zc.Text = "转仓"
        Me.chknewadd_zc.UseVisualStyleBackColor = True
        '
        'chknewadd_by
        '
        Me.chknewadd_by.AutoSize = True
        Me.chknewadd_by.Location = New System.Drawing.Point(364, 164)
        Me.chknewadd_by.Margin = New System.Windows.Forms.Padding(2)
        Me.chknewadd_by.Name = "chknewadd_by"
        Me.chknewadd_by.Size = New System.Drawing.Size(48, 16)
        Me.chknewadd_by.TabIndex = 245
        Me.chknewadd_by.Text = "报溢"
        Me.chknewadd_by.UseVisualStyleBackColor = True
        '
        'chknewadd_bs
        '
        Me.chknewadd_bs.AutoSize = True
        Me.chknewadd_bs.Location = New System.Drawing.Point(304, 164)
        Me.chknewadd_bs.Margin = New System.Windows.Forms.Padding(2)
        Me.chknewadd_bs.Name = "chknewadd_bs"
        Me.chknewadd_bs.Size = New System.Drawing.Size(48, 16)
        Me.chknewadd_bs.TabIndex = 244
        Me.chknewadd_bs.Text = "报损"
        Me.chknewadd_bs.UseVisualStyleBackColor = True
        '
        'chknewadd_pd
        '
        Me.chknewadd_pd.AutoSize = True
        Me.chknewadd_pd.Location = New System.Drawing.Point(244, 164)
        Me.chknewadd_pd.Margin = New System.Windows.Forms.Padding(2)
        Me.chknewadd_pd.Name = "chknewadd_pd"
        Me.chknewadd_pd.Size = New System.Drawing.Size(48, 16)
        Me.chknewadd_pd.TabIndex = 243
        Me.chknewadd_pd.Text = "盘点"
        Me.chknewadd_pd.UseVisualStyleBackColor = True
        '
        'chknewadd_pf
        '
        Me.chknewadd_pf.AutoSize = True
        Me.chknewadd_pf.Location = New System.Drawing.Point(162, 164)
        Me.chknewadd_pf.Margin = New System.Windows.Forms.Padding(2)
        Me.chknewadd_pf.Name = "chknewadd_pf"
        Me.chknewadd_pf.Size = New System.Drawing.Size(72, 16)
        Me.chknewadd_pf.TabIndex = 242
        Me.chknewadd_pf.Text = "批发销售"
        Me.chknewadd_pf.UseVisualStyleBackColor = True
        '
        'chknewadd_jh
        '
        Me.chknewadd_jh.AutoSize = True
        Me.chknewadd_jh.Location = New System.Drawing.Point(79, 164)
        Me.chknewadd_jh.Margin = New System.Windows.Forms.Padding(2)
        Me.chknewadd_jh.Name = "chknewadd_jh"
        Me.chknewadd_jh.Size = New System.Drawing.Size(72, 16)
        Me.chknewadd_jh.TabIndex = 241
        Me.chknewadd_jh.Text = "采购进货"
        Me.chknewadd_jh.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(54, 142)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(443, 12)
        Me.Label19.TabIndex = 240
        Me.Label19.Text = "当业务单据输入条码不能匹配到商品,也不能从书库中匹配到商品,则提示新增商品:"
        '
        'chklib_down_db
        '
        Me.chklib_down_db.AutoSize = True
        Me.chklib_down_db.Location = New System.Drawing.Point(514, 107)
        Me.chklib_down_db.Margin = New System.Windows.Forms.Padding(2)
        Me.chklib_down_db.Name = "chklib_down_db"
        Me.chklib_down_db.Size = New System.Drawing.Size(60, 16)
        Me.chklib_down_db.TabIndex = 131
        Me.chklib_down_db.Text = "调拨单"
        Me.chklib_down_db.UseVisualStyleBackColor = True
        '
        'chklib_down_sjyd
        '
        Me.chklib_down_sjyd.AutoSize = True
        Me.chklib_down_sjyd.Location = New System.Drawing.Point(427, 107)
        Me.chklib_down_sjyd.Margin = New System.Windows.Forms.Padding(2)
        Me.chklib_down_sjyd.Name = "chklib_down_sjyd"
        Me.chklib_down_sjyd.Size = New System.Drawing.Size(72, 16)
        Me.chklib_down_sjyd.TabIndex = 129
        Me.chklib_down_sjyd.Text = "图书预订"
        Me.chklib_down_sjyd.UseVisualStyleBackColor = True
        '
        'chklib_down_pf
        '
        Me.chklib_down_pf.AutoSize = True
        Me.chklib_down_pf.Location = New System.Drawing.Point(340, 107)
        Me.chklib_down_pf.Margin = New System.Windows.Forms.Padding(2)
        Me.chklib_down_pf.Name = "chklib_down_pf"
        Me.chklib_down_pf.Size = New System.Drawing.Size(72, 16)
        Me.chklib_down_pf.TabIndex = 135
        Me.chklib_down_pf.Text = "批发销售"
        Me.chklib_down_pf.UseVisualStyleBackColor = True
        '
        'chklib_down_doc
        '
        Me.chklib_down_doc.AutoSize = True
        Me.chklib_down_doc.Checked = True
        Me.chklib_down_doc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chklib_down_doc.Location = New System.Drawing.Point(79, 107)
        Me.chklib_down_doc.Margin = New System.Windows.Forms.Padding(2)
        Me.chklib_down_doc.Name = "chklib_down_doc"
        Me.chklib_down_doc.Size = New System.Drawing.Size(72, 16)
        Me.chklib_down_doc.TabIndex = 132
        Me.chklib_down_doc.Text = "商品档案"
        Me.chklib_down_doc.UseVisualStyleBackColor = True
        '
        'chklib_down_pd
        '
        Me.chklib_down_pd.AutoSize = True
        Me.chklib_down_pd.Location = New System.Drawing.Point(253, 107)
        Me.chklib_down_pd.Margin = New System.Windows.Forms.Padding(2)
        Me.chklib_down_pd.Name = "chklib_down_pd"
        Me.chklib_down_pd.Size = New System.Drawing.Size(72, 16)
        Me.chklib_down_pd.TabIndex = 134
        Me.chklib_down_pd.Text = "库存盘点"
        Me.chklib_down_pd.UseVisualStyleBackColor = True
        '
        'chklib_down_jh
        '
        Me.chklib_down_jh.AutoSize = True
        Me.chklib_down_jh.Location = New System.Drawing.Point(166, 107)
        Me.chklib_down_jh.Margin = New System.Windows.Forms.Padding(2)
        Me.chklib_down_jh.Name = "chklib_down_jh"
        Me.chklib_down_jh.Size = New System.Drawing.Size(72, 16)
        Me.chklib_down_jh.TabIndex = 133
        Me.chklib_down_jh.Text = "采购进货"
        Me.chklib_down_jh.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(54, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(407, 12)
        Me.Label18.TabIndex = 130
        Me.Label18.Text = "业务窗口录入条形码，如果不能找到商品，则自动从书库匹配并下载到本机:"
        '
        'chkSPLIB_Use
        '
        Me.chkSPLIB_Use.AutoSize = True
        Me.chkSPLIB_Use.Location = New System.Drawing.Point(33, 56)
        Me.chkSPLIB_Use.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSPLIB_Use.Name = "chkSPLIB_Use"
        Me.chkSPLIB_Use.Size = New System.Drawing.Size(450, 16)
        Me.chkSPLIB_Use.TabIndex = 128
        Me.chkSPLIB_Use.Text = "启用远程书库 【启用后扫描条形码软件会自动下载商品信息，减少录入工作量】"
        Me.chkSPLIB_Use.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(54, 284)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(467, 12)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "付费版的商品库提供的信息更加全面（图书类、文具类、商超类等）、新品及时更新。 "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(11, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(221, 12)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "商品库 : 提供远程商品资料库的下载"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 12)
        Me.Label7.TabIndex = 121
        Me.Label7.Text = "增强版商品库 : "
        Me.Label7.Visible = False
        '
        'frmset_lib
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 402)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_lib"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品库"
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnabout As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents chkSPLIB_Use As System.Windows.Forms.CheckBox
    Friend WithEvents chklib_down_db As System.Windows.Forms.CheckBox
    Friend WithEvents chklib_down_sjyd As System.Windows.Forms.CheckBox
    Friend WithEvents chklib_down_pf As System.Windows.Forms.CheckBox
    Friend WithEvents chklib_down_doc As System.Windows.Forms.CheckBox
    Friend WithEvents chklib_down_pd As System.Windows.Forms.CheckBox
    Friend WithEvents chklib_down_jh As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbDoc_Yw_NewAdd As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chknewadd_zc As System.Windows.Forms.CheckBox
    Friend WithEvents chknewadd_by As System.Windows.Forms.CheckBox
    Friend WithEvents chknewadd_bs As System.Windows.Forms.CheckBox
    Friend WithEvents chknewadd_pd As System.Windows.Forms.CheckBox
    Friend WithEvents chknewadd_pf As System.Windows.Forms.CheckBox
    Friend WithEvents chknewadd_jh As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbsplib_use_flag_yxq As System.Windows.Forms.Label
End Class
