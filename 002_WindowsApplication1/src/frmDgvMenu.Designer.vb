<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgvMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDgvMenu))
        Me.btnsave = New System.Windows.Forms.Button()
        Me.btnrestore_colwidth = New System.Windows.Forms.Button()
        Me.btnset_auto_colwidth = New System.Windows.Forms.Button()
        Me.btnshowhide = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.btncls = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnrow12backcolor = New System.Windows.Forms.Button()
        Me.BtnSetFont = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btnhidedisprow = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnsave
        '
        Me.btnsave.BackColor = System.Drawing.SystemColors.Control
        Me.btnsave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnsave.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnsave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnsave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btnsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsave.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.Location = New System.Drawing.Point(-2, 182)
        Me.btnsave.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(186, 29)
        Me.btnsave.TabIndex = 6
        Me.btnsave.Text = " &S 保存当前表格设置"
        Me.btnsave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnsave, "保存后，以后表格都会以此方式显示")
        Me.btnsave.UseVisualStyleBackColor = False
        '
        'btnrestore_colwidth
        '
        Me.btnrestore_colwidth.BackColor = System.Drawing.SystemColors.Control
        Me.btnrestore_colwidth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrestore_colwidth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnrestore_colwidth.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnrestore_colwidth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnrestore_colwidth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btnrestore_colwidth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnrestore_colwidth.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnrestore_colwidth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnrestore_colwidth.Location = New System.Drawing.Point(-2, 122)
        Me.btnrestore_colwidth.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnrestore_colwidth.Name = "btnrestore_colwidth"
        Me.btnrestore_colwidth.Size = New System.Drawing.Size(186, 29)
        Me.btnrestore_colwidth.TabIndex = 4
        Me.btnrestore_colwidth.Text = " &w 还原为原始列宽"
        Me.btnrestore_colwidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnrestore_colwidth.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnrestore_colwidth, "将表格列的宽度调整回软件默认的宽度")
        Me.btnrestore_colwidth.UseVisualStyleBackColor = False
        '
        'btnset_auto_colwidth
        '
        Me.btnset_auto_colwidth.BackColor = System.Drawing.SystemColors.Control
        Me.btnset_auto_colwidth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnset_auto_colwidth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnset_auto_colwidth.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnset_auto_colwidth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnset_auto_colwidth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btnset_auto_colwidth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnset_auto_colwidth.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnset_auto_colwidth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnset_auto_colwidth.Location = New System.Drawing.Point(-2, 91)
        Me.btnset_auto_colwidth.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnset_auto_colwidth.Name = "btnset_auto_colwidth"
        Me.btnset_auto_colwidth.Size = New System.Drawing.Size(186, 29)
        Me.btnset_auto_colwidth.TabIndex = 3
        Me.btnset_auto_colwidth.Text = " &A 根据内容自动设置表格列宽"
        Me.btnset_auto_colwidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnset_auto_colwidth.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnset_auto_colwidth.UseVisualStyleBackColor = False
        '
        'btnshowhide
        '
        Me.btnshowhide.BackColor = System.Drawing.SystemColors.Control
        Me.btnshowhide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnshowhide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnshowhide.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnshowhide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnshowhide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btnshowhide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnshowhide.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnshowhide.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnshowhide.Location = New System.Drawing.Point(-2, 0)
        Me.btnshowhide.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnshowhide.Name = "btnshowhide"
        Me.btnshowhide.Size = New System.Drawing.Size(186, 29)
        Me.btnshowhide.TabIndex = 0
        Me.btnshowhide.Text = " &H 显示/隐藏列，更改列名 ▼"
        Me.btnshowhide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnshowhide.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnshowhide.UseVisualStyleBackColor = False
        '
        'BtnFind
        '
        Me.BtnFind.BackColor = System.Drawing.SystemColors.Control
        Me.BtnFind.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFind.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnFind.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnFind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.BtnFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFind.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.Location = New System.Drawing.Point(-2, 213)
        Me.BtnFind.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(186, 29)
        Me.BtnFind.TabIndex = 7
        Me.BtnFind.Text = " &F 查找表格中的内容"
        Me.BtnFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFind.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnFind.UseVisualStyleBackColor = False
        '
        'btncls
        '
        Me.btncls.BackColor = System.Drawing.SystemColors.Control
        Me.btncls.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btncls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btncls.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btncls.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btncls.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btncls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncls.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btncls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncls.Location = New System.Drawing.Point(-2, 152)
        Me.btncls.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(186, 29)
        Me.btncls.TabIndex = 5
        Me.btncls.Text = " &C 恢复为表格原始样式"
        Me.btncls.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btncls.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btncls, "在重新打开窗口后才会变化")
        Me.btncls.UseVisualStyleBackColor = False
        '
        'btnrow12backcolor
        '
        Me.btnrow12backcolor.BackColor = System.Drawing.SystemColors.Control
        Me.btnrow12backcolor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnrow12backcolor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnrow12backcolor.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnrow12backcolor.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnrow12backcolor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btnrow12backcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnrow12backcolor.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnrow12backcolor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnrow12backcolor.Location = New System.Drawing.Point(-2, 61)
        Me.btnrow12backcolor.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnrow12backcolor.Name = "btnrow12backcolor"
        Me.btnrow12backcolor.Size = New System.Drawing.Size(186, 29)
        Me.btnrow12backcolor.TabIndex = 2
        Me.btnrow12backcolor.Text = " &B 设置隔行颜色不同"
        Me.btnrow12backcolor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnrow12backcolor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnrow12backcolor, "保存后，以后表格都会以此方式显示")
        Me.btnrow12backcolor.UseVisualStyleBackColor = False
        '
        'BtnSetFont
        '
        Me.BtnSetFont.BackColor = System.Drawing.SystemColors.Control
        Me.BtnSetFont.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSetFont.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSetFont.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnSetFont.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnSetFont.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.BtnSetFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSetFont.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSetFont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSetFont.Location = New System.Drawing.Point(-2, 30)
        Me.BtnSetFont.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.BtnSetFont.Name = "BtnSetFont"
        Me.BtnSetFont.Size = New System.Drawing.Size(186, 29)
        Me.BtnSetFont.TabIndex = 1
        Me.BtnSetFont.Text = " &N 设置表格字体"
        Me.BtnSetFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSetFont.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnSetFont.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 285)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "注:用鼠标拖动表头来更改列顺序"
        '
        'Btnhidedisprow
        '
        Me.Btnhidedisprow.BackColor = System.Drawing.SystemColors.Control
        Me.Btnhidedisprow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btnhidedisprow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btnhidedisprow.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Btnhidedisprow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Btnhidedisprow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.Btnhidedisprow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnhidedisprow.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btnhidedisprow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhidedisprow.Location = New System.Drawing.Point(-2, 244)
        Me.Btnhidedisprow.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Btnhidedisprow.Name = "Btnhidedisprow"
        Me.Btnhidedisprow.Size = New System.Drawing.Size(186, 29)
        Me.Btnhidedisprow.TabIndex = 9
        Me.Btnhidedisprow.Text = " &W 隐藏、显示行"
        Me.Btnhidedisprow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnhidedisprow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btnhidedisprow.UseVisualStyleBackColor = False
        '
        'frmDgvMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(183, 323)
        Me.Controls.Add(Me.Btnhidedisprow)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnrow12backcolor)
        Me.Controls.Add(Me.BtnSetFont)
        Me.Controls.Add(Me.btncls)
        Me.Controls.Add(Me.BtnFind)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnset_auto_colwidth)
        Me.Controls.Add(Me.btnshowhide)
        Me.Controls.Add(Me.btnrestore_colwidth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDgvMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "按 Esc 键关闭"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnrestore_colwidth As System.Windows.Forms.Button
    Friend WithEvents btnset_auto_colwidth As System.Windows.Forms.Button
    Friend WithEvents btnshowhide As System.Windows.Forms.Button
    Friend WithEvents BtnFind As Button
    Friend WithEvents btncls As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnSetFont As Button
    Friend WithEvents btnrow12backcolor As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Btnhidedisprow As Button
End Class
