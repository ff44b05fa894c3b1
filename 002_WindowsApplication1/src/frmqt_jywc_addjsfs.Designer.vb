<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_jywc_addjsfs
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
        Me.txtje = New System.Windows.Forms.TextBox()
        Me.cmbjsfs = New System.Windows.Forms.ComboBox()
        Me.panhy = New System.Windows.Forms.Panel()
        Me.lbknye = New System.Windows.Forms.Label()
        Me.lbhykh = New System.Windows.Forms.Label()
        Me.lbval = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Lbjsfs1 = New System.Windows.Forms.Label()
        Me.lbjsje = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbhjje = New System.Windows.Forms.Label()
        Me.PanKey = New System.Windows.Forms.Panel()
        Me.Uc_input_Num1 = New WindowsApplication1.Uc_input_Num()
        Me.lbdjj_info = New System.Windows.Forms.Label()
        Me.panhy.SuspendLayout()
        Me.PanKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtje
        '
        Me.txtje.Font = New System.Drawing.Font("宋体", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtje.Location = New System.Drawing.Point(158, 142)
        Me.txtje.Margin = New System.Windows.Forms.Padding(2)
        Me.txtje.Name = "txtje"
        Me.txtje.Size = New System.Drawing.Size(203, 41)
        Me.txtje.TabIndex = 1
        '
        'cmbjsfs
        '
        Me.cmbjsfs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbjsfs.Font = New System.Drawing.Font("宋体", 22.2!, System.Drawing.FontStyle.Bold)
        Me.cmbjsfs.FormattingEnabled = True
        Me.cmbjsfs.Location = New System.Drawing.Point(158, 71)
        Me.cmbjsfs.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbjsfs.Name = "cmbjsfs"
        Me.cmbjsfs.Size = New System.Drawing.Size(203, 38)
        Me.cmbjsfs.TabIndex = 0
        '
        'panhy
        '
        Me.panhy.Controls.Add(Me.lbknye)
        Me.panhy.Controls.Add(Me.lbhykh)
        Me.panhy.Controls.Add(Me.lbval)
        Me.panhy.Controls.Add(Me.Label6)
        Me.panhy.Location = New System.Drawing.Point(158, 107)
        Me.panhy.Margin = New System.Windows.Forms.Padding(2)
        Me.panhy.Name = "panhy"
        Me.panhy.Size = New System.Drawing.Size(203, 34)
        Me.panhy.TabIndex = 706
        '
        'lbknye
        '
        Me.lbknye.AutoSize = True
        Me.lbknye.Location = New System.Drawing.Point(40, 19)
        Me.lbknye.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbknye.Name = "lbknye"
        Me.lbknye.Size = New System.Drawing.Size(35, 12)
        Me.lbknye.TabIndex = 704
        Me.lbknye.Text = "12.50"
        '
        'lbhykh
        '
        Me.lbhykh.AutoSize = True
        Me.lbhykh.Location = New System.Drawing.Point(40, 4)
        Me.lbhykh.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhykh.Name = "lbhykh"
        Me.lbhykh.Size = New System.Drawing.Size(47, 12)
        Me.lbhykh.TabIndex = 703
        Me.lbhykh.Text = "8000008"
        '
        'lbval
        '
        Me.lbval.AutoSize = True
        Me.lbval.Location = New System.Drawing.Point(4, 19)
        Me.lbval.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbval.Name = "lbval"
        Me.lbval.Size = New System.Drawing.Size(35, 12)
        Me.lbval.TabIndex = 702
        Me.lbval.Text = "余额:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 4)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 701
        Me.Label6.Text = "卡号:"
        '
        'Lbjsfs1
        '
        Me.Lbjsfs1.AutoSize = True
        Me.Lbjsfs1.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbjsfs1.Location = New System.Drawing.Point(13, 80)
        Me.Lbjsfs1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lbjsfs1.Name = "Lbjsfs1"
        Me.Lbjsfs1.Size = New System.Drawing.Size(139, 27)
        Me.Lbjsfs1.TabIndex = 707
        Me.Lbjsfs1.Text = "结算方式:"
        '
        'lbjsje
        '
        Me.lbjsje.AutoSize = True
        Me.lbjsje.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbjsje.Location = New System.Drawing.Point(13, 155)
        Me.lbjsje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbjsje.Name = "lbjsje"
        Me.lbjsje.Size = New System.Drawing.Size(139, 27)
        Me.lbjsje.TabIndex = 708
        Me.lbjsje.Text = "结算金额:"
        '
        'BtnOk
        '
        Me.BtnOk.AutoSize = True
        Me.BtnOk.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnOk.Location = New System.Drawing.Point(80, 218)
        Me.BtnOk.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(98, 44)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "确 定 F2"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.AutoSize = True
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(193, 218)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(98, 44)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "取 消 Esc"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 27)
        Me.Label2.TabIndex = 719
        Me.Label2.Text = "本单金额:"
        '
        'lbhjje
        '
        Me.lbhjje.AutoSize = True
        Me.lbhjje.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje.Location = New System.Drawing.Point(160, 18)
        Me.lbhjje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhjje.Name = "lbhjje"
        Me.lbhjje.Size = New System.Drawing.Size(72, 27)
        Me.lbhjje.TabIndex = 720
        Me.lbhjje.Text = "0.00"
        '
        'PanKey
        '
        Me.PanKey.BackColor = System.Drawing.Color.White
        Me.PanKey.Controls.Add(Me.Uc_input_Num1)
        Me.PanKey.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanKey.Location = New System.Drawing.Point(385, 0)
        Me.PanKey.Margin = New System.Windows.Forms.Padding(2)
        Me.PanKey.Name = "PanKey"
        Me.PanKey.Size = New System.Drawing.Size(238, 316)
        Me.PanKey.TabIndex = 721
        '
        'Uc_input_Num1
        '
        Me.Uc_input_Num1.BackColor = System.Drawing.Color.White
        Me.Uc_input_Num1.Input_Box = Nothing
        Me.Uc_input_Num1.Location = New System.Drawing.Point(14, 18)
        Me.Uc_input_Num1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Uc_input_Num1.Name = "Uc_input_Num1"
        Me.Uc_input_Num1.Size = New System.Drawing.Size(214, 198)
        Me.Uc_input_Num1.TabIndex = 0
        '
        'lbdjj_info
        '
        Me.lbdjj_info.AutoSize = True
        Me.lbdjj_info.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbdjj_info.Location = New System.Drawing.Point(0, 304)
        Me.lbdjj_info.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbdjj_info.Name = "lbdjj_info"
        Me.lbdjj_info.Size = New System.Drawing.Size(35, 12)
        Me.lbdjj_info.TabIndex = 722
        Me.lbdjj_info.Text = "卡号:"
        Me.lbdjj_info.Visible = False
        '
        'frmqt_jywc_addjsfs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(623, 316)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbdjj_info)
        Me.Controls.Add(Me.PanKey)
        Me.Controls.Add(Me.lbhjje)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.txtje)
        Me.Controls.Add(Me.lbjsje)
        Me.Controls.Add(Me.cmbjsfs)
        Me.Controls.Add(Me.Lbjsfs1)
        Me.Controls.Add(Me.panhy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt_jywc_addjsfs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "添加结算方式"
        Me.panhy.ResumeLayout(False)
        Me.panhy.PerformLayout()
        Me.PanKey.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtje As System.Windows.Forms.TextBox
    Friend WithEvents cmbjsfs As System.Windows.Forms.ComboBox
    Friend WithEvents panhy As System.Windows.Forms.Panel
    Friend WithEvents lbknye As System.Windows.Forms.Label
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents lbval As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Lbjsfs1 As System.Windows.Forms.Label
    Friend WithEvents lbjsje As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbhjje As System.Windows.Forms.Label
    Friend WithEvents PanKey As System.Windows.Forms.Panel
    Friend WithEvents Uc_input_Num1 As WindowsApplication1.Uc_input_Num
    Friend WithEvents lbdjj_info As System.Windows.Forms.Label
End Class
