<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_talk_sp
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
        Me.panlogo = New System.Windows.Forms.Panel
        Me.piclogo_left = New System.Windows.Forms.PictureBox
        Me.lbsendtime = New System.Windows.Forms.Label
        Me.pantext = New System.Windows.Forms.Panel
        Me.picimage = New System.Windows.Forms.PictureBox
        Me.rtbtext = New System.Windows.Forms.RichTextBox
        Me.pansendtime = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.piclogo_right = New System.Windows.Forms.PictureBox
        Me.panlogo.SuspendLayout()
        CType(Me.piclogo_left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pantext.SuspendLayout()
        CType(Me.picimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pansendtime.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.piclogo_right, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panlogo
        '
        Me.panlogo.Controls.Add(Me.piclogo_left)
        Me.panlogo.Dock = System.Windows.Forms.DockStyle.Left
        Me.panlogo.Location = New System.Drawing.Point(0, 0)
        Me.panlogo.Name = "panlogo"
        Me.panlogo.Size = New System.Drawing.Size(67, 186)
        Me.panlogo.TabIndex = 8
        '
        'piclogo_left
        '
        Me.piclogo_left.Location = New System.Drawing.Point(13, 2)
        Me.piclogo_left.Name = "piclogo_left"
        Me.piclogo_left.Size = New System.Drawing.Size(40, 40)
        Me.piclogo_left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.piclogo_left.TabIndex = 0
        Me.piclogo_left.TabStop = False
        '
        'lbsendtime
        '
        Me.lbsendtime.AutoSize = True
        Me.lbsendtime.Dock = System.Windows.Forms.DockStyle.Left
        Me.lbsendtime.Location = New System.Drawing.Point(5, 2)
        Me.lbsendtime.Name = "lbsendtime"
        Me.lbsendtime.Size = New System.Drawing.Size(119, 12)
        Me.lbsendtime.TabIndex = 0
        Me.lbsendtime.Text = "2020-06-23 11:25:03"
        '
        'pantext
        '
        Me.pantext.Controls.Add(Me.picimage)
        Me.pantext.Controls.Add(Me.rtbtext)
        Me.pantext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pantext.Location = New System.Drawing.Point(0, 0)
        Me.pantext.Name = "pantext"
        Me.pantext.Padding = New System.Windows.Forms.Padding(5)
        Me.pantext.Size = New System.Drawing.Size(540, 165)
        Me.pantext.TabIndex = 3
        '
        'picimage
        '
        Me.picimage.Dock = System.Windows.Forms.DockStyle.Left
        Me.picimage.Location = New System.Drawing.Point(5, 5)
        Me.picimage.Name = "picimage"
        Me.picimage.Size = New System.Drawing.Size(152, 130)
        Me.picimage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picimage.TabIndex = 0
        Me.picimage.TabStop = False
        '
        'rtbtext
        '
        Me.rtbtext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbtext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rtbtext.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rtbtext.ForeColor = System.Drawing.Color.Blue
        Me.rtbtext.Location = New System.Drawing.Point(5, 135)
        Me.rtbtext.Name = "rtbtext"
        Me.rtbtext.ReadOnly = True
        Me.rtbtext.Size = New System.Drawing.Size(530, 25)
        Me.rtbtext.TabIndex = 2
        Me.rtbtext.Text = "aa"
        '
        'pansendtime
        '
        Me.pansendtime.Controls.Add(Me.lbsendtime)
        Me.pansendtime.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pansendtime.Location = New System.Drawing.Point(0, 165)
        Me.pansendtime.Name = "pansendtime"
        Me.pansendtime.Padding = New System.Windows.Forms.Padding(5, 2, 5, 5)
        Me.pansendtime.Size = New System.Drawing.Size(540, 21)
        Me.pansendtime.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pantext)
        Me.Panel1.Controls.Add(Me.pansendtime)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(67, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(540, 186)
        Me.Panel1.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.piclogo_right)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(607, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(67, 186)
        Me.Panel2.TabIndex = 10
        '
        'piclogo_right
        '
        Me.piclogo_right.Location = New System.Drawing.Point(13, 2)
        Me.piclogo_right.Name = "piclogo_right"
        Me.piclogo_right.Size = New System.Drawing.Size(40, 40)
        Me.piclogo_right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.piclogo_right.TabIndex = 0
        Me.piclogo_right.TabStop = False
        '
        'uc_talk_sp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panlogo)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "uc_talk_sp"
        Me.Size = New System.Drawing.Size(674, 186)
        Me.panlogo.ResumeLayout(False)
        CType(Me.piclogo_left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pantext.ResumeLayout(False)
        CType(Me.picimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pansendtime.ResumeLayout(False)
        Me.pansendtime.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.piclogo_right, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panlogo As System.Windows.Forms.Panel
    Friend WithEvents piclogo_left As System.Windows.Forms.PictureBox
    Friend WithEvents lbsendtime As System.Windows.Forms.Label
    Friend WithEvents pantext As System.Windows.Forms.Panel
    Friend WithEvents picimage As System.Windows.Forms.PictureBox
    Friend WithEvents pansendtime As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rtbtext As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents piclogo_right As System.Windows.Forms.PictureBox

End Class
