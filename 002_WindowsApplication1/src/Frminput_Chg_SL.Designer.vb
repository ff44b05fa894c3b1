<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frminput_Chg_SL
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
        Me.OptSL_Add = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.OptRow_All = New System.Windows.Forms.RadioButton
        Me.OptRow_Select = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnOk = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.OptSL_pd = New System.Windows.Forms.RadioButton
        Me.OptSL_New = New System.Windows.Forms.RadioButton
        Me.OptSL_x = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.groupnewsl = New System.Windows.Forms.GroupBox
        Me.TxtSL = New System.Windows.Forms.TextBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.groupnewsl.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptSL_Add
        '
        Me.OptSL_Add.AutoSize = True
        Me.OptSL_Add.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OptSL_Add.Location = New System.Drawing.Point(20, 84)
        Me.OptSL_Add.Margin = New System.Windows.Forms.Padding(2)
        Me.OptSL_Add.Name = "OptSL_Add"
        Me.OptSL_Add.Size = New System.Drawing.Size(179, 16)
        Me.OptSL_Add.TabIndex = 2
        Me.OptSL_Add.Text = "商品数量 = 原数量 + 新数量"
        Me.OptSL_Add.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptRow_All)
        Me.GroupBox1.Controls.Add(Me.OptRow_Select)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 67)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(358, 72)
        Me.GroupBox1.TabIndex = 636
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "修改的对象:"
        '
        'OptRow_All
        '
        Me.OptRow_All.AutoSize = True
        Me.OptRow_All.Checked = True
        Me.OptRow_All.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OptRow_All.Location = New System.Drawing.Point(20, 23)
        Me.OptRow_All.Margin = New System.Windows.Forms.Padding(2)
        Me.OptRow_All.Name = "OptRow_All"
        Me.OptRow_All.Size = New System.Drawing.Size(119, 16)
        Me.OptRow_All.TabIndex = 0
        Me.OptRow_All.TabStop = True
        Me.OptRow_All.Text = "表格中的所有商品"
        Me.OptRow_All.UseVisualStyleBackColor = True
        '
        'OptRow_Select
        '
        Me.OptRow_Select.AutoSize = True
        Me.OptRow_Select.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OptRow_Select.Location = New System.Drawing.Point(20, 43)
        Me.OptRow_Select.Margin = New System.Windows.Forms.Padding(2)
        Me.OptRow_Select.Name = "OptRow_Select"
        Me.OptRow_Select.Size = New System.Drawing.Size(119, 16)
        Me.OptRow_Select.TabIndex = 1
        Me.OptRow_Select.TabStop = True
        Me.OptRow_Select.Text = "只修改选中的商品"
        Me.OptRow_Select.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(38, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 12)
        Me.Label1.TabIndex = 648
        Me.Label1.Text = "如:原数量=5  录入新数量:2  则得到数量:7"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(214, 412)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(81, 33)
        Me.BtnOk.TabIndex = 639
        Me.BtnOk.Text = "&Y 开始修改"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.OptSL_pd)
        Me.GroupBox2.Controls.Add(Me.OptSL_Add)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.OptSL_New)
        Me.GroupBox2.Controls.Add(Me.OptSL_x)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 153)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(358, 159)
        Me.GroupBox2.TabIndex = 637
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "数量修改方法:"
        '
        'OptSL_pd
        '
        Me.OptSL_pd.AutoSize = True
        Me.OptSL_pd.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OptSL_pd.Location = New System.Drawing.Point(20, 125)
        Me.OptSL_pd.Margin = New System.Windows.Forms.Padding(2)
        Me.OptSL_pd.Name = "OptSL_pd"
        Me.OptSL_pd.Size = New System.Drawing.Size(215, 16)
        Me.OptSL_pd.TabIndex = 3
        Me.OptSL_pd.Text = "盘点数量 = 盘点数量 + 盘点前数量"
        Me.OptSL_pd.UseVisualStyleBackColor = True
        Me.OptSL_pd.Visible = False
        '
        'OptSL_New
        '
        Me.OptSL_New.AutoSize = True
        Me.OptSL_New.Checked = True
        Me.OptSL_New.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OptSL_New.Location = New System.Drawing.Point(20, 19)
        Me.OptSL_New.Margin = New System.Windows.Forms.Padding(2)
        Me.OptSL_New.Name = "OptSL_New"
        Me.OptSL_New.Size = New System.Drawing.Size(107, 16)
        Me.OptSL_New.TabIndex = 0
        Me.OptSL_New.TabStop = True
        Me.OptSL_New.Text = "统一使用新数量"
        Me.OptSL_New.UseVisualStyleBackColor = True
        '
        'OptSL_x
        '
        Me.OptSL_x.AutoSize = True
        Me.OptSL_x.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OptSL_x.Location = New System.Drawing.Point(20, 48)
        Me.OptSL_x.Margin = New System.Windows.Forms.Padding(2)
        Me.OptSL_x.Name = "OptSL_x"
        Me.OptSL_x.Size = New System.Drawing.Size(179, 16)
        Me.OptSL_x.TabIndex = 1
        Me.OptSL_x.Text = "商品数量 = 原数量 x 新数量"
        Me.OptSL_x.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(38, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(245, 12)
        Me.Label6.TabIndex = 646
        Me.Label6.Text = "如:原数量=2  录入新数量:5  则得到数量:10"
        '
        'groupnewsl
        '
        Me.groupnewsl.Controls.Add(Me.TxtSL)
        Me.groupnewsl.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.groupnewsl.Location = New System.Drawing.Point(16, 327)
        Me.groupnewsl.Margin = New System.Windows.Forms.Padding(2)
        Me.groupnewsl.Name = "groupnewsl"
        Me.groupnewsl.Padding = New System.Windows.Forms.Padding(2)
        Me.groupnewsl.Size = New System.Drawing.Size(358, 60)
        Me.groupnewsl.TabIndex = 638
        Me.groupnewsl.TabStop = False
        Me.groupnewsl.Text = "新数量: "
        '
        'TxtSL
        '
        Me.TxtSL.Location = New System.Drawing.Point(23, 26)
        Me.TxtSL.Name = "TxtSL"
        Me.TxtSL.Size = New System.Drawing.Size(74, 21)
        Me.TxtSL.TabIndex = 0
        Me.TxtSL.Text = "1.000"
        '
        'BtnClose
        '
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(302, 412)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(72, 33)
        Me.BtnClose.TabIndex = 640
        Me.BtnClose.Text = "&X 关闭"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.LBmain)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(395, 46)
        Me.Panel5.TabIndex = 641
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(93, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "修改数量"
        '
        'Frminput_Chg_SL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(395, 474)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.groupnewsl)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frminput_Chg_SL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "修改数量"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.groupnewsl.ResumeLayout(False)
        Me.groupnewsl.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OptSL_Add As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OptRow_All As System.Windows.Forms.RadioButton
    Friend WithEvents OptRow_Select As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OptSL_New As System.Windows.Forms.RadioButton
    Friend WithEvents OptSL_x As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents groupnewsl As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSL As System.Windows.Forms.TextBox
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents OptSL_pd As System.Windows.Forms.RadioButton
End Class
