<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt2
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Pantop = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbgsmc = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panbtn = New System.Windows.Forms.Panel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnsetdgv = New System.Windows.Forms.Button()
        Me.lbhjje = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panleft = New System.Windows.Forms.Panel()
        Me.Panright = New System.Windows.Forms.Panel()
        Me.Pic = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pantop.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panbtn.SuspendLayout()
        Me.Panleft.SuspendLayout()
        Me.Panright.SuspendLayout()
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToOrderColumns = True
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV.Location = New System.Drawing.Point(0, 0)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("宋体", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 2)
        Me.DGV.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV.RowTemplate.Height = 23
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(438, 268)
        Me.DGV.StandardTab = True
        Me.DGV.TabIndex = 2
        '
        'Pantop
        '
        Me.Pantop.BackColor = System.Drawing.Color.LightSeaGreen
        Me.Pantop.Controls.Add(Me.Label3)
        Me.Pantop.Controls.Add(Me.lbgsmc)
        Me.Pantop.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pantop.Location = New System.Drawing.Point(0, 0)
        Me.Pantop.Margin = New System.Windows.Forms.Padding(2)
        Me.Pantop.Name = "Pantop"
        Me.Pantop.Size = New System.Drawing.Size(590, 66)
        Me.Pantop.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(445, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "示例科技 0000-00000000"
        '
        'lbgsmc
        '
        Me.lbgsmc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbgsmc.AutoSize = True
        Me.lbgsmc.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbgsmc.ForeColor = System.Drawing.Color.White
        Me.lbgsmc.Location = New System.Drawing.Point(42, 19)
        Me.lbgsmc.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbgsmc.Name = "lbgsmc"
        Me.lbgsmc.Size = New System.Drawing.Size(180, 27)
        Me.lbgsmc.TabIndex = 0
        Me.lbgsmc.Text = "副屏收银显示"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel2.Controls.Add(Me.Panbtn)
        Me.Panel2.Controls.Add(Me.lbhjje)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 268)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(438, 76)
        Me.Panel2.TabIndex = 4
        '
        'Panbtn
        '
        Me.Panbtn.Controls.Add(Me.btnclose)
        Me.Panbtn.Controls.Add(Me.btnsetdgv)
        Me.Panbtn.Location = New System.Drawing.Point(274, 3)
        Me.Panbtn.Name = "Panbtn"
        Me.Panbtn.Size = New System.Drawing.Size(159, 37)
        Me.Panbtn.TabIndex = 5
        Me.Panbtn.Visible = False
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(95, 2)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(59, 32)
        Me.btnclose.TabIndex = 4
        Me.btnclose.Text = "关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'btnsetdgv
        '
        Me.btnsetdgv.Location = New System.Drawing.Point(4, 2)
        Me.btnsetdgv.Name = "btnsetdgv"
        Me.btnsetdgv.Size = New System.Drawing.Size(88, 32)
        Me.btnsetdgv.TabIndex = 3
        Me.btnsetdgv.Text = "设置表格样式"
        Me.btnsetdgv.UseVisualStyleBackColor = True
        '
        'lbhjje
        '
        Me.lbhjje.AutoSize = True
        Me.lbhjje.Font = New System.Drawing.Font("宋体", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbhjje.ForeColor = System.Drawing.Color.White
        Me.lbhjje.Location = New System.Drawing.Point(100, 15)
        Me.lbhjje.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhjje.Name = "lbhjje"
        Me.lbhjje.Size = New System.Drawing.Size(142, 40)
        Me.lbhjje.TabIndex = 2
        Me.lbhjje.Text = "￥0.00"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(18, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 27)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "总额"
        '
        'Panleft
        '
        Me.Panleft.Controls.Add(Me.DGV)
        Me.Panleft.Controls.Add(Me.Panel2)
        Me.Panleft.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panleft.Location = New System.Drawing.Point(0, 66)
        Me.Panleft.Margin = New System.Windows.Forms.Padding(2)
        Me.Panleft.Name = "Panleft"
        Me.Panleft.Size = New System.Drawing.Size(438, 344)
        Me.Panleft.TabIndex = 5
        '
        'Panright
        '
        Me.Panright.Controls.Add(Me.Pic)
        Me.Panright.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panright.Location = New System.Drawing.Point(438, 66)
        Me.Panright.Margin = New System.Windows.Forms.Padding(2)
        Me.Panright.Name = "Panright"
        Me.Panright.Size = New System.Drawing.Size(152, 344)
        Me.Panright.TabIndex = 6
        '
        'Pic
        '
        Me.Pic.BackColor = System.Drawing.Color.White
        Me.Pic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic.Location = New System.Drawing.Point(0, 0)
        Me.Pic.Margin = New System.Windows.Forms.Padding(2)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(152, 344)
        Me.Pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic.TabIndex = 0
        Me.Pic.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 4000
        '
        'frmqt2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 410)
        Me.Controls.Add(Me.Panright)
        Me.Controls.Add(Me.Panleft)
        Me.Controls.Add(Me.Pantop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmqt2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmqt2"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pantop.ResumeLayout(False)
        Me.Pantop.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panbtn.ResumeLayout(False)
        Me.Panleft.ResumeLayout(False)
        Me.Panright.ResumeLayout(False)
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Pantop As System.Windows.Forms.Panel
    Friend WithEvents lbgsmc As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbhjje As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panleft As System.Windows.Forms.Panel
    Friend WithEvents Panright As System.Windows.Forms.Panel
    Friend WithEvents Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnsetdgv As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Panbtn As System.Windows.Forms.Panel
End Class
