<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmzj_find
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
        Me.Optdispmode_sptj = New System.Windows.Forms.RadioButton()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.txtmc = New System.Windows.Forms.TextBox()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.BtnDgvSet = New System.Windows.Forms.Button()
        Me.DTPzjrq1 = New System.Windows.Forms.DateTimePicker()
        Me.BtnPrn = New System.Windows.Forms.Button()
        Me.DTPzjrq2 = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.Optdispmode_mx = New System.Windows.Forms.RadioButton()
        Me.Pan_btn = New System.Windows.Forms.Panel()
        Me.Pan_find = New System.Windows.Forms.Panel()
        Me.UC_find_windows_sp1 = New WindowsApplication1.UC_find_windows_sp()
        Me.Pandj = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbzjobject = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkghrq = New System.Windows.Forms.CheckBox()
        Me.DTPghrq1 = New System.Windows.Forms.DateTimePicker()
        Me.DTPghrq2 = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnfind_sp = New System.Windows.Forms.Button()
        Me.chkzt_wgh = New System.Windows.Forms.CheckBox()
        Me.chkzt_ygh = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Optdispmode_objecttj = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LBmain = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.Pan_find.SuspendLayout()
        Me.Pandj.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Optdispmode_sptj
        '
        Me.Optdispmode_sptj.AutoSize = True
        Me.Optdispmode_sptj.Location = New System.Drawing.Point(86, 6)
        Me.Optdispmode_sptj.Name = "Optdispmode_sptj"
        Me.Optdispmode_sptj.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_sptj.TabIndex = 1
        Me.Optdispmode_sptj.Text = "商品汇总"
        Me.Optdispmode_sptj.UseVisualStyleBackColor = True
        '
        'DGV
        '
        Me.DGV.AllowDrop = True
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(811, 162)
        Me.DGV.TabIndex = 0
        '
        'txtmc
        '
        Me.txtmc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmc.Location = New System.Drawing.Point(89, 99)
        Me.txtmc.Name = "txtmc"
        Me.txtmc.Size = New System.Drawing.Size(240, 21)
        Me.txtmc.TabIndex = 4
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Left
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(241, 5)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 30)
        Me.Btnclose.TabIndex = 3
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'BtnDgvSet
        '
        Me.BtnDgvSet.AutoSize = True
        Me.BtnDgvSet.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnDgvSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDgvSet.Location = New System.Drawing.Point(166, 5)
        Me.BtnDgvSet.Name = "BtnDgvSet"
        Me.BtnDgvSet.Size = New System.Drawing.Size(75, 30)
        Me.BtnDgvSet.TabIndex = 2
        Me.BtnDgvSet.Text = "表格设置"
        Me.BtnDgvSet.UseVisualStyleBackColor = True
        '
        'DTPzjrq1
        '
        Me.DTPzjrq1.CustomFormat = "yyyy-MM-dd"
        Me.DTPzjrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPzjrq1.Location = New System.Drawing.Point(502, 25)
        Me.DTPzjrq1.Name = "DTPzjrq1"
        Me.DTPzjrq1.Size = New System.Drawing.Size(114, 21)
        Me.DTPzjrq1.TabIndex = 5
        '
        'BtnPrn
        '
        Me.BtnPrn.AutoSize = True
        Me.BtnPrn.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnPrn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrn.Location = New System.Drawing.Point(79, 5)
        Me.BtnPrn.Name = "BtnPrn"
        Me.BtnPrn.Size = New System.Drawing.Size(87, 30)
        Me.BtnPrn.TabIndex = 1
        Me.BtnPrn.Text = "&P 打印、导出"
        Me.BtnPrn.UseVisualStyleBackColor = True
        '
        'DTPzjrq2
        '
        Me.DTPzjrq2.CustomFormat = "yyyy-MM-dd"
        Me.DTPzjrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPzjrq2.Location = New System.Drawing.Point(502, 52)
        Me.DTPzjrq2.Name = "DTPzjrq2"
        Me.DTPzjrq2.Size = New System.Drawing.Size(114, 21)
        Me.DTPzjrq2.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btnclose)
        Me.Panel2.Controls.Add(Me.BtnDgvSet)
        Me.Panel2.Controls.Add(Me.BtnPrn)
        Me.Panel2.Controls.Add(Me.BtnFind)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(766, 40)
        Me.Panel2.TabIndex = 0
        '
        'BtnFind
        '
        Me.BtnFind.AutoSize = True
        Me.BtnFind.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(4, 5)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(75, 30)
        Me.BtnFind.TabIndex = 0
        Me.BtnFind.Text = "&F 查询"
        Me.BtnFind.UseVisualStyleBackColor = True
        '
        'Optdispmode_mx
        '
        Me.Optdispmode_mx.AutoSize = True
        Me.Optdispmode_mx.Checked = True
        Me.Optdispmode_mx.Location = New System.Drawing.Point(6, 6)
        Me.Optdispmode_mx.Name = "Optdispmode_mx"
        Me.Optdispmode_mx.Size = New System.Drawing.Size(71, 16)
        Me.Optdispmode_mx.TabIndex = 0
        Me.Optdispmode_mx.TabStop = True
        Me.Optdispmode_mx.Text = "商品明细"
        Me.Optdispmode_mx.UseVisualStyleBackColor = True
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.Silver
        Me.Pan_btn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pan_btn.Controls.Add(Me.Panel2)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_btn.Location = New System.Drawing.Point(0, 35)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Size = New System.Drawing.Size(811, 44)
        Me.Pan_btn.TabIndex = 1
        '
        'Pan_find
        '
        Me.Pan_find.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Pan_find.Controls.Add(Me.UC_find_windows_sp1)
        Me.Pan_find.Controls.Add(Me.Pandj)
        Me.Pan_find.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pan_find.Location = New System.Drawing.Point(0, 79)
        Me.Pan_find.Name = "Pan_find"
        Me.Pan_find.Size = New System.Drawing.Size(811, 249)
        Me.Pan_find.TabIndex = 2
        '
        'UC_find_windows_sp1
        '
        Me.UC_find_windows_sp1.Cur_Focus_Object = Nothing
        Me.UC_find_windows_sp1.Disp_State_Flag = False
        Me.UC_find_windows_sp1.Location = New System.Drawing.Point(4, 162)
        Me.UC_find_windows_sp1.Margin = New System.Windows.Forms.Padding(4)
        Me.UC_find_windows_sp1.Name = "UC_find_windows_sp1"
        Me.UC_find_windows_sp1.Size = New System.Drawing.Size(545, 78)
        Me.UC_find_windows_sp1.TabIndex = 1
        '
        'Pandj
        '
        Me.Pandj.Controls.Add(Me.Label6)
        Me.Pandj.Controls.Add(Me.cmbzjobject)
        Me.Pandj.Controls.Add(Me.Label5)
        Me.Pandj.Controls.Add(Me.chkghrq)
        Me.Pandj.Controls.Add(Me.DTPghrq1)
        Me.Pandj.Controls.Add(Me.DTPghrq2)
        Me.Pandj.Controls.Add(Me.Label8)
        Me.Pandj.Controls.Add(Me.txtmc)
        Me.Pandj.Controls.Add(Me.DTPzjrq1)
        Me.Pandj.Controls.Add(Me.DTPzjrq2)
        Me.Pandj.Controls.Add(Me.Label2)
        Me.Pandj.Controls.Add(Me.btnfind_sp)
        Me.Pandj.Controls.Add(Me.chkzt_wgh)
        Me.Pandj.Controls.Add(Me.chkzt_ygh)
        Me.Pandj.Controls.Add(Me.Panel5)
        Me.Pandj.Controls.Add(Me.Label4)
        Me.Pandj.Controls.Add(Me.Label3)
        Me.Pandj.Controls.Add(Me.Label7)
        Me.Pandj.Controls.Add(Me.Label1)
        Me.Pandj.Location = New System.Drawing.Point(0, 0)
        Me.Pandj.Name = "Pandj"
        Me.Pandj.Size = New System.Drawing.Size(801, 159)
        Me.Pandj.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(400, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 12)
        Me.Label6.TabIndex = 722
        Me.Label6.Text = "租借日期  起始:"
        '
        'cmbzjobject
        '
        Me.cmbzjobject.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbzjobject.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbzjobject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbzjobject.FormattingEnabled = True
        Me.cmbzjobject.Location = New System.Drawing.Point(89, 74)
        Me.cmbzjobject.Name = "cmbzjobject"
        Me.cmbzjobject.Size = New System.Drawing.Size(115, 20)
        Me.cmbzjobject.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 721
        Me.Label5.Text = "租借对象:"
        '
        'chkghrq
        '
        Me.chkghrq.AutoSize = True
        Me.chkghrq.Location = New System.Drawing.Point(381, 84)
        Me.chkghrq.Margin = New System.Windows.Forms.Padding(2)
        Me.chkghrq.Name = "chkghrq"
        Me.chkghrq.Size = New System.Drawing.Size(114, 16)
        Me.chkghrq.TabIndex = 719
        Me.chkghrq.Text = "归还日期  起始:"
        Me.chkghrq.UseVisualStyleBackColor = True
        '
        'DTPghrq1
        '
        Me.DTPghrq1.CustomFormat = "yyyy-MM-dd"
        Me.DTPghrq1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPghrq1.Location = New System.Drawing.Point(502, 78)
        Me.DTPghrq1.Name = "DTPghrq1"
        Me.DTPghrq1.Size = New System.Drawing.Size(114, 21)
        Me.DTPghrq1.TabIndex = 7
        '
        'DTPghrq2
        '
        Me.DTPghrq2.CustomFormat = "yyyy-MM-dd"
        Me.DTPghrq2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPghrq2.Location = New System.Drawing.Point(502, 106)
        Me.DTPghrq2.Name = "DTPghrq2"
        Me.DTPghrq2.Size = New System.Drawing.Size(114, 21)
        Me.DTPghrq2.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(460, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 717
        Me.Label8.Text = "终止:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 695
        Me.Label2.Text = "租借人:"
        '
        'btnfind_sp
        '
        Me.btnfind_sp.Location = New System.Drawing.Point(21, 134)
        Me.btnfind_sp.Margin = New System.Windows.Forms.Padding(2)
        Me.btnfind_sp.Name = "btnfind_sp"
        Me.btnfind_sp.Size = New System.Drawing.Size(134, 22)
        Me.btnfind_sp.TabIndex = 9
        Me.btnfind_sp.Text = "增加商品筛选条件▼"
        Me.btnfind_sp.UseVisualStyleBackColor = True
        '
        'chkzt_wgh
        '
        Me.chkzt_wgh.AutoSize = True
        Me.chkzt_wgh.Checked = True
        Me.chkzt_wgh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkzt_wgh.Location = New System.Drawing.Point(170, 53)
        Me.chkzt_wgh.Name = "chkzt_wgh"
        Me.chkzt_wgh.Size = New System.Drawing.Size(60, 16)
        Me.chkzt_wgh.TabIndex = 2
        Me.chkzt_wgh.Text = "未归还"
        Me.chkzt_wgh.UseVisualStyleBackColor = True
        '
        'chkzt_ygh
        '
        Me.chkzt_ygh.AutoSize = True
        Me.chkzt_ygh.Checked = True
        Me.chkzt_ygh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkzt_ygh.Location = New System.Drawing.Point(89, 53)
        Me.chkzt_ygh.Name = "chkzt_ygh"
        Me.chkzt_ygh.Size = New System.Drawing.Size(60, 16)
        Me.chkzt_ygh.TabIndex = 1
        Me.chkzt_ygh.Text = "已归还"
        Me.chkzt_ygh.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Optdispmode_sptj)
        Me.Panel5.Controls.Add(Me.Optdispmode_mx)
        Me.Panel5.Controls.Add(Me.Optdispmode_objecttj)
        Me.Panel5.Location = New System.Drawing.Point(84, 25)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(266, 24)
        Me.Panel5.TabIndex = 0
        '
        'Optdispmode_objecttj
        '
        Me.Optdispmode_objecttj.AutoSize = True
        Me.Optdispmode_objecttj.Location = New System.Drawing.Point(165, 6)
        Me.Optdispmode_objecttj.Name = "Optdispmode_objecttj"
        Me.Optdispmode_objecttj.Size = New System.Drawing.Size(95, 16)
        Me.Optdispmode_objecttj.TabIndex = 2
        Me.Optdispmode_objecttj.Text = "租借对象汇总"
        Me.Optdispmode_objecttj.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 671
        Me.Label4.Text = "显示方式:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 663
        Me.Label3.Text = "业务状态:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 12)
        Me.Label7.TabIndex = 661
        Me.Label7.Text = "单据条件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(460, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 660
        Me.Label1.Text = "终止:"
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(135, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "查询租借记录"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 328)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(811, 162)
        Me.Panel4.TabIndex = 36
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(811, 35)
        Me.Panel1.TabIndex = 35
        '
        'frmzj_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(811, 490)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Pan_find)
        Me.Controls.Add(Me.Pan_btn)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmzj_find"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "查询租借记录"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_find.ResumeLayout(False)
        Me.Pandj.ResumeLayout(False)
        Me.Pandj.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Optdispmode_sptj As System.Windows.Forms.RadioButton
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents txtmc As System.Windows.Forms.TextBox
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents DTPzjrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents DTPzjrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents Optdispmode_mx As System.Windows.Forms.RadioButton
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents UC_find_windows_sp1 As UC_find_windows_sp
    Friend WithEvents Pandj As System.Windows.Forms.Panel
    Friend WithEvents chkghrq As System.Windows.Forms.CheckBox
    Friend WithEvents DTPghrq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPghrq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnfind_sp As System.Windows.Forms.Button
    Friend WithEvents chkzt_wgh As System.Windows.Forms.CheckBox
    Friend WithEvents chkzt_ygh As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Optdispmode_objecttj As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbzjobject As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
