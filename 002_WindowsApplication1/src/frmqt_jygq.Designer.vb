<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmqt_jygq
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
        Me.lbhjje = New System.Windows.Forms.Label()
        Me.lbhdzk = New System.Windows.Forms.Label()
        Me.txtsoudjbh = New System.Windows.Forms.TextBox()
        Me.lbmzspsl = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTPrq1 = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtkhmc = New System.Windows.Forms.TextBox()
        Me.lbmc = New System.Windows.Forms.Label()
        Me.cmbbz = New System.Windows.Forms.ComboBox()
        Me.lbhjsl = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Btncancel = New System.Windows.Forms.Button()
        Me.btnok = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbhjje
        '
        Me.lbhjje.AutoSize = True
        Me.lbhjje.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje.Location = New System.Drawing.Point(137, 181)
        Me.lbhjje.Name = "lbhjje"
        Me.lbhjje.Size = New System.Drawing.Size(47, 12)
        Me.lbhjje.TabIndex = 733
        Me.lbhjje.Text = "125.00"
        '
        'lbhdzk
        '
        Me.lbhdzk.AutoSize = True
        Me.lbhdzk.Location = New System.Drawing.Point(40, 181)
        Me.lbhdzk.Name = "lbhdzk"
        Me.lbhdzk.Size = New System.Drawing.Size(83, 12)
        Me.lbhdzk.TabIndex = 732
        Me.lbhdzk.Text = "本单交易金额:"
        '
        'txtsoudjbh
        '
        Me.txtsoudjbh.Location = New System.Drawing.Point(137, 86)
        Me.txtsoudjbh.Name = "txtsoudjbh"
        Me.txtsoudjbh.Size = New System.Drawing.Size(163, 21)
        Me.txtsoudjbh.TabIndex = 1
        '
        'lbmzspsl
        '
        Me.lbmzspsl.AutoSize = True
        Me.lbmzspsl.Location = New System.Drawing.Point(64, 91)
        Me.lbmzspsl.Name = "lbmzspsl"
        Me.lbmzspsl.Size = New System.Drawing.Size(59, 12)
        Me.lbmzspsl.TabIndex = 726
        Me.lbmzspsl.Text = "原始单号:"
        Me.lbmzspsl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(64, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 725
        Me.Label2.Text = "备注说明:"
        '
        'DTPrq1
        '
        Me.DTPrq1.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPrq1.Location = New System.Drawing.Point(137, 144)
        Me.DTPrq1.Name = "DTPrq1"
        Me.DTPrq1.Size = New System.Drawing.Size(164, 21)
        Me.DTPrq1.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(40, 150)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 12)
        Me.Label16.TabIndex = 723
        Me.Label16.Text = "预计取单时间:"
        '
        'txtkhmc
        '
        Me.txtkhmc.Location = New System.Drawing.Point(137, 58)
        Me.txtkhmc.Name = "txtkhmc"
        Me.txtkhmc.Size = New System.Drawing.Size(163, 21)
        Me.txtkhmc.TabIndex = 0
        '
        'lbmc
        '
        Me.lbmc.AutoSize = True
        Me.lbmc.Location = New System.Drawing.Point(64, 63)
        Me.lbmc.Name = "lbmc"
        Me.lbmc.Size = New System.Drawing.Size(59, 12)
        Me.lbmc.TabIndex = 722
        Me.lbmc.Text = "客户名称:"
        '
        'cmbbz
        '
        Me.cmbbz.BackColor = System.Drawing.Color.White
        Me.cmbbz.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbbz.FormattingEnabled = True
        Me.cmbbz.Location = New System.Drawing.Point(137, 114)
        Me.cmbbz.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbbz.Name = "cmbbz"
        Me.cmbbz.Size = New System.Drawing.Size(428, 22)
        Me.cmbbz.TabIndex = 2
        '
        'lbhjsl
        '
        Me.lbhjsl.AutoSize = True
        Me.lbhjsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjsl.Location = New System.Drawing.Point(137, 211)
        Me.lbhjsl.Name = "lbhjsl"
        Me.lbhjsl.Size = New System.Drawing.Size(12, 12)
        Me.lbhjsl.TabIndex = 735
        Me.lbhjsl.Text = "2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 734
        Me.Label4.Text = "本单数量小计:"
        '
        'Btncancel
        '
        Me.Btncancel.AutoSize = True
        Me.Btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btncancel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btncancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btncancel.Location = New System.Drawing.Point(459, 321)
        Me.Btncancel.Name = "Btncancel"
        Me.Btncancel.Size = New System.Drawing.Size(106, 50)
        Me.Btncancel.TabIndex = 5
        Me.Btncancel.Text = "Esc 取消"
        Me.Btncancel.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.AutoSize = True
        Me.btnok.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnok.Location = New System.Drawing.Point(347, 321)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(106, 50)
        Me.btnok.TabIndex = 4
        Me.btnok.Text = "F2 单据挂起"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 248)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(467, 12)
        Me.Label1.TabIndex = 736
        Me.Label1.Text = "说明:挂起的单据记录会被保存起来, 使用【取单】的功能可以随时再次将这笔记录取出"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(251, 12)
        Me.Label3.TabIndex = 737
        Me.Label3.Text = "填写下面挂单的相关信息(可不填写直接挂起):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(70, 269)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(491, 12)
        Me.Label5.TabIndex = 738
        Me.Label5.Text = "挂起的单据只有取单后才会消除. 挂起的单据在退出软件系统再次进入还是一样可以取单的."
        '
        'frmqt_jygq
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btncancel
        Me.ClientSize = New System.Drawing.Size(605, 412)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btncancel)
        Me.Controls.Add(Me.lbhjsl)
        Me.Controls.Add(Me.btnok)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbhjje)
        Me.Controls.Add(Me.lbhdzk)
        Me.Controls.Add(Me.cmbbz)
        Me.Controls.Add(Me.txtsoudjbh)
        Me.Controls.Add(Me.lbmzspsl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DTPrq1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtkhmc)
        Me.Controls.Add(Me.lbmc)
        Me.KeyPreview = True
        Me.Name = "frmqt_jygq"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "交易挂起"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbhjje As System.Windows.Forms.Label
    Friend WithEvents lbhdzk As System.Windows.Forms.Label
    Friend WithEvents txtsoudjbh As System.Windows.Forms.TextBox
    Friend WithEvents lbmzspsl As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtkhmc As System.Windows.Forms.TextBox
    Friend WithEvents lbmc As System.Windows.Forms.Label
    Friend WithEvents cmbbz As System.Windows.Forms.ComboBox
    Friend WithEvents lbhjsl As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Btncancel As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
