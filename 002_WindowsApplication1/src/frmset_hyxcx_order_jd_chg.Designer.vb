<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmset_hyxcx_order_jd_chg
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btndjbz_gl = New System.Windows.Forms.Button
        Me.lbhykh = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbjdname_curr = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbpsmode = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lbdjbh = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lbjdname_new = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbremark = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.pansend = New System.Windows.Forms.Panel
        Me.DTPrq_send_rqsj = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtsend_dh = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbsend_gs = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnclose = New System.Windows.Forms.Button
        Me.btnok = New System.Windows.Forms.Button
        Me.paddjinfo = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pansend.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.paddjinfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btndjbz_gl)
        Me.Panel1.Controls.Add(Me.lbjdname_new)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbremark)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 202)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(531, 92)
        Me.Panel1.TabIndex = 0
        '
        'btndjbz_gl
        '
        Me.btndjbz_gl.Location = New System.Drawing.Point(457, 51)
        Me.btndjbz_gl.Name = "btndjbz_gl"
        Me.btndjbz_gl.Size = New System.Drawing.Size(49, 22)
        Me.btndjbz_gl.TabIndex = 12
        Me.btndjbz_gl.Text = "定义"
        Me.btndjbz_gl.UseVisualStyleBackColor = True
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Location = New System.Drawing.Point(140, 45)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(65, 12)
        Me.lbhykh.TabIndex = 11
        Me.lbhykh.Text = "新的进度："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(69, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "会员卡号："
        '
        'lbjdname_curr
        '
        Me.lbjdname_curr.AutoSize = True
        Me.lbjdname_curr.Location = New System.Drawing.Point(140, 101)
        Me.lbjdname_curr.Name = "lbjdname_curr"
        Me.lbjdname_curr.Size = New System.Drawing.Size(65, 12)
        Me.lbjdname_curr.TabIndex = 9
        Me.lbjdname_curr.Text = "新的进度："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(69, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "当前进度："
        '
        'lbpsmode
        '
        Me.lbpsmode.AutoSize = True
        Me.lbpsmode.Location = New System.Drawing.Point(140, 73)
        Me.lbpsmode.Name = "lbpsmode"
        Me.lbpsmode.Size = New System.Drawing.Size(65, 12)
        Me.lbpsmode.TabIndex = 7
        Me.lbpsmode.Text = "新的进度："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(69, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "配送方式："
        '
        'lbdjbh
        '
        Me.lbdjbh.AutoSize = True
        Me.lbdjbh.Location = New System.Drawing.Point(140, 17)
        Me.lbdjbh.Name = "lbdjbh"
        Me.lbdjbh.Size = New System.Drawing.Size(65, 12)
        Me.lbdjbh.TabIndex = 5
        Me.lbdjbh.Text = "新的进度："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "订单编号："
        '
        'lbjdname_new
        '
        Me.lbjdname_new.AutoSize = True
        Me.lbjdname_new.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjdname_new.Location = New System.Drawing.Point(139, 23)
        Me.lbjdname_new.Name = "lbjdname_new"
        Me.lbjdname_new.Size = New System.Drawing.Size(93, 16)
        Me.lbjdname_new.TabIndex = 3
        Me.lbjdname_new.Text = "新的进度："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(69, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "新的进度："
        '
        'cmbremark
        '
        Me.cmbremark.FormattingEnabled = True
        Me.cmbremark.Location = New System.Drawing.Point(140, 54)
        Me.cmbremark.Name = "cmbremark"
        Me.cmbremark.Size = New System.Drawing.Size(309, 20)
        Me.cmbremark.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(69, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "进度说明："
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.LBmain)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(531, 35)
        Me.Panel2.TabIndex = 58
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "更改订单进度"
        '
        'pansend
        '
        Me.pansend.Controls.Add(Me.DTPrq_send_rqsj)
        Me.pansend.Controls.Add(Me.Label29)
        Me.pansend.Controls.Add(Me.txtsend_dh)
        Me.pansend.Controls.Add(Me.Label3)
        Me.pansend.Controls.Add(Me.cmbsend_gs)
        Me.pansend.Controls.Add(Me.Label4)
        Me.pansend.Dock = System.Windows.Forms.DockStyle.Top
        Me.pansend.Location = New System.Drawing.Point(0, 294)
        Me.pansend.Name = "pansend"
        Me.pansend.Size = New System.Drawing.Size(531, 124)
        Me.pansend.TabIndex = 1
        Me.pansend.Visible = False
        '
        'DTPrq_send_rqsj
        '
        Me.DTPrq_send_rqsj.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq_send_rqsj.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq_send_rqsj.Location = New System.Drawing.Point(140, 79)
        Me.DTPrq_send_rqsj.Name = "DTPrq_send_rqsj"
        Me.DTPrq_send_rqsj.Size = New System.Drawing.Size(191, 21)
        Me.DTPrq_send_rqsj.TabIndex = 689
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(69, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 12)
        Me.Label29.TabIndex = 690
        Me.Label29.Text = "发货时间："
        '
        'txtsend_dh
        '
        Me.txtsend_dh.Location = New System.Drawing.Point(140, 42)
        Me.txtsend_dh.Name = "txtsend_dh"
        Me.txtsend_dh.Size = New System.Drawing.Size(191, 21)
        Me.txtsend_dh.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(69, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "物流单号："
        '
        'cmbsend_gs
        '
        Me.cmbsend_gs.FormattingEnabled = True
        Me.cmbsend_gs.Location = New System.Drawing.Point(140, 6)
        Me.cmbsend_gs.Name = "cmbsend_gs"
        Me.cmbsend_gs.Size = New System.Drawing.Size(191, 20)
        Me.cmbsend_gs.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(69, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "物流公司："
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 35)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(531, 44)
        Me.Panel4.TabIndex = 60
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnclose)
        Me.Panel5.Controls.Add(Me.btnok)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel5.Size = New System.Drawing.Size(668, 40)
        Me.Panel5.TabIndex = 0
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
        Me.btnclose.TabIndex = 7
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnok.Location = New System.Drawing.Point(4, 5)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(75, 30)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'paddjinfo
        '
        Me.paddjinfo.Controls.Add(Me.Label6)
        Me.paddjinfo.Controls.Add(Me.lbdjbh)
        Me.paddjinfo.Controls.Add(Me.lbhykh)
        Me.paddjinfo.Controls.Add(Me.Label8)
        Me.paddjinfo.Controls.Add(Me.Label7)
        Me.paddjinfo.Controls.Add(Me.lbpsmode)
        Me.paddjinfo.Controls.Add(Me.lbjdname_curr)
        Me.paddjinfo.Controls.Add(Me.Label10)
        Me.paddjinfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.paddjinfo.Location = New System.Drawing.Point(0, 79)
        Me.paddjinfo.Name = "paddjinfo"
        Me.paddjinfo.Size = New System.Drawing.Size(531, 123)
        Me.paddjinfo.TabIndex = 13
        '
        'frmset_hyxcx_order_jd_chg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(531, 436)
        Me.ControlBox = False
        Me.Controls.Add(Me.pansend)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.paddjinfo)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmset_hyxcx_order_jd_chg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更改订单进度"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pansend.ResumeLayout(False)
        Me.pansend.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.paddjinfo.ResumeLayout(False)
        Me.paddjinfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents lbjdname_curr As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbpsmode As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbdjbh As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbjdname_new As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbremark As System.Windows.Forms.ComboBox
    Friend WithEvents pansend As System.Windows.Forms.Panel
    Friend WithEvents txtsend_dh As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbsend_gs As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents DTPrq_send_rqsj As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btndjbz_gl As System.Windows.Forms.Button
    Friend WithEvents paddjinfo As System.Windows.Forms.Panel
End Class
