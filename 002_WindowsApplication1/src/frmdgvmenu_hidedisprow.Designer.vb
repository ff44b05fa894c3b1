<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdgvmenu_hidedisprow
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optfind_samp = New System.Windows.Forms.RadioButton()
        Me.optfind_like = New System.Windows.Forms.RadioButton()
        Me.Btnfind = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Txtname = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.opthide = New System.Windows.Forms.RadioButton()
        Me.optdisp = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbcolname = New System.Windows.Forms.ComboBox()
        Me.btndispall = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(33, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "匹配方式:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optfind_samp)
        Me.Panel2.Controls.Add(Me.optfind_like)
        Me.Panel2.Location = New System.Drawing.Point(32, 149)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(216, 31)
        Me.Panel2.TabIndex = 2
        '
        'optfind_samp
        '
        Me.optfind_samp.AutoSize = True
        Me.optfind_samp.ForeColor = System.Drawing.Color.Black
        Me.optfind_samp.Location = New System.Drawing.Point(116, 5)
        Me.optfind_samp.Name = "optfind_samp"
        Me.optfind_samp.Size = New System.Drawing.Size(71, 16)
        Me.optfind_samp.TabIndex = 1
        Me.optfind_samp.Text = "完全相同"
        Me.optfind_samp.UseVisualStyleBackColor = True
        '
        'optfind_like
        '
        Me.optfind_like.AutoSize = True
        Me.optfind_like.Checked = True
        Me.optfind_like.ForeColor = System.Drawing.Color.Black
        Me.optfind_like.Location = New System.Drawing.Point(20, 5)
        Me.optfind_like.Name = "optfind_like"
        Me.optfind_like.Size = New System.Drawing.Size(71, 16)
        Me.optfind_like.TabIndex = 0
        Me.optfind_like.TabStop = True
        Me.optfind_like.Text = "模糊查找"
        Me.optfind_like.UseVisualStyleBackColor = True
        '
        'Btnfind
        '
        Me.Btnfind.AutoSize = True
        Me.Btnfind.Location = New System.Drawing.Point(68, 259)
        Me.Btnfind.Name = "Btnfind"
        Me.Btnfind.Size = New System.Drawing.Size(87, 36)
        Me.Btnfind.TabIndex = 4
        Me.Btnfind.Text = "&F 开始查找"
        Me.Btnfind.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.AutoSize = True
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Location = New System.Drawing.Point(250, 259)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(87, 36)
        Me.btnclose.TabIndex = 6
        Me.btnclose.TabStop = False
        Me.btnclose.Text = "Esc 关闭"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'Txtname
        '
        Me.Txtname.Location = New System.Drawing.Point(52, 46)
        Me.Txtname.Name = "Txtname"
        Me.Txtname.Size = New System.Drawing.Size(280, 21)
        Me.Txtname.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(33, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "查找内容:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(33, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "显示\隐藏:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.opthide)
        Me.Panel1.Controls.Add(Me.optdisp)
        Me.Panel1.Location = New System.Drawing.Point(32, 205)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(306, 31)
        Me.Panel1.TabIndex = 3
        '
        'opthide
        '
        Me.opthide.AutoSize = True
        Me.opthide.ForeColor = System.Drawing.Color.Black
        Me.opthide.Location = New System.Drawing.Point(172, 5)
        Me.opthide.Name = "opthide"
        Me.opthide.Size = New System.Drawing.Size(131, 16)
        Me.opthide.TabIndex = 1
        Me.opthide.Text = "隐藏匹配到的表格行"
        Me.opthide.UseVisualStyleBackColor = True
        '
        'optdisp
        '
        Me.optdisp.AutoSize = True
        Me.optdisp.Checked = True
        Me.optdisp.ForeColor = System.Drawing.Color.Black
        Me.optdisp.Location = New System.Drawing.Point(20, 5)
        Me.optdisp.Name = "optdisp"
        Me.optdisp.Size = New System.Drawing.Size(143, 16)
        Me.optdisp.TabIndex = 0
        Me.optdisp.TabStop = True
        Me.optdisp.Text = "仅显示匹配到的表格行"
        Me.optdisp.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(33, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "匹配的表格列:"
        '
        'cmbcolname
        '
        Me.cmbcolname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcolname.FormattingEnabled = True
        Me.cmbcolname.Location = New System.Drawing.Point(52, 99)
        Me.cmbcolname.Name = "cmbcolname"
        Me.cmbcolname.Size = New System.Drawing.Size(280, 20)
        Me.cmbcolname.TabIndex = 1
        '
        'btndispall
        '
        Me.btndispall.AutoSize = True
        Me.btndispall.Location = New System.Drawing.Point(159, 259)
        Me.btndispall.Name = "btndispall"
        Me.btndispall.Size = New System.Drawing.Size(87, 36)
        Me.btndispall.TabIndex = 5
        Me.btndispall.Text = "&L 显示所有行"
        Me.btndispall.UseVisualStyleBackColor = True
        '
        'frmdgvmenu_hidedisprow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(391, 337)
        Me.Controls.Add(Me.btndispall)
        Me.Controls.Add(Me.cmbcolname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Btnfind)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Txtname)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdgvmenu_hidedisprow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "实现：表格显示（或隐藏）部分行"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optfind_samp As System.Windows.Forms.RadioButton
    Friend WithEvents optfind_like As System.Windows.Forms.RadioButton
    Friend WithEvents Btnfind As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents opthide As System.Windows.Forms.RadioButton
    Friend WithEvents optdisp As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbcolname As System.Windows.Forms.ComboBox
    Friend WithEvents btndispall As System.Windows.Forms.Button
End Class
