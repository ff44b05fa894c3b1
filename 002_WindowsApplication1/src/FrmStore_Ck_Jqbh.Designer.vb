<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStore_Ck_Jqbh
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStore_Ck_Jqbh))
        Me.LBmain = New System.Windows.Forms.Label
        Me.BtnStore_Add = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Btnclose = New System.Windows.Forms.Button
        Me.Pan_btn = New System.Windows.Forms.Panel
        Me.btnhelp_store = New System.Windows.Forms.Button
        Me.BtnStore_Del = New System.Windows.Forms.Button
        Me.BtnStore_Chg = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabCk = New System.Windows.Forms.TabPage
        Me.DGVCK = New WindowsApplication1.DataGridViewX
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BtnCk_Del = New System.Windows.Forms.Button
        Me.BtnCk_Chg = New System.Windows.Forms.Button
        Me.BtnCk_Add = New System.Windows.Forms.Button
        Me.TabJq = New System.Windows.Forms.TabPage
        Me.DGVJQ = New WindowsApplication1.DataGridViewX
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BtnHelp_Jqbh = New System.Windows.Forms.Button
        Me.BtnJq_Del = New System.Windows.Forms.Button
        Me.BtnJq_Chg = New System.Windows.Forms.Button
        Me.BtnJq_Add = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.DGV = New WindowsApplication1.DataGridViewX
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lbcur_select_storename = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.Pan_btn.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabCk.SuspendLayout()
        CType(Me.DGVCK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabJq.SuspendLayout()
        CType(Me.DGVJQ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.Location = New System.Drawing.Point(10, 7)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(408, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "管理门店信息及门店所属的仓库和机器信息"
        '
        'BtnStore_Add
        '
        Me.BtnStore_Add.AutoSize = True
        Me.BtnStore_Add.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnStore_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStore_Add.Location = New System.Drawing.Point(4, 5)
        Me.BtnStore_Add.Name = "BtnStore_Add"
        Me.BtnStore_Add.Size = New System.Drawing.Size(64, 33)
        Me.BtnStore_Add.TabIndex = 0
        Me.BtnStore_Add.Text = "新增门店"
        Me.BtnStore_Add.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Btnclose)
        Me.Panel1.Controls.Add(Me.LBmain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(692, 35)
        Me.Panel1.TabIndex = 16
        '
        'Btnclose
        '
        Me.Btnclose.AutoSize = True
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnclose.Location = New System.Drawing.Point(617, 0)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(75, 35)
        Me.Btnclose.TabIndex = 634
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'Pan_btn
        '
        Me.Pan_btn.BackColor = System.Drawing.Color.White
        Me.Pan_btn.Controls.Add(Me.btnhelp_store)
        Me.Pan_btn.Controls.Add(Me.BtnStore_Del)
        Me.Pan_btn.Controls.Add(Me.BtnStore_Chg)
        Me.Pan_btn.Controls.Add(Me.BtnStore_Add)
        Me.Pan_btn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pan_btn.Location = New System.Drawing.Point(4, 300)
        Me.Pan_btn.Name = "Pan_btn"
        Me.Pan_btn.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Pan_btn.Size = New System.Drawing.Size(287, 43)
        Me.Pan_btn.TabIndex = 14
        '
        'btnhelp_store
        '
        Me.btnhelp_store.AutoSize = True
        Me.btnhelp_store.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnhelp_store.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnhelp_store.Location = New System.Drawing.Point(196, 5)
        Me.btnhelp_store.Name = "btnhelp_store"
        Me.btnhelp_store.Size = New System.Drawing.Size(64, 33)
        Me.btnhelp_store.TabIndex = 3
        Me.btnhelp_store.Text = "说明"
        Me.btnhelp_store.UseVisualStyleBackColor = True
        '
        'BtnStore_Del
        '
        Me.BtnStore_Del.AutoSize = True
        Me.BtnStore_Del.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnStore_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStore_Del.Location = New System.Drawing.Point(132, 5)
        Me.BtnStore_Del.Name = "BtnStore_Del"
        Me.BtnStore_Del.Size = New System.Drawing.Size(64, 33)
        Me.BtnStore_Del.TabIndex = 2
        Me.BtnStore_Del.Text = "删除门店"
        Me.BtnStore_Del.UseVisualStyleBackColor = True
        '
        'BtnStore_Chg
        '
        Me.BtnStore_Chg.AutoSize = True
        Me.BtnStore_Chg.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnStore_Chg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStore_Chg.Location = New System.Drawing.Point(68, 5)
        Me.BtnStore_Chg.Name = "BtnStore_Chg"
        Me.BtnStore_Chg.Size = New System.Drawing.Size(64, 33)
        Me.BtnStore_Chg.TabIndex = 1
        Me.BtnStore_Chg.Text = "更改"
        Me.BtnStore_Chg.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 631
        Me.Label10.Text = "门店信息:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabCk)
        Me.TabControl1.Controls.Add(Me.TabJq)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 32)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(354, 268)
        Me.TabControl1.TabIndex = 633
        '
        'TabCk
        '
        Me.TabCk.Controls.Add(Me.DGVCK)
        Me.TabCk.Controls.Add(Me.Panel2)
        Me.TabCk.Location = New System.Drawing.Point(4, 22)
        Me.TabCk.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabCk.Name = "TabCk"
        Me.TabCk.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabCk.Size = New System.Drawing.Size(346, 242)
        Me.TabCk.TabIndex = 0
        Me.TabCk.Text = "选中门店的仓库"
        Me.TabCk.UseVisualStyleBackColor = True
        '
        'DGVCK
        '
        Me.DGVCK.AllowUserToAddRows = False
        Me.DGVCK.AllowUserToDeleteRows = False
        Me.DGVCK.AllowUserToOrderColumns = True
        Me.DGVCK.AllowUserToResizeRows = False
        Me.DGVCK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVCK.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVCK.Location = New System.Drawing.Point(2, 2)
        Me.DGVCK.Name = "DGVCK"
        Me.DGVCK.RowTemplate.Height = 23
        Me.DGVCK.Size = New System.Drawing.Size(342, 195)
        Me.DGVCK.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.BtnCk_Del)
        Me.Panel2.Controls.Add(Me.BtnCk_Chg)
        Me.Panel2.Controls.Add(Me.BtnCk_Add)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(2, 197)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Size = New System.Drawing.Size(342, 43)
        Me.Panel2.TabIndex = 17
        '
        'BtnCk_Del
        '
        Me.BtnCk_Del.AutoSize = True
        Me.BtnCk_Del.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnCk_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCk_Del.Location = New System.Drawing.Point(125, 5)
        Me.BtnCk_Del.Name = "BtnCk_Del"
        Me.BtnCk_Del.Size = New System.Drawing.Size(63, 33)
        Me.BtnCk_Del.TabIndex = 2
        Me.BtnCk_Del.Text = "删除仓库"
        Me.BtnCk_Del.UseVisualStyleBackColor = True
        '
        'BtnCk_Chg
        '
        Me.BtnCk_Chg.AutoSize = True
        Me.BtnCk_Chg.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnCk_Chg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCk_Chg.Location = New System.Drawing.Point(67, 5)
        Me.BtnCk_Chg.Name = "BtnCk_Chg"
        Me.BtnCk_Chg.Size = New System.Drawing.Size(58, 33)
        Me.BtnCk_Chg.TabIndex = 1
        Me.BtnCk_Chg.Text = "更改"
        Me.BtnCk_Chg.UseVisualStyleBackColor = True
        '
        'BtnCk_Add
        '
        Me.BtnCk_Add.AutoSize = True
        Me.BtnCk_Add.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnCk_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCk_Add.Location = New System.Drawing.Point(4, 5)
        Me.BtnCk_Add.Name = "BtnCk_Add"
        Me.BtnCk_Add.Size = New System.Drawing.Size(63, 33)
        Me.BtnCk_Add.TabIndex = 0
        Me.BtnCk_Add.Text = "新增仓库"
        Me.BtnCk_Add.UseVisualStyleBackColor = True
        '
        'TabJq
        '
        Me.TabJq.Controls.Add(Me.DGVJQ)
        Me.TabJq.Controls.Add(Me.Panel3)
        Me.TabJq.Location = New System.Drawing.Point(4, 22)
        Me.TabJq.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabJq.Name = "TabJq"
        Me.TabJq.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TabJq.Size = New System.Drawing.Size(345, 241)
        Me.TabJq.TabIndex = 1
        Me.TabJq.Text = "选中门店的机器"
        Me.TabJq.UseVisualStyleBackColor = True
        '
        'DGVJQ
        '
        Me.DGVJQ.AllowUserToAddRows = False
        Me.DGVJQ.AllowUserToDeleteRows = False
        Me.DGVJQ.AllowUserToOrderColumns = True
        Me.DGVJQ.AllowUserToResizeRows = False
        Me.DGVJQ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVJQ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVJQ.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVJQ.Location = New System.Drawing.Point(2, 2)
        Me.DGVJQ.Name = "DGVJQ"
        Me.DGVJQ.RowTemplate.Height = 23
        Me.DGVJQ.Size = New System.Drawing.Size(343, 196)
        Me.DGVJQ.TabIndex = 18
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.BtnHelp_Jqbh)
        Me.Panel3.Controls.Add(Me.BtnJq_Del)
        Me.Panel3.Controls.Add(Me.BtnJq_Chg)
        Me.Panel3.Controls.Add(Me.BtnJq_Add)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(2, 198)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel3.Size = New System.Drawing.Size(343, 43)
        Me.Panel3.TabIndex = 19
        '
        'BtnHelp_Jqbh
        '
        Me.BtnHelp_Jqbh.AutoSize = True
        Me.BtnHelp_Jqbh.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnHelp_Jqbh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnHelp_Jqbh.Location = New System.Drawing.Point(178, 5)
        Me.BtnHelp_Jqbh.Name = "BtnHelp_Jqbh"
        Me.BtnHelp_Jqbh.Size = New System.Drawing.Size(58, 34)
        Me.BtnHelp_Jqbh.TabIndex = 3
        Me.BtnHelp_Jqbh.Text = "说明"
        Me.BtnHelp_Jqbh.UseVisualStyleBackColor = True
        '
        'BtnJq_Del
        '
        Me.BtnJq_Del.AutoSize = True
        Me.BtnJq_Del.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnJq_Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnJq_Del.Location = New System.Drawing.Point(120, 5)
        Me.BtnJq_Del.Name = "BtnJq_Del"
        Me.BtnJq_Del.Size = New System.Drawing.Size(58, 34)
        Me.BtnJq_Del.TabIndex = 2
        Me.BtnJq_Del.Text = "删除机器"
        Me.BtnJq_Del.UseVisualStyleBackColor = True
        '
        'BtnJq_Chg
        '
        Me.BtnJq_Chg.AutoSize = True
        Me.BtnJq_Chg.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnJq_Chg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnJq_Chg.Location = New System.Drawing.Point(62, 5)
        Me.BtnJq_Chg.Name = "BtnJq_Chg"
        Me.BtnJq_Chg.Size = New System.Drawing.Size(58, 34)
        Me.BtnJq_Chg.TabIndex = 1
        Me.BtnJq_Chg.Text = "更改"
        Me.BtnJq_Chg.UseVisualStyleBackColor = True
        '
        'BtnJq_Add
        '
        Me.BtnJq_Add.AutoSize = True
        Me.BtnJq_Add.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnJq_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnJq_Add.Location = New System.Drawing.Point(4, 5)
        Me.BtnJq_Add.Name = "BtnJq_Add"
        Me.BtnJq_Add.Size = New System.Drawing.Size(58, 34)
        Me.BtnJq_Add.TabIndex = 0
        Me.BtnJq_Add.Text = "新增机器"
        Me.BtnJq_Add.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Pan_btn)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 35)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.Panel4.Size = New System.Drawing.Size(291, 343)
        Me.Panel4.TabIndex = 635
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(4, 32)
        Me.DGV.Name = "DGV"
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.Size = New System.Drawing.Size(287, 268)
        Me.DGV.TabIndex = 15
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(4, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(287, 32)
        Me.Panel5.TabIndex = 632
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TabControl1)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(338, 35)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(354, 343)
        Me.Panel6.TabIndex = 636
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lbcur_select_storename)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(354, 32)
        Me.Panel7.TabIndex = 634
        '
        'lbcur_select_storename
        '
        Me.lbcur_select_storename.AutoSize = True
        Me.lbcur_select_storename.Location = New System.Drawing.Point(3, 16)
        Me.lbcur_select_storename.Name = "lbcur_select_storename"
        Me.lbcur_select_storename.Size = New System.Drawing.Size(59, 12)
        Me.lbcur_select_storename.TabIndex = 632
        Me.lbcur_select_storename.Text = "门店信息:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 300)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel8.Size = New System.Drawing.Size(354, 43)
        Me.Panel8.TabIndex = 635
        '
        'Panel9
        '
        Me.Panel9.BackgroundImage = CType(resources.GetObject("Panel9.BackgroundImage"), System.Drawing.Image)
        Me.Panel9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(291, 35)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(47, 343)
        Me.Panel9.TabIndex = 637
        '
        'FrmStore_Ck_Jqbh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(692, 378)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "FrmStore_Ck_Jqbh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "管理门店信息及门店所属的仓库和机器信息"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pan_btn.ResumeLayout(False)
        Me.Pan_btn.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabCk.ResumeLayout(False)
        CType(Me.DGVCK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabJq.ResumeLayout(False)
        CType(Me.DGVJQ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As DataGridViewX
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents BtnStore_Add As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents BtnStore_Del As System.Windows.Forms.Button
    Friend WithEvents BtnStore_Chg As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabCk As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnCk_Del As System.Windows.Forms.Button
    Friend WithEvents BtnCk_Chg As System.Windows.Forms.Button
    Friend WithEvents BtnCk_Add As System.Windows.Forms.Button
    Friend WithEvents DGVCK As DataGridViewX
    Friend WithEvents TabJq As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BtnJq_Del As System.Windows.Forms.Button
    Friend WithEvents BtnJq_Chg As System.Windows.Forms.Button
    Friend WithEvents BtnJq_Add As System.Windows.Forms.Button
    Friend WithEvents DGVJQ As DataGridViewX
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lbcur_select_storename As System.Windows.Forms.Label
    Friend WithEvents btnhelp_store As System.Windows.Forms.Button
    Friend WithEvents BtnHelp_Jqbh As System.Windows.Forms.Button
End Class
