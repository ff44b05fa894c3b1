<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hy_jjfs_splbhylbzk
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
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.lbcurr_select_splb = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGVhylb = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Pansplb = New System.Windows.Forms.Panel()
        Me.dgvsplb = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.chkhy_jjfs_splbhylbzk_dec_lszk = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chkhy_jjfs_splbhylbzk_x_lszk = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btndel = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbstorename = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbstorename = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGVhylb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Pansplb.SuspendLayout()
        CType(Me.dgvsplb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(79, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 1
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(988, 40)
        Me.Panel2.TabIndex = 0
        '
        'BtnSave
        '
        Me.BtnSave.AutoSize = True
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(4, 5)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 30)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.Text = "&S 保存"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'lbcurr_select_splb
        '
        Me.lbcurr_select_splb.AutoSize = True
        Me.lbcurr_select_splb.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbcurr_select_splb.Location = New System.Drawing.Point(141, 10)
        Me.lbcurr_select_splb.Name = "lbcurr_select_splb"
        Me.lbcurr_select_splb.Size = New System.Drawing.Size(26, 12)
        Me.lbcurr_select_splb.TabIndex = 2
        Me.lbcurr_select_splb.Text = "222"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(261, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "按商品类别对会员类别打折"
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(992, 44)
        Me.Pan_btn.TabIndex = 672
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 35)
        Me.Panel1.TabIndex = 674
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGVhylb)
        Me.Panel4.Controls.Add(Me.Panel3)
        Me.Panel4.Controls.Add(Me.Splitter1)
        Me.Panel4.Controls.Add(Me.Pansplb)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 153)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 241)
        Me.Panel4.TabIndex = 675
        '
        'DGVhylb
        '
        Me.DGVhylb.AllowDrop = True
        Me.DGVhylb.AllowUserToAddRows = False
        Me.DGVhylb.AllowUserToDeleteRows = False
        Me.DGVhylb.AllowUserToOrderColumns = True
        Me.DGVhylb.AllowUserToResizeRows = False
        Me.DGVhylb.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGVhylb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVhylb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVhylb.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVhylb.Location = New System.Drawing.Point(241, 37)
        Me.DGVhylb.Name = "DGVhylb"
        Me.DGVhylb.ReadOnly = True
        Me.DGVhylb.RowTemplate.Height = 23
        Me.DGVhylb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVhylb.Size = New System.Drawing.Size(751, 204)
        Me.DGVhylb.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lbstorename)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.lbcurr_select_splb)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(241, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(751, 37)
        Me.Panel3.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "当前选中的商品类别:"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(235, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(6, 241)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'Pansplb
        '
        Me.Pansplb.Controls.Add(Me.dgvsplb)
        Me.Pansplb.Dock = System.Windows.Forms.DockStyle.Left
        Me.Pansplb.Location = New System.Drawing.Point(0, 0)
        Me.Pansplb.Name = "Pansplb"
        Me.Pansplb.Size = New System.Drawing.Size(235, 241)
        Me.Pansplb.TabIndex = 3
        '
        'dgvsplb
        '
        Me.dgvsplb.AllowDrop = True
        Me.dgvsplb.AllowUserToAddRows = False
        Me.dgvsplb.AllowUserToDeleteRows = False
        Me.dgvsplb.AllowUserToOrderColumns = True
        Me.dgvsplb.AllowUserToResizeRows = False
        Me.dgvsplb.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgvsplb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvsplb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvsplb.Location = New System.Drawing.Point(0, 0)
        Me.dgvsplb.Name = "dgvsplb"
        Me.dgvsplb.ReadOnly = True
        Me.dgvsplb.RowTemplate.Height = 23
        Me.dgvsplb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvsplb.Size = New System.Drawing.Size(235, 241)
        Me.dgvsplb.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(12, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(293, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "折扣说明：1.先选择门店【默认是所有门店统一折扣】"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.chkhy_jjfs_splbhylbzk_dec_lszk)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.chkhy_jjfs_splbhylbzk_x_lszk)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 394)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(992, 285)
        Me.Panel5.TabIndex = 676
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(72, 227)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(773, 12)
        Me.Label6.TabIndex = 231
        Me.Label6.Text = "3.如果要取消这个门店的折扣方案，则先选中这个门店名称，再按右边的【删除此门店折扣方案】按钮。删除之后此门店就使用所有门店统一折扣"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(72, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(521, 12)
        Me.Label5.TabIndex = 230
        Me.Label5.Text = "2.如果需要指定门店不同的折扣，则选中这个门店，然后设置表格中的折扣。再按【保存】按钮。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(12, 251)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(389, 12)
        Me.Label4.TabIndex = 229
        Me.Label4.Text = "操作方法：鼠标点选左边的商品类别，然后对右表里的会员类别设置折扣"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(104, 145)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(413, 12)
        Me.Label41.TabIndex = 228
        Me.Label41.Text = "如果金卡会员的折扣=0.07 , 则 零售的实际交易折扣 = 0.95 - 0.07 = 0.88"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(104, 130)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(425, 12)
        Me.Label43.TabIndex = 227
        Me.Label43.Text = "如果普通卡会员的折扣=0.05 , 则 零售的实际交易折扣 = 0.95 - 0.05 = 0.90"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(79, 113)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(215, 12)
        Me.Label44.TabIndex = 226
        Me.Label44.Text = "例: 商品定价: 10元 , 零售折扣: 0.95"
        '
        'chkhy_jjfs_splbhylbzk_dec_lszk
        '
        Me.chkhy_jjfs_splbhylbzk_dec_lszk.AutoSize = True
        Me.chkhy_jjfs_splbhylbzk_dec_lszk.Location = New System.Drawing.Point(16, 94)
        Me.chkhy_jjfs_splbhylbzk_dec_lszk.Name = "chkhy_jjfs_splbhylbzk_dec_lszk"
        Me.chkhy_jjfs_splbhylbzk_dec_lszk.Size = New System.Drawing.Size(516, 16)
        Me.chkhy_jjfs_splbhylbzk_dec_lszk.TabIndex = 225
        Me.chkhy_jjfs_splbhylbzk_dec_lszk.Text = "勾选 : 【折上折】 ，商品的零售实际交易折扣 = 档案中的零售折扣 - 会员类别对应的折扣"
        Me.chkhy_jjfs_splbhylbzk_dec_lszk.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(105, 65)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(413, 12)
        Me.Label39.TabIndex = 224
        Me.Label39.Text = "如果金卡会员的折扣=0.80 , 则 零售的实际交易折扣 = 0.95 x 0.80 = 0.76"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(105, 50)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(431, 12)
        Me.Label38.TabIndex = 223
        Me.Label38.Text = "如果普通卡会员的折扣=0.90 , 则 零售的实际交易折扣 = 0.95 X 0.90 = 0.855"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(80, 33)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(215, 12)
        Me.Label37.TabIndex = 222
        Me.Label37.Text = "例: 商品定价: 10元 , 零售折扣: 0.95"
        '
        'chkhy_jjfs_splbhylbzk_x_lszk
        '
        Me.chkhy_jjfs_splbhylbzk_x_lszk.AutoSize = True
        Me.chkhy_jjfs_splbhylbzk_x_lszk.Location = New System.Drawing.Point(16, 14)
        Me.chkhy_jjfs_splbhylbzk_x_lszk.Name = "chkhy_jjfs_splbhylbzk_x_lszk"
        Me.chkhy_jjfs_splbhylbzk_x_lszk.Size = New System.Drawing.Size(516, 16)
        Me.chkhy_jjfs_splbhylbzk_x_lszk.TabIndex = 221
        Me.chkhy_jjfs_splbhylbzk_x_lszk.Text = "勾选 : 【折上折】 ，商品的零售实际交易折扣 = 档案中的零售折扣 X 会员类别对应的折扣"
        Me.chkhy_jjfs_splbhylbzk_x_lszk.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btndel)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.cmbstorename)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 79)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(992, 74)
        Me.Panel6.TabIndex = 677
        '
        'btndel
        '
        Me.btndel.AutoSize = True
        Me.btndel.Location = New System.Drawing.Point(327, 9)
        Me.btndel.Name = "btndel"
        Me.btndel.Size = New System.Drawing.Size(127, 29)
        Me.btndel.TabIndex = 4
        Me.btndel.Text = "删除此门店折扣方案"
        Me.btndel.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(311, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "2.设置商品类别对应的会员类别的折扣：         3.保存"
        '
        'cmbstorename
        '
        Me.cmbstorename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstorename.FormattingEnabled = True
        Me.cmbstorename.Location = New System.Drawing.Point(84, 14)
        Me.cmbstorename.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbstorename.Name = "cmbstorename"
        Me.cmbstorename.Size = New System.Drawing.Size(233, 20)
        Me.cmbstorename.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "1.选择门店："
        '
        'lbstorename
        '
        Me.lbstorename.AutoSize = True
        Me.lbstorename.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbstorename.Location = New System.Drawing.Point(429, 10)
        Me.lbstorename.Name = "lbstorename"
        Me.lbstorename.Size = New System.Drawing.Size(26, 12)
        Me.lbstorename.TabIndex = 4
        Me.lbstorename.Text = "222"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(300, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "当前选中的门店:"
        '
        'frmset_hy_jjfs_splbhylbzk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(992, 679)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_hy_jjfs_splbhylbzk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "按商品类别对会员类别打折"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGVhylb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Pansplb.ResumeLayout(False)
        CType(Me.dgvsplb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DGVhylb As System.Windows.Forms.DataGridView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Pansplb As System.Windows.Forms.Panel
    Friend WithEvents dgvsplb As System.Windows.Forms.DataGridView
    Friend WithEvents lbcurr_select_splb As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents chkhy_jjfs_splbhylbzk_dec_lszk As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chkhy_jjfs_splbhylbzk_x_lszk As System.Windows.Forms.CheckBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbstorename As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btndel As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbstorename As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
