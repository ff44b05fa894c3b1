<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_find_windows_kh
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtDz = New System.Windows.Forms.TextBox()
        Me.Txtlxr = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtSj = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtDh = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cmbbh = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txtmc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txtbh = New System.Windows.Forms.TextBox()
        Me.BtnSelectLb = New System.Windows.Forms.Button()
        Me.CmbLb = New WindowsApplication1.ComboBoxTreeView()
        Me.chkstop = New System.Windows.Forms.CheckBox()
        Me.lbf1 = New System.Windows.Forms.Label()
        Me.cmbstorename = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 6)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 15)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "筛选条件"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 138)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 15)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "地址:"
        '
        'TxtDz
        '
        Me.TxtDz.Location = New System.Drawing.Point(107, 129)
        Me.TxtDz.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDz.Name = "TxtDz"
        Me.TxtDz.Size = New System.Drawing.Size(161, 25)
        Me.TxtDz.TabIndex = 4
        '
        'Txtlxr
        '
        Me.Txtlxr.Location = New System.Drawing.Point(429, 95)
        Me.Txtlxr.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlxr.Name = "Txtlxr"
        Me.Txtlxr.Size = New System.Drawing.Size(181, 25)
        Me.Txtlxr.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(352, 104)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "联系人:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(367, 72)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 15)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "手机:"
        '
        'TxtSj
        '
        Me.TxtSj.Location = New System.Drawing.Point(429, 61)
        Me.TxtSj.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSj.Name = "TxtSj"
        Me.TxtSj.Size = New System.Drawing.Size(181, 25)
        Me.TxtSj.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(367, 39)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "电话:"
        '
        'TxtDh
        '
        Me.TxtDh.Location = New System.Drawing.Point(429, 28)
        Me.TxtDh.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDh.Name = "TxtDh"
        Me.TxtDh.Size = New System.Drawing.Size(181, 25)
        Me.TxtDh.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 105)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "客户类别:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(267, 214)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "客户:"
        Me.Label1.Visible = False
        '
        'Cmbbh
        '
        Me.Cmbbh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbbh.FormattingEnabled = True
        Me.Cmbbh.Location = New System.Drawing.Point(329, 204)
        Me.Cmbbh.Margin = New System.Windows.Forms.Padding(4)
        Me.Cmbbh.Name = "Cmbbh"
        Me.Cmbbh.Size = New System.Drawing.Size(161, 23)
        Me.Cmbbh.Sorted = True
        Me.Cmbbh.TabIndex = 31
        Me.Cmbbh.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 72)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "客户名称:"
        '
        'Txtmc
        '
        Me.Txtmc.Location = New System.Drawing.Point(107, 61)
        Me.Txtmc.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmc.Name = "Txtmc"
        Me.Txtmc.Size = New System.Drawing.Size(161, 25)
        Me.Txtmc.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 39)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 15)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "客户编号:"
        '
        'Txtbh
        '
        Me.Txtbh.Location = New System.Drawing.Point(107, 28)
        Me.Txtbh.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtbh.Name = "Txtbh"
        Me.Txtbh.Size = New System.Drawing.Size(161, 25)
        Me.Txtbh.TabIndex = 0
        '
        'BtnSelectLb
        '
        Me.BtnSelectLb.Image = My.Resources.Resources.放大镜
        Me.BtnSelectLb.Location = New System.Drawing.Point(275, 95)
        Me.BtnSelectLb.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnSelectLb.Name = "BtnSelectLb"
        Me.BtnSelectLb.Size = New System.Drawing.Size(33, 25)
        Me.BtnSelectLb.TabIndex = 3
        Me.BtnSelectLb.UseVisualStyleBackColor = True
        '
        'CmbLb
        '
        Me.CmbLb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLb.FormattingEnabled = True
        Me.CmbLb.Location = New System.Drawing.Point(107, 95)
        Me.CmbLb.Margin = New System.Windows.Forms.Padding(4)
        Me.CmbLb.Name = "CmbLb"
        Me.CmbLb.Size = New System.Drawing.Size(161, 23)
        Me.CmbLb.TabIndex = 2
        '
        'chkstop
        '
        Me.chkstop.AutoSize = True
        Me.chkstop.Location = New System.Drawing.Point(429, 5)
        Me.chkstop.Margin = New System.Windows.Forms.Padding(4)
        Me.chkstop.Name = "chkstop"
        Me.chkstop.Size = New System.Drawing.Size(89, 19)
        Me.chkstop.TabIndex = 5
        Me.chkstop.Text = "包含停用"
        Me.chkstop.UseVisualStyleBackColor = True
        '
        'lbf1
        '
        Me.lbf1.AutoSize = True
        Me.lbf1.Location = New System.Drawing.Point(276, 38)
        Me.lbf1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbf1.Name = "lbf1"
        Me.lbf1.Size = New System.Drawing.Size(23, 15)
        Me.lbf1.TabIndex = 65
        Me.lbf1.Text = "F1"
        Me.lbf1.Visible = False
        '
        'cmbstorename
        '
        Me.cmbstorename.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbstorename.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbstorename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstorename.FormattingEnabled = True
        Me.cmbstorename.Location = New System.Drawing.Point(429, 130)
        Me.cmbstorename.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbstorename.Name = "cmbstorename"
        Me.cmbstorename.Size = New System.Drawing.Size(181, 23)
        Me.cmbstorename.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(337, 137)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 15)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "所属门店:"
        '
        'UC_find_windows_kh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbstorename)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbf1)
        Me.Controls.Add(Me.chkstop)
        Me.Controls.Add(Me.CmbLb)
        Me.Controls.Add(Me.BtnSelectLb)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Txtmc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Txtbh)
        Me.Controls.Add(Me.Cmbbh)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtDz)
        Me.Controls.Add(Me.Txtlxr)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtSj)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtDh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "UC_find_windows_kh"
        Me.Size = New System.Drawing.Size(651, 158)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtDz As System.Windows.Forms.TextBox
    Friend WithEvents Txtlxr As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtSj As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtDh As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cmbbh As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txtmc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txtbh As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelectLb As System.Windows.Forms.Button
    Friend WithEvents CmbLb As WindowsApplication1.ComboBoxTreeView
    Friend WithEvents chkstop As System.Windows.Forms.CheckBox
    Friend WithEvents lbf1 As System.Windows.Forms.Label
    Friend WithEvents cmbstorename As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
