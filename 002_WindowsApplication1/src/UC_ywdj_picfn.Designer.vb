<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_ywdj_picfn
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btncls = New System.Windows.Forms.Button()
        Me.lbname = New System.Windows.Forms.LinkLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btncls
        '
        Me.btncls.Dock = System.Windows.Forms.DockStyle.Top
        Me.btncls.Location = New System.Drawing.Point(0, 0)
        Me.btncls.Name = "btncls"
        Me.btncls.Size = New System.Drawing.Size(19, 18)
        Me.btncls.TabIndex = 106
        Me.btncls.Text = "X"
        Me.btncls.UseVisualStyleBackColor = True
        '
        'lbname
        '
        Me.lbname.AutoSize = True
        Me.lbname.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbname.Location = New System.Drawing.Point(0, 0)
        Me.lbname.Name = "lbname"
        Me.lbname.Padding = New System.Windows.Forms.Padding(2, 6, 0, 0)
        Me.lbname.Size = New System.Drawing.Size(43, 18)
        Me.lbname.TabIndex = 108
        Me.lbname.TabStop = True
        Me.lbname.Text = "LinkLa"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btncls)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(43, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(19, 21)
        Me.Panel1.TabIndex = 109
        '
        'UC_ywdj_picfn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbname)
        Me.Name = "UC_ywdj_picfn"
        Me.Size = New System.Drawing.Size(78, 21)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btncls As System.Windows.Forms.Button
    Friend WithEvents lbname As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
