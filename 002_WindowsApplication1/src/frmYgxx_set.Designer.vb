Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYgxx_set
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.chkLOA_int_enter_system_check_storename = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 40)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(645, 53)
        Me.Panel3.TabIndex = 612
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnclose)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(781, 49)
        Me.Panel2.TabIndex = 0
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(79, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 39)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "X 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 39)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&S 保存"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.LBmain)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(645, 40)
        Me.Panel4.TabIndex = 614
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 10)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "员工登陆设置"
        '
        'chkLOA_int_enter_system_check_storename
        '
        Me.chkLOA_int_enter_system_check_storename.AutoSize = True
        Me.chkLOA_int_enter_system_check_storename.Location = New System.Drawing.Point(40, 126)
        Me.chkLOA_int_enter_system_check_storename.Name = "chkLOA_int_enter_system_check_storename"
        Me.chkLOA_int_enter_system_check_storename.Size = New System.Drawing.Size(474, 16)
        Me.chkLOA_int_enter_system_check_storename.TabIndex = 0
        Me.chkLOA_int_enter_system_check_storename.Text = "员工需要拥有查看【所有门店】 或 拥有查看当前机器所属门店的权限 ，才可以登陆"
        Me.chkLOA_int_enter_system_check_storename.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(413, 12)
        Me.Label1.TabIndex = 616
        Me.Label1.Text = "在软件--系统工具--公司信息--机器编号，可以设置当前机器归属于的门店。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(305, 12)
        Me.Label2.TabIndex = 617
        Me.Label2.Text = "不勾选，则所有的门店都可以登陆，不做门店登陆检查。"
        '
        'frmYgxx_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 227)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkLOA_int_enter_system_check_storename)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "frmYgxx_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工登陆设置"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents chkLOA_int_enter_system_check_storename As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
