<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_jf_add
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
        Me.txtjf = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxTxm = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.txthykh = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DTPrq = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbbz = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnok = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.txtkyjf = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnSelect_hykh = New System.Windows.Forms.Button()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtjf
        '
        Me.txtjf.Location = New System.Drawing.Point(179, 185)
        Me.txtjf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtjf.Name = "txtjf"
        Me.txtjf.Size = New System.Drawing.Size(175, 25)
        Me.txtjf.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(81, 93)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 602
        Me.Label1.Text = "会员卡号:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 195)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 15)
        Me.Label4.TabIndex = 607
        Me.Label4.Text = "增加的积分数量:"
        '
        'TxTxm
        '
        Me.TxTxm.BackColor = System.Drawing.SystemColors.Control
        Me.TxTxm.Location = New System.Drawing.Point(179, 114)
        Me.TxTxm.Margin = New System.Windows.Forms.Padding(4)
        Me.TxTxm.Name = "TxTxm"
        Me.TxTxm.ReadOnly = True
        Me.TxTxm.Size = New System.Drawing.Size(182, 25)
        Me.TxTxm.TabIndex = 6
        Me.TxTxm.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(444, 52)
        Me.Panel5.TabIndex = 606
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(16, 15)
        Me.LBmain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(168, 25)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "会员增加积分"
        '
        'txthykh
        '
        Me.txthykh.BackColor = System.Drawing.SystemColors.Window
        Me.txthykh.Location = New System.Drawing.Point(179, 81)
        Me.txthykh.Margin = New System.Windows.Forms.Padding(4)
        Me.txthykh.Name = "txthykh"
        Me.txthykh.Size = New System.Drawing.Size(182, 25)
        Me.txthykh.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(111, 125)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 605
        Me.Label10.Text = "姓名:"
        '
        'DTPrq
        '
        Me.DTPrq.Location = New System.Drawing.Point(179, 218)
        Me.DTPrq.Margin = New System.Windows.Forms.Padding(4)
        Me.DTPrq.Name = "DTPrq"
        Me.DTPrq.Size = New System.Drawing.Size(175, 25)
        Me.DTPrq.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(111, 228)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 15)
        Me.Label29.TabIndex = 654
        Me.Label29.Text = "日期:"
        '
        'cmbbz
        '
        Me.cmbbz.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbbz.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbbz.FormattingEnabled = True
        Me.cmbbz.Location = New System.Drawing.Point(179, 251)
        Me.cmbbz.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbbz.Name = "cmbbz"
        Me.cmbbz.Size = New System.Drawing.Size(175, 23)
        Me.cmbbz.TabIndex = 4
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(111, 261)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 15)
        Me.Label25.TabIndex = 671
        Me.Label25.Text = "备注:"
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(152, 292)
        Me.btnok.Margin = New System.Windows.Forms.Padding(4)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(97, 38)
        Me.btnok.TabIndex = 5
        Me.btnok.Text = "&Y 确定"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(257, 292)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(97, 38)
        Me.btnclose.TabIndex = 6
        Me.btnclose.Text = "&X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'txtkyjf
        '
        Me.txtkyjf.BackColor = System.Drawing.SystemColors.Control
        Me.txtkyjf.Location = New System.Drawing.Point(179, 147)
        Me.txtkyjf.Margin = New System.Windows.Forms.Padding(4)
        Me.txtkyjf.Name = "txtkyjf"
        Me.txtkyjf.ReadOnly = True
        Me.txtkyjf.Size = New System.Drawing.Size(182, 25)
        Me.txtkyjf.TabIndex = 672
        Me.txtkyjf.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 158)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 15)
        Me.Label2.TabIndex = 673
        Me.Label2.Text = "当前可用积分:"
        '
        'BtnSelect_hykh
        '
        Me.BtnSelect_hykh.Image = Global.WindowsApplication1.My.Resources.Resources.放大镜
        Me.BtnSelect_hykh.Location = New System.Drawing.Point(366, 79)
        Me.BtnSelect_hykh.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelect_hykh.Name = "BtnSelect_hykh"
        Me.BtnSelect_hykh.Size = New System.Drawing.Size(33, 29)
        Me.BtnSelect_hykh.TabIndex = 1
        Me.BtnSelect_hykh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelect_hykh.UseVisualStyleBackColor = True
        '
        'frmhyxx_jf_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(444, 374)
        Me.Controls.Add(Me.BtnSelect_hykh)
        Me.Controls.Add(Me.txtkyjf)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.cmbbz)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.DTPrq)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtjf)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxTxm)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.txthykh)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmhyxx_jf_add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员增加积分"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtjf As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxTxm As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DTPrq As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbbz As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtkyjf As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnSelect_hykh As System.Windows.Forms.Button
End Class
