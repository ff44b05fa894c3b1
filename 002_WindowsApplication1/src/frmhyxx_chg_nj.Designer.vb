<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_chg_nj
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
        Me.btnup = New System.Windows.Forms.Button
        Me.btndown = New System.Windows.Forms.Button
        Me.btnlook = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.btnchg = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbnj = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnup
        '
        Me.btnup.AutoSize = True
        Me.btnup.Location = New System.Drawing.Point(237, 134)
        Me.btnup.Name = "btnup"
        Me.btnup.Size = New System.Drawing.Size(255, 51)
        Me.btnup.TabIndex = 2
        Me.btnup.Text = "将选定的会员年级    升一级"
        Me.btnup.UseVisualStyleBackColor = True
        '
        'btndown
        '
        Me.btndown.AutoSize = True
        Me.btndown.Location = New System.Drawing.Point(237, 193)
        Me.btndown.Name = "btndown"
        Me.btndown.Size = New System.Drawing.Size(255, 51)
        Me.btndown.TabIndex = 3
        Me.btndown.Text = "将选定的会员年级    降一级"
        Me.btndown.UseVisualStyleBackColor = True
        '
        'btnlook
        '
        Me.btnlook.AutoSize = True
        Me.btnlook.Location = New System.Drawing.Point(237, 259)
        Me.btnlook.Name = "btnlook"
        Me.btnlook.Size = New System.Drawing.Size(255, 51)
        Me.btnlook.TabIndex = 4
        Me.btnlook.Text = "查看会员年级更新记录"
        Me.btnlook.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(104, 390)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(509, 12)
        Me.Label60.TabIndex = 51
        Me.Label60.Text = " ""七年级"", ""八年级"", ""九年级"", ""高一"", ""高二"", ""高三"", ""大一"", ""大二"", ""大三"",""大四""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(45, 366)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(563, 12)
        Me.Label56.TabIndex = 50
        Me.Label56.Text = "年级列表:  ""小班"", ""中班"", ""大班"", ""一年级"", ""二年级"", ""三年级"", ""四年级"", ""五年级"", ""六年级"""
        '
        'btnchg
        '
        Me.btnchg.AutoSize = True
        Me.btnchg.Location = New System.Drawing.Point(237, 38)
        Me.btnchg.Name = "btnchg"
        Me.btnchg.Size = New System.Drawing.Size(255, 36)
        Me.btnchg.TabIndex = 1
        Me.btnchg.Text = "将选定的会员年级    统一更新为新年级"
        Me.btnchg.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(63, 55)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 12)
        Me.Label30.TabIndex = 54
        Me.Label30.Text = "新的年级:"
        '
        'cmbnj
        '
        Me.cmbnj.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbnj.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbnj.FormattingEnabled = True
        Me.cmbnj.Location = New System.Drawing.Point(128, 47)
        Me.cmbnj.Name = "cmbnj"
        Me.cmbnj.Size = New System.Drawing.Size(103, 20)
        Me.cmbnj.TabIndex = 0
        '
        'frmhyxx_chg_nj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 420)
        Me.Controls.Add(Me.cmbnj)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.btnchg)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.btnlook)
        Me.Controls.Add(Me.btndown)
        Me.Controls.Add(Me.btnup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmhyxx_chg_nj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会员年级--更新"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnup As System.Windows.Forms.Button
    Friend WithEvents btndown As System.Windows.Forms.Button
    Friend WithEvents btnlook As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents btnchg As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbnj As System.Windows.Forms.ComboBox
End Class
