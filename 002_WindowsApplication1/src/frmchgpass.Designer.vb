<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmchgpass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmchgpass))
        Me.BtnChgpass = New System.Windows.Forms.Button()
        Me.Btnclose = New System.Windows.Forms.Button()
        Me.TxtPass = New System.Windows.Forms.TextBox()
        Me.Cmbgh = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtNewpass2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtNewpass = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panleft = New System.Windows.Forms.Panel()
        Me.PanKey = New System.Windows.Forms.Panel()
        Me.Uc_input_Num1 = New WindowsApplication1.Uc_input_Num()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panleft.SuspendLayout()
        Me.PanKey.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnChgpass
        '
        Me.BtnChgpass.Location = New System.Drawing.Point(111, 283)
        Me.BtnChgpass.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnChgpass.Name = "BtnChgpass"
        Me.BtnChgpass.Size = New System.Drawing.Size(104, 39)
        Me.BtnChgpass.TabIndex = 4
        Me.BtnChgpass.Text = "&C 更改密码"
        Me.BtnChgpass.UseVisualStyleBackColor = True
        '
        'Btnclose
        '
        Me.Btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btnclose.Location = New System.Drawing.Point(223, 283)
        Me.Btnclose.Margin = New System.Windows.Forms.Padding(4)
        Me.Btnclose.Name = "Btnclose"
        Me.Btnclose.Size = New System.Drawing.Size(104, 39)
        Me.Btnclose.TabIndex = 5
        Me.Btnclose.Text = "&X 关闭"
        Me.Btnclose.UseVisualStyleBackColor = True
        '
        'TxtPass
        '
        Me.TxtPass.Location = New System.Drawing.Point(126, 155)
        Me.TxtPass.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtPass.Name = "TxtPass"
        Me.TxtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPass.Size = New System.Drawing.Size(201, 25)
        Me.TxtPass.TabIndex = 1
        '
        'Cmbgh
        '
        Me.Cmbgh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbgh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbgh.FormattingEnabled = True
        Me.Cmbgh.Location = New System.Drawing.Point(126, 123)
        Me.Cmbgh.Margin = New System.Windows.Forms.Padding(4)
        Me.Cmbgh.Name = "Cmbgh"
        Me.Cmbgh.Size = New System.Drawing.Size(201, 23)
        Me.Cmbgh.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 131)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "工  号:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(50, 163)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "原密码:"
        '
        'TxtNewpass2
        '
        Me.TxtNewpass2.Location = New System.Drawing.Point(126, 232)
        Me.TxtNewpass2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNewpass2.Name = "TxtNewpass2"
        Me.TxtNewpass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtNewpass2.Size = New System.Drawing.Size(201, 25)
        Me.TxtNewpass2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 242)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 15)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "确认密码:"
        '
        'TxtNewpass
        '
        Me.TxtNewpass.Location = New System.Drawing.Point(126, 199)
        Me.TxtNewpass.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtNewpass.Name = "TxtNewpass"
        Me.TxtNewpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtNewpass.Size = New System.Drawing.Size(201, 25)
        Me.TxtNewpass.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(50, 208)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 15)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "新密码:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(394, 94)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'Panleft
        '
        Me.Panleft.Controls.Add(Me.PictureBox1)
        Me.Panleft.Controls.Add(Me.TxtNewpass)
        Me.Panleft.Controls.Add(Me.Label3)
        Me.Panleft.Controls.Add(Me.TxtNewpass2)
        Me.Panleft.Controls.Add(Me.Label2)
        Me.Panleft.Controls.Add(Me.BtnChgpass)
        Me.Panleft.Controls.Add(Me.Btnclose)
        Me.Panleft.Controls.Add(Me.TxtPass)
        Me.Panleft.Controls.Add(Me.Cmbgh)
        Me.Panleft.Controls.Add(Me.Label5)
        Me.Panleft.Controls.Add(Me.Label7)
        Me.Panleft.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panleft.Location = New System.Drawing.Point(0, 0)
        Me.Panleft.Name = "Panleft"
        Me.Panleft.Size = New System.Drawing.Size(394, 354)
        Me.Panleft.TabIndex = 41
        '
        'PanKey
        '
        Me.PanKey.BackColor = System.Drawing.Color.White
        Me.PanKey.Controls.Add(Me.Uc_input_Num1)
        Me.PanKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanKey.Location = New System.Drawing.Point(394, 0)
        Me.PanKey.Name = "PanKey"
        Me.PanKey.Size = New System.Drawing.Size(309, 354)
        Me.PanKey.TabIndex = 43
        '
        'Uc_input_Num1
        '
        Me.Uc_input_Num1.BackColor = System.Drawing.Color.White
        Me.Uc_input_Num1.Input_Box = Nothing
        Me.Uc_input_Num1.Location = New System.Drawing.Point(16, 30)
        Me.Uc_input_Num1.Name = "Uc_input_Num1"
        Me.Uc_input_Num1.Size = New System.Drawing.Size(276, 243)
        Me.Uc_input_Num1.TabIndex = 0
        '
        'frmchgpass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btnclose
        Me.ClientSize = New System.Drawing.Size(703, 354)
        Me.Controls.Add(Me.PanKey)
        Me.Controls.Add(Me.Panleft)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmchgpass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "更改密码"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panleft.ResumeLayout(False)
        Me.Panleft.PerformLayout()
        Me.PanKey.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnChgpass As System.Windows.Forms.Button
    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents TxtPass As System.Windows.Forms.TextBox
    Friend WithEvents Cmbgh As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtNewpass2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNewpass As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panleft As System.Windows.Forms.Panel
    Friend WithEvents PanKey As System.Windows.Forms.Panel
    Friend WithEvents Uc_input_Num1 As WindowsApplication1.Uc_input_Num
End Class
