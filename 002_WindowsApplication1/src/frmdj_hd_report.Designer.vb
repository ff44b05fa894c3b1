<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdj_hd_report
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
        Me.DGV_no_input_sp = New System.Windows.Forms.DataGridView()
        Me.pandisp_text = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LB1 = New System.Windows.Forms.Label()
        Me.txtsx_no_input_sp = New System.Windows.Forms.TextBox()
        Me.BtnPrn_no_input_sp = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.dgv_input_err_sp = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtsx_input_err_sp = New System.Windows.Forms.TextBox()
        Me.BtnPrn_input_err_sp = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv_input_sl_sp = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtsx_input_sl_sp = New System.Windows.Forms.TextBox()
        Me.BtnPrn_input_sl_sp = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.DGV_no_input_sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pandisp_text.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgv_input_err_sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.dgv_input_sl_sp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV_no_input_sp
        '
        Me.DGV_no_input_sp.AllowDrop = True
        Me.DGV_no_input_sp.AllowUserToAddRows = False
        Me.DGV_no_input_sp.AllowUserToDeleteRows = False
        Me.DGV_no_input_sp.AllowUserToOrderColumns = True
        Me.DGV_no_input_sp.AllowUserToResizeRows = False
        Me.DGV_no_input_sp.BackgroundColor = System.Drawing.Color.White
        Me.DGV_no_input_sp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_no_input_sp.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV_no_input_sp.Location = New System.Drawing.Point(0, 119)
        Me.DGV_no_input_sp.Name = "DGV_no_input_sp"
        Me.DGV_no_input_sp.ReadOnly = True
        Me.DGV_no_input_sp.RowHeadersVisible = False
        Me.DGV_no_input_sp.RowTemplate.Height = 23
        Me.DGV_no_input_sp.Size = New System.Drawing.Size(992, 167)
        Me.DGV_no_input_sp.TabIndex = 0
        '
        'pandisp_text
        '
        Me.pandisp_text.Controls.Add(Me.Label1)
        Me.pandisp_text.Controls.Add(Me.LB1)
        Me.pandisp_text.Controls.Add(Me.txtsx_no_input_sp)
        Me.pandisp_text.Controls.Add(Me.BtnPrn_no_input_sp)
        Me.pandisp_text.Dock = System.Windows.Forms.DockStyle.Top
        Me.pandisp_text.Location = New System.Drawing.Point(0, 79)
        Me.pandisp_text.Name = "pandisp_text"
        Me.pandisp_text.Size = New System.Drawing.Size(992, 40)
        Me.pandisp_text.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(557, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "筛选内容"
        '
        'LB1
        '
        Me.LB1.AutoSize = True
        Me.LB1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LB1.Location = New System.Drawing.Point(8, 20)
        Me.LB1.Name = "LB1"
        Me.LB1.Size = New System.Drawing.Size(368, 14)
        Me.LB1.TabIndex = 0
        Me.LB1.Text = "缺少录入的商品【业务单据中有的，但是没有录入】 :"
        '
        'txtsx_no_input_sp
        '
        Me.txtsx_no_input_sp.Location = New System.Drawing.Point(618, 13)
        Me.txtsx_no_input_sp.Name = "txtsx_no_input_sp"
        Me.txtsx_no_input_sp.Size = New System.Drawing.Size(178, 21)
        Me.txtsx_no_input_sp.TabIndex = 14
        '
        'BtnPrn_no_input_sp
        '
        Me.BtnPrn_no_input_sp.AutoSize = True
        Me.BtnPrn_no_input_sp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn_no_input_sp.Location = New System.Drawing.Point(441, 8)
        Me.BtnPrn_no_input_sp.Name = "BtnPrn_no_input_sp"
        Me.BtnPrn_no_input_sp.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn_no_input_sp.TabIndex = 7
        Me.BtnPrn_no_input_sp.Text = "打印、导出"
        Me.BtnPrn_no_input_sp.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(992, 44)
        Me.Panel2.TabIndex = 15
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
        Me.Btnclose.TabIndex = 8
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 35)
        Me.Panel1.TabIndex = 13
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "核对报表"
        '
        'dgv_input_err_sp
        '
        Me.dgv_input_err_sp.AllowDrop = True
        Me.dgv_input_err_sp.AllowUserToAddRows = False
        Me.dgv_input_err_sp.AllowUserToDeleteRows = False
        Me.dgv_input_err_sp.AllowUserToOrderColumns = True
        Me.dgv_input_err_sp.AllowUserToResizeRows = False
        Me.dgv_input_err_sp.BackgroundColor = System.Drawing.Color.White
        Me.dgv_input_err_sp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_input_err_sp.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgv_input_err_sp.Location = New System.Drawing.Point(0, 326)
        Me.dgv_input_err_sp.Name = "dgv_input_err_sp"
        Me.dgv_input_err_sp.ReadOnly = True
        Me.dgv_input_err_sp.RowHeadersVisible = False
        Me.dgv_input_err_sp.RowTemplate.Height = 23
        Me.dgv_input_err_sp.Size = New System.Drawing.Size(992, 167)
        Me.dgv_input_err_sp.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtsx_input_err_sp)
        Me.Panel3.Controls.Add(Me.BtnPrn_input_err_sp)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 286)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(992, 40)
        Me.Panel3.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(557, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "筛选内容"
        '
        'txtsx_input_err_sp
        '
        Me.txtsx_input_err_sp.Location = New System.Drawing.Point(618, 12)
        Me.txtsx_input_err_sp.Name = "txtsx_input_err_sp"
        Me.txtsx_input_err_sp.Size = New System.Drawing.Size(178, 21)
        Me.txtsx_input_err_sp.TabIndex = 16
        '
        'BtnPrn_input_err_sp
        '
        Me.BtnPrn_input_err_sp.AutoSize = True
        Me.BtnPrn_input_err_sp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn_input_err_sp.Location = New System.Drawing.Point(441, 7)
        Me.BtnPrn_input_err_sp.Name = "BtnPrn_input_err_sp"
        Me.BtnPrn_input_err_sp.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn_input_err_sp.TabIndex = 8
        Me.BtnPrn_input_err_sp.Text = "打印、导出"
        Me.BtnPrn_input_err_sp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(330, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "录入了不存在的商品【业务单据中没有此商品】:"
        '
        'dgv_input_sl_sp
        '
        Me.dgv_input_sl_sp.AllowDrop = True
        Me.dgv_input_sl_sp.AllowUserToAddRows = False
        Me.dgv_input_sl_sp.AllowUserToDeleteRows = False
        Me.dgv_input_sl_sp.AllowUserToOrderColumns = True
        Me.dgv_input_sl_sp.AllowUserToResizeRows = False
        Me.dgv_input_sl_sp.BackgroundColor = System.Drawing.Color.White
        Me.dgv_input_sl_sp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_input_sl_sp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_input_sl_sp.Location = New System.Drawing.Point(0, 533)
        Me.dgv_input_sl_sp.Name = "dgv_input_sl_sp"
        Me.dgv_input_sl_sp.ReadOnly = True
        Me.dgv_input_sl_sp.RowHeadersVisible = False
        Me.dgv_input_sl_sp.RowTemplate.Height = 23
        Me.dgv_input_sl_sp.Size = New System.Drawing.Size(992, 276)
        Me.dgv_input_sl_sp.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.txtsx_input_sl_sp)
        Me.Panel4.Controls.Add(Me.BtnPrn_input_sl_sp)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 493)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 40)
        Me.Panel4.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(557, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "筛选内容"
        '
        'txtsx_input_sl_sp
        '
        Me.txtsx_input_sl_sp.Location = New System.Drawing.Point(618, 11)
        Me.txtsx_input_sl_sp.Name = "txtsx_input_sl_sp"
        Me.txtsx_input_sl_sp.Size = New System.Drawing.Size(178, 21)
        Me.txtsx_input_sl_sp.TabIndex = 16
        '
        'BtnPrn_input_sl_sp
        '
        Me.BtnPrn_input_sl_sp.AutoSize = True
        Me.BtnPrn_input_sl_sp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn_input_sl_sp.Location = New System.Drawing.Point(441, 6)
        Me.BtnPrn_input_sl_sp.Name = "BtnPrn_input_sl_sp"
        Me.BtnPrn_input_sl_sp.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn_input_sl_sp.TabIndex = 8
        Me.BtnPrn_input_sl_sp.Text = "打印、导出"
        Me.BtnPrn_input_sl_sp.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(360, 14)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "数量不对等的商品【录入数量不足、或超出单据数】:"
        '
        'frmdj_hd_report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 809)
        Me.Controls.Add(Me.dgv_input_sl_sp)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.dgv_input_err_sp)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.DGV_no_input_sp)
        Me.Controls.Add(Me.pandisp_text)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmdj_hd_report"
        Me.Text = "核对报表"
        CType(Me.DGV_no_input_sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pandisp_text.ResumeLayout(False)
        Me.pandisp_text.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgv_input_err_sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgv_input_sl_sp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV_no_input_sp As System.Windows.Forms.DataGridView
    Friend WithEvents pandisp_text As System.Windows.Forms.Panel
    Friend WithEvents LB1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtsx_no_input_sp As System.Windows.Forms.TextBox
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn_no_input_sp As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents dgv_input_err_sp As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv_input_sl_sp As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnPrn_input_err_sp As System.Windows.Forms.Button
    Friend WithEvents BtnPrn_input_sl_sp As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtsx_input_err_sp As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtsx_input_sl_sp As System.Windows.Forms.TextBox
End Class
