' A dialog that edits a DataGridView's columns. The constructor adds one row of controls for each
' column except the one named "排序": a check box for visibility, a left/center/right combo box for
' alignment and a text box for the header text. Each control's Tag holds its column name. Nothing
' is written back to the grid until the form closes, when Chg_Dgv_show uses those tags to find
' each column and copy the edited values onto it.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmdgvmenu_show
    Dim Dgv As DataGridView
    Sub New(ByRef _DGV As DataGridView)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。

        Dgv = _DGV

        ' These first instances matter when every column is skipped: the final height calculation
        ' then reads this unplaced check box.
        Dim cbo As New CheckBox
        Dim txt As New TextBox
        Dim cbo2 As New ComboBox
        For i As Integer = 0 To Dgv.Columns.Count - 1
            ' Option Compare Text makes this comparison case-insensitive. A skipped column still
            ' uses up its index i, so it leaves an empty row gap.
            If Dgv.Columns(i).Name.ToString <> "排序" Then
                cbo = New CheckBox
                cbo.Tag = Dgv.Columns(i).Name.ToString()
                cbo.Text = ""
                cbo.Checked = Dgv.Columns(i).Visible
                cbo.AutoSize = True
                Me.Controls.Add(cbo)
                cbo.Left = 5
                Select Case Dgv.Columns(i).Name.ToString
                    ' These columns are always kept visible. The box is disabled and checked, so
                    ' closing the form always sets Visible to True for them.
                    Case "选取", "序号"
                        cbo.Enabled = False
                        cbo.Checked = True
                    Case Else
                End Select
                cbo2 = New ComboBox
                cbo2.Tag = Dgv.Columns(i).Name.ToString
                cbo2.Items.Add("左")
                cbo2.Items.Add("中")
                cbo2.Items.Add("右")
                ' Any alignment other than the three Middle values leaves the combo box blank. On
                ' close, a blank choice matches no case, so that column's alignment is left as it
                ' was.
                Select Case Dgv.Columns(i).DefaultCellStyle.Alignment.ToString.ToUpper
                    Case "MiddleLeft".ToUpper
                        cbo2.Text = "左"
                    Case "MiddleCenter".ToUpper
                        cbo2.Text = "中"
                    Case "MiddleRight".ToUpper
                        cbo2.Text = "右"
                End Select
                cbo2.Width = 50
                cbo2.Left = 5 + cbo.Width + 5
                Me.Controls.Add(cbo2)

                txt = New TextBox
                txt.Tag = Dgv.Columns(i).Name.ToString()
                txt.Text = Dgv.Columns(i).HeaderText
                ' The text box takes the form width left after the check box, the combo box, the
                ' gaps and a 20-pixel margin.
                txt.Width = Me.Width - 20 - 5 - cbo.Width - cbo2.Width
                txt.Left = 5 + cbo2.Width + 5 + cbo.Width + 5
                ' Rows are stacked by column index. With a 21-pixel text box, column 2 sits at
                ' 22*2+10 = 54.
                txt.Top = (txt.Height + 1) * i + 10

                ' Centers the check box vertically on its text box. With heights 21 and 17 the
                ' offset is 2.
                cbo.Top = txt.Top + (txt.Height - cbo.Height) / 2
                cbo2.Top = txt.Top

                Me.Controls.Add(txt)

            End If
        Next
        ' Sizes the form to end 45 pixels below the last check box.
        Me.Height = cbo.Top + cbo.Height + 45

    End Sub

    Private Sub frmdgvmenu_show_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Keeps the form at least 60 pixels inside the screen bounds: shrinks it if too tall, then
        ' moves it up or left if it runs past the edge.
        If Me.Height > My.Computer.Screen.Bounds.Height - 60 Then Me.Height = My.Computer.Screen.Bounds.Height - 60
        If Me.Top + Me.Height > My.Computer.Screen.Bounds.Height - 60 Then Me.Top = My.Computer.Screen.Bounds.Height - 60 - Me.Height
        If Me.Left + Me.Width > My.Computer.Screen.Bounds.Width - 60 Then Me.Left = My.Computer.Screen.Bounds.Width - 60 - Me.Width

    End Sub

    ''' <summary>
    ''' Edits are applied however the form is closed, Escape included. There is no cancel path.
    ''' </summary>
    Private Sub frmdgvmenu_show_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call Chg_Dgv_show()
    End Sub

    Private Sub Chg_Dgv_show()
        For Each ctl As Control In Me.Controls
            If TypeOf (ctl) Is CheckBox Then
                Dgv.Columns.Item(CType(ctl, CheckBox).Tag).Visible = CType(ctl, CheckBox).Checked
            End If
            If TypeOf (ctl) Is TextBox Then
                Dim aaa As String = CType(ctl, TextBox).Tag
                Dgv.Columns(aaa).HeaderText = CType(ctl, TextBox).Text
            End If
            If TypeOf (ctl) Is ComboBox Then
                Dim bbb As String = CType(ctl, ComboBox).Text
                Select Case bbb
                    Case "左"
                        ' The header cell and the body cells get the same alignment.
                        Dgv.Columns.Item(CType(ctl, ComboBox).Tag).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        Dgv.Columns.Item(CType(ctl, ComboBox).Tag).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Case "中"
                        Dgv.Columns.Item(CType(ctl, ComboBox).Tag).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Dgv.Columns.Item(CType(ctl, ComboBox).Tag).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case "右"
                        Dgv.Columns.Item(CType(ctl, ComboBox).Tag).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        Dgv.Columns.Item(CType(ctl, ComboBox).Tag).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End Select

            End If

        Next

    End Sub

    Private Sub frmdgvmenu_show_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub


End Class
