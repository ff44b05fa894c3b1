<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_pj_info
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
        Me.lbhf_rqsj_str = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbhf_gh = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UC_imglist_hf = New WindowsApplication1.UC_imglist()
        Me.rtbhf_remark = New System.Windows.Forms.RichTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbfk_rqsj = New System.Windows.Forms.Label()
        Me.lbhykh = New System.Windows.Forms.Label()
        Me.btnlookhy = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.UC_imglist_fk = New WindowsApplication1.UC_imglist()
        Me.rtbfk_remark = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbbh = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnlooksp = New System.Windows.Forms.Button()
        Me.rtxspinfo = New System.Windows.Forms.RichTextBox()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbhf_rqsj_str
        '
        Me.lbhf_rqsj_str.AutoSize = True
        Me.lbhf_rqsj_str.Location = New System.Drawing.Point(649, 663)
        Me.lbhf_rqsj_str.Name = "lbhf_rqsj_str"
        Me.lbhf_rqsj_str.Size = New System.Drawing.Size(41, 12)
        Me.lbhf_rqsj_str.TabIndex = 720
        Me.lbhf_rqsj_str.Text = "原编号"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(584, 663)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 719
        Me.Label11.Text = "回复时间:"
        '
        'lbhf_gh
        '
        Me.lbhf_gh.AutoSize = True
        Me.lbhf_gh.Location = New System.Drawing.Point(649, 636)
        Me.lbhf_gh.Name = "lbhf_gh"
        Me.lbhf_gh.Size = New System.Drawing.Size(41, 12)
        Me.lbhf_gh.TabIndex = 718
        Me.lbhf_gh.Text = "原编号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(584, 636)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 717
        Me.Label6.Text = "回复工号:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(10, 202)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 20)
        Me.Label10.TabIndex = 716
        Me.Label10.Text = "反馈"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(582, 202)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 20)
        Me.Label9.TabIndex = 715
        Me.Label9.Text = "回复"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(584, 456)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 714
        Me.Label3.Text = "回复图片:"
        '
        'UC_imglist_hf
        '
        Me.UC_imglist_hf.Location = New System.Drawing.Point(651, 456)
        Me.UC_imglist_hf.Max_pic_num = 1
        Me.UC_imglist_hf.Name = "UC_imglist_hf"
        Me.UC_imglist_hf.Only_look_flag = False
        Me.UC_imglist_hf.Size = New System.Drawing.Size(460, 163)
        Me.UC_imglist_hf.TabIndex = 713
        '
        'rtbhf_remark
        '
        Me.rtbhf_remark.Location = New System.Drawing.Point(651, 237)
        Me.rtbhf_remark.MaxLength = 500
        Me.rtbhf_remark.Name = "rtbhf_remark"
        Me.rtbhf_remark.Size = New System.Drawing.Size(460, 201)
        Me.rtbhf_remark.TabIndex = 712
        Me.rtbhf_remark.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(584, 237)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 711
        Me.Label8.Text = "回复内容:"
        '
        'lbfk_rqsj
        '
        Me.lbfk_rqsj.AutoSize = True
        Me.lbfk_rqsj.Location = New System.Drawing.Point(77, 147)
        Me.lbfk_rqsj.Name = "lbfk_rqsj"
        Me.lbfk_rqsj.Size = New System.Drawing.Size(41, 12)
        Me.lbfk_rqsj.TabIndex = 710
        Me.lbfk_rqsj.Text = "原编号"
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Location = New System.Drawing.Point(77, 122)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(41, 12)
        Me.lbhykh.TabIndex = 709
        Me.lbhykh.Text = "原编号"
        '
        'btnlookhy
        '
        Me.btnlookhy.Location = New System.Drawing.Point(259, 115)
        Me.btnlookhy.Name = "btnlookhy"
        Me.btnlookhy.Size = New System.Drawing.Size(79, 27)
        Me.btnlookhy.TabIndex = 708
        Me.btnlookhy.Text = "查看会员"
        Me.btnlookhy.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 707
        Me.Label5.Text = "评价单号:"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 35)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1131, 44)
        Me.Panel6.TabIndex = 706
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
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(79, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 30)
        Me.btnclose.TabIndex = 1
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
        Me.btnsave.Size = New System.Drawing.Size(75, 30)
        Me.btnsave.TabIndex = 0
        Me.btnsave.Text = "保存"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 456)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 705
        Me.Label4.Text = "评价图片:"
        '
        'UC_imglist_fk
        '
        Me.UC_imglist_fk.Location = New System.Drawing.Point(79, 456)
        Me.UC_imglist_fk.Max_pic_num = 1
        Me.UC_imglist_fk.Name = "UC_imglist_fk"
        Me.UC_imglist_fk.Only_look_flag = False
        Me.UC_imglist_fk.Size = New System.Drawing.Size(457, 163)
        Me.UC_imglist_fk.TabIndex = 704
        '
        'rtbfk_remark
        '
        Me.rtbfk_remark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbfk_remark.Location = New System.Drawing.Point(79, 237)
        Me.rtbfk_remark.MaxLength = 500
        Me.rtbfk_remark.Name = "rtbfk_remark"
        Me.rtbfk_remark.ReadOnly = True
        Me.rtbfk_remark.Size = New System.Drawing.Size(457, 201)
        Me.rtbfk_remark.TabIndex = 703
        Me.rtbfk_remark.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 237)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 701
        Me.Label2.Text = "评价内容:"
        '
        'lbbh
        '
        Me.lbbh.AutoSize = True
        Me.lbbh.Location = New System.Drawing.Point(77, 99)
        Me.lbbh.Name = "lbbh"
        Me.lbbh.Size = New System.Drawing.Size(41, 12)
        Me.lbbh.TabIndex = 700
        Me.lbbh.Text = "原编号"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(178, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "客户评价 和 回复"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(12, 147)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 12)
        Me.Label29.TabIndex = 702
        Me.Label29.Text = "评价日期:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 699
        Me.Label1.Text = "会员卡号:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1131, 35)
        Me.Panel1.TabIndex = 698
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(477, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 12)
        Me.Label7.TabIndex = 721
        Me.Label7.Text = "评价商品信息:"
        '
        'btnlooksp
        '
        Me.btnlooksp.Location = New System.Drawing.Point(479, 122)
        Me.btnlooksp.Name = "btnlooksp"
        Me.btnlooksp.Size = New System.Drawing.Size(79, 27)
        Me.btnlooksp.TabIndex = 722
        Me.btnlooksp.Text = "查看商品"
        Me.btnlooksp.UseVisualStyleBackColor = True
        '
        'rtxspinfo
        '
        Me.rtxspinfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxspinfo.Location = New System.Drawing.Point(568, 99)
        Me.rtxspinfo.MaxLength = 500
        Me.rtxspinfo.Name = "rtxspinfo"
        Me.rtxspinfo.ReadOnly = True
        Me.rtxspinfo.Size = New System.Drawing.Size(448, 85)
        Me.rtxspinfo.TabIndex = 724
        Me.rtxspinfo.Text = ""
        '
        'frmset_hyxcx_pj_info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 729)
        Me.Controls.Add(Me.rtxspinfo)
        Me.Controls.Add(Me.btnlooksp)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbhf_rqsj_str)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbhf_gh)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.UC_imglist_hf)
        Me.Controls.Add(Me.rtbhf_remark)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lbfk_rqsj)
        Me.Controls.Add(Me.lbhykh)
        Me.Controls.Add(Me.btnlookhy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.UC_imglist_fk)
        Me.Controls.Add(Me.rtbfk_remark)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbbh)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmset_hyxcx_pj_info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "客户评价 和 回复"
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbhf_rqsj_str As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbhf_gh As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UC_imglist_hf As WindowsApplication1.UC_imglist
    Friend WithEvents rtbhf_remark As System.Windows.Forms.RichTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbfk_rqsj As System.Windows.Forms.Label
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents btnlookhy As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UC_imglist_fk As WindowsApplication1.UC_imglist
    Friend WithEvents rtbfk_remark As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbbh As System.Windows.Forms.Label
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnlooksp As System.Windows.Forms.Button
    Friend WithEvents rtxspinfo As System.Windows.Forms.RichTextBox
End Class
