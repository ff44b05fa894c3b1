<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmqt_hd_select_hdsj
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.optmonth = New System.Windows.Forms.RadioButton
        Me.optweek = New System.Windows.Forms.RadioButton
        Me.optday = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.optsjfw = New System.Windows.Forms.RadioButton
        Me.pansjfw = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.DTPsjfw_sj_end = New System.Windows.Forms.DateTimePicker
        Me.DTPsjfw_sj_start = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panmain = New System.Windows.Forms.Panel
        Me.LBmain = New System.Windows.Forms.Label
        Me.panday = New System.Windows.Forms.Panel
        Me.dtpday_mtsj_end = New System.Windows.Forms.DateTimePicker
        Me.dtpday_mtsj_start = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtpday_cxrq_end = New System.Windows.Forms.DateTimePicker
        Me.dtpday_cxrq_start = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.panweek = New System.Windows.Forms.Panel
        Me.chkweek_7 = New System.Windows.Forms.CheckBox
        Me.chkweek_6 = New System.Windows.Forms.CheckBox
        Me.chkweek_5 = New System.Windows.Forms.CheckBox
        Me.chkweek_4 = New System.Windows.Forms.CheckBox
        Me.chkweek_3 = New System.Windows.Forms.CheckBox
        Me.chkweek_2 = New System.Windows.Forms.CheckBox
        Me.chkweek_1 = New System.Windows.Forms.CheckBox
        Me.dtpweek_mtsj_end = New System.Windows.Forms.DateTimePicker
        Me.dtpweek_mtsj_start = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpweek_cxrq_end = New System.Windows.Forms.DateTimePicker
        Me.dtpweek_cxrq_start = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.panmonth = New System.Windows.Forms.Panel
        Me.nummonth_zxrq_end = New System.Windows.Forms.NumericUpDown
        Me.dtpmonth_mtsj_end = New System.Windows.Forms.DateTimePicker
        Me.dtpmonth_mtsj_start = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpmonth_cxrq_end = New System.Windows.Forms.DateTimePicker
        Me.dtpmonth_cxrq_start = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.nummonth_zxrq_start = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtreadme = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btncancel = New System.Windows.Forms.Button
        Me.btnok = New System.Windows.Forms.Button
        Me.Panel4.SuspendLayout()
        Me.pansjfw.SuspendLayout()
        Me.Panmain.SuspendLayout()
        Me.panday.SuspendLayout()
        Me.panweek.SuspendLayout()
        Me.panmonth.SuspendLayout()
        CType(Me.nummonth_zxrq_end, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nummonth_zxrq_start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.optmonth)
        Me.Panel4.Controls.Add(Me.optweek)
        Me.Panel4.Controls.Add(Me.optday)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.optsjfw)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 46)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(728, 131)
        Me.Panel4.TabIndex = 0
        '
        'optmonth
        '
        Me.optmonth.AutoSize = True
        Me.optmonth.Location = New System.Drawing.Point(141, 95)
        Me.optmonth.Margin = New System.Windows.Forms.Padding(2)
        Me.optmonth.Name = "optmonth"
        Me.optmonth.Size = New System.Drawing.Size(107, 16)
        Me.optmonth.TabIndex = 3
        Me.optmonth.Text = "重复执行--每月"
        Me.optmonth.UseVisualStyleBackColor = True
        '
        'optweek
        '
        Me.optweek.AutoSize = True
        Me.optweek.Location = New System.Drawing.Point(141, 71)
        Me.optweek.Margin = New System.Windows.Forms.Padding(2)
        Me.optweek.Name = "optweek"
        Me.optweek.Size = New System.Drawing.Size(107, 16)
        Me.optweek.TabIndex = 2
        Me.optweek.Text = "重复执行--每周"
        Me.optweek.UseVisualStyleBackColor = True
        '
        'optday
        '
        Me.optday.AutoSize = True
        Me.optday.Location = New System.Drawing.Point(141, 47)
        Me.optday.Margin = New System.Windows.Forms.Padding(2)
        Me.optday.Name = "optday"
        Me.optday.Size = New System.Drawing.Size(107, 16)
        Me.optday.TabIndex = 1
        Me.optday.Text = "重复执行--每天"
        Me.optday.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 14)
        Me.Label6.TabIndex = 718
        Me.Label6.Text = "活动执行类型:"
        '
        'optsjfw
        '
        Me.optsjfw.AutoSize = True
        Me.optsjfw.Checked = True
        Me.optsjfw.Location = New System.Drawing.Point(141, 23)
        Me.optsjfw.Margin = New System.Windows.Forms.Padding(2)
        Me.optsjfw.Name = "optsjfw"
        Me.optsjfw.Size = New System.Drawing.Size(143, 16)
        Me.optsjfw.TabIndex = 0
        Me.optsjfw.TabStop = True
        Me.optsjfw.Text = "执行一个固定时间范围"
        Me.optsjfw.UseVisualStyleBackColor = True
        '
        'pansjfw
        '
        Me.pansjfw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pansjfw.Controls.Add(Me.Label4)
        Me.pansjfw.Controls.Add(Me.DTPsjfw_sj_end)
        Me.pansjfw.Controls.Add(Me.DTPsjfw_sj_start)
        Me.pansjfw.Controls.Add(Me.Label16)
        Me.pansjfw.Dock = System.Windows.Forms.DockStyle.Top
        Me.pansjfw.Location = New System.Drawing.Point(0, 177)
        Me.pansjfw.Margin = New System.Windows.Forms.Padding(2)
        Me.pansjfw.Name = "pansjfw"
        Me.pansjfw.Size = New System.Drawing.Size(728, 72)
        Me.pansjfw.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(139, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 753
        Me.Label4.Text = "活动终止时间:"
        '
        'DTPsjfw_sj_end
        '
        Me.DTPsjfw_sj_end.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPsjfw_sj_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPsjfw_sj_end.Location = New System.Drawing.Point(228, 39)
        Me.DTPsjfw_sj_end.Name = "DTPsjfw_sj_end"
        Me.DTPsjfw_sj_end.Size = New System.Drawing.Size(162, 21)
        Me.DTPsjfw_sj_end.TabIndex = 1
        '
        'DTPsjfw_sj_start
        '
        Me.DTPsjfw_sj_start.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DTPsjfw_sj_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPsjfw_sj_start.Location = New System.Drawing.Point(228, 11)
        Me.DTPsjfw_sj_start.Name = "DTPsjfw_sj_start"
        Me.DTPsjfw_sj_start.Size = New System.Drawing.Size(162, 21)
        Me.DTPsjfw_sj_start.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(139, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 12)
        Me.Label16.TabIndex = 752
        Me.Label16.Text = "活动起始时间:"
        '
        'Panmain
        '
        Me.Panmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panmain.Controls.Add(Me.LBmain)
        Me.Panmain.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panmain.Location = New System.Drawing.Point(0, 0)
        Me.Panmain.Name = "Panmain"
        Me.Panmain.Size = New System.Drawing.Size(728, 46)
        Me.Panmain.TabIndex = 720
        '
        'LBmain
        '
        Me.LBmain.AutoSize = True
        Me.LBmain.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LBmain.ForeColor = System.Drawing.Color.Black
        Me.LBmain.Location = New System.Drawing.Point(12, 15)
        Me.LBmain.Name = "LBmain"
        Me.LBmain.Size = New System.Drawing.Size(219, 20)
        Me.LBmain.TabIndex = 0
        Me.LBmain.Text = "活动执行的时间、频率"
        '
        'panday
        '
        Me.panday.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panday.Controls.Add(Me.dtpday_mtsj_end)
        Me.panday.Controls.Add(Me.dtpday_mtsj_start)
        Me.panday.Controls.Add(Me.Label7)
        Me.panday.Controls.Add(Me.dtpday_cxrq_end)
        Me.panday.Controls.Add(Me.dtpday_cxrq_start)
        Me.panday.Controls.Add(Me.Label3)
        Me.panday.Dock = System.Windows.Forms.DockStyle.Top
        Me.panday.Location = New System.Drawing.Point(0, 249)
        Me.panday.Margin = New System.Windows.Forms.Padding(2)
        Me.panday.Name = "panday"
        Me.panday.Size = New System.Drawing.Size(728, 87)
        Me.panday.TabIndex = 2
        '
        'dtpday_mtsj_end
        '
        Me.dtpday_mtsj_end.CustomFormat = "HH:mm:ss"
        Me.dtpday_mtsj_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpday_mtsj_end.Location = New System.Drawing.Point(487, 42)
        Me.dtpday_mtsj_end.Name = "dtpday_mtsj_end"
        Me.dtpday_mtsj_end.Size = New System.Drawing.Size(162, 21)
        Me.dtpday_mtsj_end.TabIndex = 3
        '
        'dtpday_mtsj_start
        '
        Me.dtpday_mtsj_start.CustomFormat = "HH:mm:ss"
        Me.dtpday_mtsj_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpday_mtsj_start.Location = New System.Drawing.Point(258, 42)
        Me.dtpday_mtsj_start.Name = "dtpday_mtsj_start"
        Me.dtpday_mtsj_start.Size = New System.Drawing.Size(162, 21)
        Me.dtpday_mtsj_start.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(116, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(353, 12)
        Me.Label7.TabIndex = 760
        Me.Label7.Text = "活动每天启动时间:  从                                   到"
        '
        'dtpday_cxrq_end
        '
        Me.dtpday_cxrq_end.CustomFormat = "yyyy-MM-dd"
        Me.dtpday_cxrq_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpday_cxrq_end.Location = New System.Drawing.Point(487, 13)
        Me.dtpday_cxrq_end.Name = "dtpday_cxrq_end"
        Me.dtpday_cxrq_end.Size = New System.Drawing.Size(162, 21)
        Me.dtpday_cxrq_end.TabIndex = 1
        '
        'dtpday_cxrq_start
        '
        Me.dtpday_cxrq_start.CustomFormat = "yyyy-MM-dd"
        Me.dtpday_cxrq_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpday_cxrq_start.Location = New System.Drawing.Point(258, 13)
        Me.dtpday_cxrq_start.Name = "dtpday_cxrq_start"
        Me.dtpday_cxrq_start.Size = New System.Drawing.Size(162, 21)
        Me.dtpday_cxrq_start.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(139, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(323, 12)
        Me.Label3.TabIndex = 756
        Me.Label3.Text = "活动持续日期:  从                                  到"
        '
        'panweek
        '
        Me.panweek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panweek.Controls.Add(Me.chkweek_7)
        Me.panweek.Controls.Add(Me.chkweek_6)
        Me.panweek.Controls.Add(Me.chkweek_5)
        Me.panweek.Controls.Add(Me.chkweek_4)
        Me.panweek.Controls.Add(Me.chkweek_3)
        Me.panweek.Controls.Add(Me.chkweek_2)
        Me.panweek.Controls.Add(Me.chkweek_1)
        Me.panweek.Controls.Add(Me.dtpweek_mtsj_end)
        Me.panweek.Controls.Add(Me.dtpweek_mtsj_start)
        Me.panweek.Controls.Add(Me.Label1)
        Me.panweek.Controls.Add(Me.dtpweek_cxrq_end)
        Me.panweek.Controls.Add(Me.dtpweek_cxrq_start)
        Me.panweek.Controls.Add(Me.Label5)
        Me.panweek.Dock = System.Windows.Forms.DockStyle.Top
        Me.panweek.Location = New System.Drawing.Point(0, 336)
        Me.panweek.Margin = New System.Windows.Forms.Padding(2)
        Me.panweek.Name = "panweek"
        Me.panweek.Size = New System.Drawing.Size(728, 144)
        Me.panweek.TabIndex = 3
        '
        'chkweek_7
        '
        Me.chkweek_7.AutoSize = True
        Me.chkweek_7.Location = New System.Drawing.Point(495, 75)
        Me.chkweek_7.Name = "chkweek_7"
        Me.chkweek_7.Size = New System.Drawing.Size(60, 16)
        Me.chkweek_7.TabIndex = 8
        Me.chkweek_7.Text = "星期七"
        Me.chkweek_7.UseVisualStyleBackColor = True
        '
        'chkweek_6
        '
        Me.chkweek_6.AutoSize = True
        Me.chkweek_6.Location = New System.Drawing.Point(495, 51)
        Me.chkweek_6.Name = "chkweek_6"
        Me.chkweek_6.Size = New System.Drawing.Size(60, 16)
        Me.chkweek_6.TabIndex = 7
        Me.chkweek_6.Text = "星期六"
        Me.chkweek_6.UseVisualStyleBackColor = True
        '
        'chkweek_5
        '
        Me.chkweek_5.AutoSize = True
        Me.chkweek_5.Location = New System.Drawing.Point(406, 51)
        Me.chkweek_5.Name = "chkweek_5"
        Me.chkweek_5.Size = New System.Drawing.Size(60, 16)
        Me.chkweek_5.TabIndex = 6
        Me.chkweek_5.Text = "星期五"
        Me.chkweek_5.UseVisualStyleBackColor = True
        '
        'chkweek_4
        '
        Me.chkweek_4.AutoSize = True
        Me.chkweek_4.Location = New System.Drawing.Point(317, 75)
        Me.chkweek_4.Name = "chkweek_4"
        Me.chkweek_4.Size = New System.Drawing.Size(60, 16)
        Me.chkweek_4.TabIndex = 5
        Me.chkweek_4.Text = "星期四"
        Me.chkweek_4.UseVisualStyleBackColor = True
        '
        'chkweek_3
        '
        Me.chkweek_3.AutoSize = True
        Me.chkweek_3.Location = New System.Drawing.Point(317, 51)
        Me.chkweek_3.Name = "chkweek_3"
        Me.chkweek_3.Size = New System.Drawing.Size(60, 16)
        Me.chkweek_3.TabIndex = 4
        Me.chkweek_3.Text = "星期三"
        Me.chkweek_3.UseVisualStyleBackColor = True
        '
        'chkweek_2
        '
        Me.chkweek_2.AutoSize = True
        Me.chkweek_2.Location = New System.Drawing.Point(228, 75)
        Me.chkweek_2.Name = "chkweek_2"
        Me.chkweek_2.Size = New System.Drawing.Size(60, 16)
        Me.chkweek_2.TabIndex = 3
        Me.chkweek_2.Text = "星期二"
        Me.chkweek_2.UseVisualStyleBackColor = True
        '
        'chkweek_1
        '
        Me.chkweek_1.AutoSize = True
        Me.chkweek_1.Location = New System.Drawing.Point(228, 51)
        Me.chkweek_1.Name = "chkweek_1"
        Me.chkweek_1.Size = New System.Drawing.Size(60, 16)
        Me.chkweek_1.TabIndex = 2
        Me.chkweek_1.Text = "星期一"
        Me.chkweek_1.UseVisualStyleBackColor = True
        '
        'dtpweek_mtsj_end
        '
        Me.dtpweek_mtsj_end.CustomFormat = "HH:mm:ss"
        Me.dtpweek_mtsj_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpweek_mtsj_end.Location = New System.Drawing.Point(482, 110)
        Me.dtpweek_mtsj_end.Name = "dtpweek_mtsj_end"
        Me.dtpweek_mtsj_end.Size = New System.Drawing.Size(162, 21)
        Me.dtpweek_mtsj_end.TabIndex = 10
        '
        'dtpweek_mtsj_start
        '
        Me.dtpweek_mtsj_start.CustomFormat = "HH:mm:ss"
        Me.dtpweek_mtsj_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpweek_mtsj_start.Location = New System.Drawing.Point(253, 110)
        Me.dtpweek_mtsj_start.Name = "dtpweek_mtsj_start"
        Me.dtpweek_mtsj_start.Size = New System.Drawing.Size(162, 21)
        Me.dtpweek_mtsj_start.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(111, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 12)
        Me.Label1.TabIndex = 760
        Me.Label1.Text = "活动每天启动时间:  从                                   到"
        '
        'dtpweek_cxrq_end
        '
        Me.dtpweek_cxrq_end.CustomFormat = "yyyy-MM-dd"
        Me.dtpweek_cxrq_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpweek_cxrq_end.Location = New System.Drawing.Point(487, 13)
        Me.dtpweek_cxrq_end.Name = "dtpweek_cxrq_end"
        Me.dtpweek_cxrq_end.Size = New System.Drawing.Size(162, 21)
        Me.dtpweek_cxrq_end.TabIndex = 1
        '
        'dtpweek_cxrq_start
        '
        Me.dtpweek_cxrq_start.CustomFormat = "yyyy-MM-dd"
        Me.dtpweek_cxrq_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpweek_cxrq_start.Location = New System.Drawing.Point(258, 13)
        Me.dtpweek_cxrq_start.Name = "dtpweek_cxrq_start"
        Me.dtpweek_cxrq_start.Size = New System.Drawing.Size(162, 21)
        Me.dtpweek_cxrq_start.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(139, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(323, 12)
        Me.Label5.TabIndex = 756
        Me.Label5.Text = "活动持续日期:  从                                  到"
        '
        'panmonth
        '
        Me.panmonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panmonth.Controls.Add(Me.nummonth_zxrq_end)
        Me.panmonth.Controls.Add(Me.dtpmonth_mtsj_end)
        Me.panmonth.Controls.Add(Me.dtpmonth_mtsj_start)
        Me.panmonth.Controls.Add(Me.Label9)
        Me.panmonth.Controls.Add(Me.dtpmonth_cxrq_end)
        Me.panmonth.Controls.Add(Me.dtpmonth_cxrq_start)
        Me.panmonth.Controls.Add(Me.Label10)
        Me.panmonth.Controls.Add(Me.nummonth_zxrq_start)
        Me.panmonth.Controls.Add(Me.Label11)
        Me.panmonth.Dock = System.Windows.Forms.DockStyle.Top
        Me.panmonth.Location = New System.Drawing.Point(0, 480)
        Me.panmonth.Margin = New System.Windows.Forms.Padding(2)
        Me.panmonth.Name = "panmonth"
        Me.panmonth.Size = New System.Drawing.Size(728, 110)
        Me.panmonth.TabIndex = 4
        '
        'nummonth_zxrq_end
        '
        Me.nummonth_zxrq_end.Location = New System.Drawing.Point(388, 43)
        Me.nummonth_zxrq_end.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nummonth_zxrq_end.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nummonth_zxrq_end.Name = "nummonth_zxrq_end"
        Me.nummonth_zxrq_end.Size = New System.Drawing.Size(62, 21)
        Me.nummonth_zxrq_end.TabIndex = 3
        Me.nummonth_zxrq_end.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nummonth_zxrq_end.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'dtpmonth_mtsj_end
        '
        Me.dtpmonth_mtsj_end.CustomFormat = "HH:mm:ss"
        Me.dtpmonth_mtsj_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpmonth_mtsj_end.Location = New System.Drawing.Point(487, 75)
        Me.dtpmonth_mtsj_end.Name = "dtpmonth_mtsj_end"
        Me.dtpmonth_mtsj_end.Size = New System.Drawing.Size(162, 21)
        Me.dtpmonth_mtsj_end.TabIndex = 5
        '
        'dtpmonth_mtsj_start
        '
        Me.dtpmonth_mtsj_start.CustomFormat = "HH:mm:ss"
        Me.dtpmonth_mtsj_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpmonth_mtsj_start.Location = New System.Drawing.Point(258, 75)
        Me.dtpmonth_mtsj_start.Name = "dtpmonth_mtsj_start"
        Me.dtpmonth_mtsj_start.Size = New System.Drawing.Size(162, 21)
        Me.dtpmonth_mtsj_start.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(116, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(353, 12)
        Me.Label9.TabIndex = 760
        Me.Label9.Text = "活动每天启动时间:  从                                   到"
        '
        'dtpmonth_cxrq_end
        '
        Me.dtpmonth_cxrq_end.CustomFormat = "yyyy-MM"
        Me.dtpmonth_cxrq_end.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpmonth_cxrq_end.Location = New System.Drawing.Point(487, 13)
        Me.dtpmonth_cxrq_end.Name = "dtpmonth_cxrq_end"
        Me.dtpmonth_cxrq_end.Size = New System.Drawing.Size(162, 21)
        Me.dtpmonth_cxrq_end.TabIndex = 1
        '
        'dtpmonth_cxrq_start
        '
        Me.dtpmonth_cxrq_start.CustomFormat = "yyyy-MM"
        Me.dtpmonth_cxrq_start.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpmonth_cxrq_start.Location = New System.Drawing.Point(258, 13)
        Me.dtpmonth_cxrq_start.Name = "dtpmonth_cxrq_start"
        Me.dtpmonth_cxrq_start.Size = New System.Drawing.Size(162, 21)
        Me.dtpmonth_cxrq_start.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(139, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(323, 12)
        Me.Label10.TabIndex = 756
        Me.Label10.Text = "活动持续日期:  从                                  到"
        '
        'nummonth_zxrq_start
        '
        Me.nummonth_zxrq_start.Location = New System.Drawing.Point(263, 43)
        Me.nummonth_zxrq_start.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nummonth_zxrq_start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nummonth_zxrq_start.Name = "nummonth_zxrq_start"
        Me.nummonth_zxrq_start.Size = New System.Drawing.Size(62, 21)
        Me.nummonth_zxrq_start.TabIndex = 2
        Me.nummonth_zxrq_start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nummonth_zxrq_start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(127, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(353, 12)
        Me.Label11.TabIndex = 718
        Me.Label11.Text = "每月的执行日期:  从               日 ,到               日 "
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtreadme)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 590)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(728, 101)
        Me.Panel3.TabIndex = 5
        '
        'txtreadme
        '
        Me.txtreadme.Location = New System.Drawing.Point(184, 16)
        Me.txtreadme.Multiline = True
        Me.txtreadme.Name = "txtreadme"
        Me.txtreadme.ReadOnly = True
        Me.txtreadme.Size = New System.Drawing.Size(465, 70)
        Me.txtreadme.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(139, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 12)
        Me.Label13.TabIndex = 756
        Me.Label13.Text = "说明:  "
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btncancel)
        Me.Panel5.Controls.Add(Me.btnok)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 691)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(728, 55)
        Me.Panel5.TabIndex = 6
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(369, 7)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(102, 41)
        Me.btncancel.TabIndex = 1
        Me.btncancel.Text = "&C 取消"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(257, 8)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(102, 41)
        Me.btnok.TabIndex = 0
        Me.btnok.Text = "&Y 确认"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'frmqt_hd_select_hdsj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 762)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.panmonth)
        Me.Controls.Add(Me.panweek)
        Me.Controls.Add(Me.panday)
        Me.Controls.Add(Me.pansjfw)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panmain)
        Me.Name = "frmqt_hd_select_hdsj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "活动执行的时间、频率"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pansjfw.ResumeLayout(False)
        Me.pansjfw.PerformLayout()
        Me.Panmain.ResumeLayout(False)
        Me.Panmain.PerformLayout()
        Me.panday.ResumeLayout(False)
        Me.panday.PerformLayout()
        Me.panweek.ResumeLayout(False)
        Me.panweek.PerformLayout()
        Me.panmonth.ResumeLayout(False)
        Me.panmonth.PerformLayout()
        CType(Me.nummonth_zxrq_end, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nummonth_zxrq_start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents optweek As System.Windows.Forms.RadioButton
    Friend WithEvents optday As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents optsjfw As System.Windows.Forms.RadioButton
    Friend WithEvents pansjfw As System.Windows.Forms.Panel
    Friend WithEvents Panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents optmonth As System.Windows.Forms.RadioButton
    Friend WithEvents panday As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPsjfw_sj_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPsjfw_sj_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtpday_cxrq_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpday_cxrq_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpday_mtsj_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpday_mtsj_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents panweek As System.Windows.Forms.Panel
    Friend WithEvents chkweek_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkweek_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkweek_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkweek_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkweek_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkweek_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkweek_1 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpweek_mtsj_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpweek_mtsj_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpweek_cxrq_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpweek_cxrq_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents panmonth As System.Windows.Forms.Panel
    Friend WithEvents nummonth_zxrq_end As System.Windows.Forms.NumericUpDown
    Friend WithEvents dtpmonth_mtsj_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpmonth_mtsj_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpmonth_cxrq_end As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpmonth_cxrq_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nummonth_zxrq_start As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtreadme As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnok As System.Windows.Forms.Button
End Class
