' Provides a pop-up menu of display settings for a DataGridView that belongs to a caller form. The
' constructor checks a permission, keeps the grid and creates a Class_Col_Order under a save name.
' Each button then acts on that grid, and most first check that the grid has a DataSource. Most
' buttons close the menu once they finish. Some buttons open a modal child dialog instead, and
' they clear State_Close_Flag so that the Deactivate handler does not close this menu while the
' child has focus.
Option Compare Text
Imports WindowsApplication1.MyVal

Public Class frmDgvMenu
    Private Col_Order As Class_Col_Order
    Private Up_frm As System.Windows.Forms.Form
    Private dgv As DataGridView

    Private DGVCOL_name() As String
    Private DGVCOL_DispFlag() As Boolean
    Public State_Close_Flag As Boolean = True '用于控制失去焦点的时候不自动关闭窗体的变量
    Public Sub New(ByRef _Up_Frm As System.Windows.Forms.Form, ByRef _dgv As DataGridView, Optional ByVal Save_dgv_name As String = "", Optional ByVal _DGVCOL_name() As String = Nothing, Optional ByVal _DGVCOL_DispFlag() As Boolean = Nothing)
        '此调用是设计器所必需的。
        InitializeComponent()

        ' When the "表格设置" check fails, every control is disabled and the constructor returns
        ' before dgv, Up_frm and Col_Order are assigned.
        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("表格设置", True, "") = False Then
            For Each o As Control In Me.Controls
                o.Enabled = False
            Next
            Exit Sub
        End If

        dgv = _dgv
        Up_frm = _Up_Frm
        ' The default save key joins the owner form name and the grid name, so form "frmA" with
        ' grid "dgv1" gives "frmA.dgv1".
        If Save_dgv_name = "" Then
            Col_Order = New Class_Col_Order(dgv, Up_frm.Name & "." & dgv.Name)
        Else
            Col_Order = New Class_Col_Order(dgv, Save_dgv_name)
        End If
        DGVCOL_name = _DGVCOL_name
        DGVCOL_DispFlag = _DGVCOL_DispFlag
        ' An Empty alternating back colour means alternate-row colouring is off, so the caption
        ' offers to turn it on.
        If dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Empty Then
            btnrow12backcolor.Text = " &B 设置隔行颜色不同"
        Else
            btnrow12backcolor.Text = " &B 取消隔行颜色不同"
        End If
    End Sub
    Private Sub frmDgvMenu_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Keeps the right and bottom edges at least 60 px inside the screen: with a 1920 wide
        ' screen, a width of 300 and a Left of 1700, the right edge is 2000, which exceeds 1860,
        ' so Left becomes 1560.
        If Me.Left + Me.Width > My.Computer.Screen.Bounds.Width - 60 Then
            Me.Left = My.Computer.Screen.Bounds.Width - 60 - Me.Width
        End If
        If Me.Top + Me.Height > My.Computer.Screen.Bounds.Height - 60 Then
            Me.Top = My.Computer.Screen.Bounds.Height - 60 - Me.Height
        End If
    End Sub
    ''' <summary>
    ''' Losing focus closes the menu unless a child dialog has cleared the flag.
    ''' </summary>
    Private Sub frmDgvMenu_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        If State_Close_Flag = True Then
            Me.Close()
        End If
    End Sub
    Private Sub frmDgvMenu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub btnshowhide_Click(sender As Object, e As EventArgs) Handles btnshowhide.Click

        If Check_Allow_Proc_Flag() = False Then Exit Sub

        If dgv.Columns.Count <= 0 Then
            MsgBox("表格没有内容！")
            Exit Sub
        Else
            ' The child dialog takes focus and raises Deactivate, so the flag is cleared first and
            ' restored afterwards, which leaves this menu open once the child closes.
            State_Close_Flag = False
            Dim t As New frmdgvmenu_show(dgv)
            ' The child opens at the mouse cursor.
            t.Left = MousePosition.X
            t.Top = MousePosition.Y
            t.ShowDialog()
            t.Dispose()
            State_Close_Flag = True
        End If
    End Sub
    Private Sub btnset_auto_colwidth_Click(sender As Object, e As EventArgs) Handles btnset_auto_colwidth.Click

        If Check_Allow_Proc_Flag() = False Then Exit Sub
        Me.dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Me.Close()
    End Sub
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        If Check_Allow_Proc_Flag() = False Then Exit Sub
        Me.Col_Order.Save_table_dispmode()
        Me.Close()
    End Sub

    Private Sub btnrestore_colwidth_Click(sender As Object, e As EventArgs) Handles btnrestore_colwidth.Click
        If Check_Allow_Proc_Flag() = False Then Exit Sub
        '设置自己为默认的列宽(df_Colwidth)

        OC_Set_DGV_Default_Width()

        Me.Close()

    End Sub

    Private Sub btncls_Click(sender As Object, e As EventArgs) Handles btncls.Click
        ' This is the only button without the DataSource check. If the delete reports False, the
        ' menu closes silently; otherwise the user is told to query again so that the default
        ' layout shows.
        If Not Me.Col_Order.Del_table_dispmode() Then Me.Close() : Exit Sub
        Me.Close()
        MessageBox.Show("当前表格的自定义显示样式已经清除，请重新查询！")
    End Sub

    ''' <summary>
    ''' Hands the grid to Class_SQLRD_DT_DGV, which applies the default column widths.
    ''' </summary>
    Private Sub OC_Set_DGV_Default_Width()
        '恢复默认列宽
        Dim T_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        T_SQLRD_DT_DGV.T_Dgv = dgv
        T_SQLRD_DT_DGV.OC_Set_DGV_Colwidth()


    End Sub
    ''' <summary>
    ''' Shows every column except the one named "排序" and sets each DisplayIndex to its collection
    ''' index, which restores creation order; for example, column 3 gets DisplayIndex 3.
    ''' </summary>
    Private Sub OC_Set_DGV_DispAllCol()

        '重新按建的顺序重新排一下顺序
        For I1 As Integer = 0 To dgv.Columns.Count - 1
            '排序等用的标识列不显示
            If dgv.Columns(I1).Name = "排序" Then
                dgv.Columns(I1).Visible = False
            Else
                dgv.Columns(I1).Visible = True
            End If
            dgv.Columns(I1).DisplayIndex = I1
        Next


    End Sub
    Private Sub Set_Dgv_Default_Font()
        dgv.DefaultCellStyle.Font = Default_Dgv_Font
        dgv.ColumnHeadersDefaultCellStyle.Font = Default_Dgv_Font
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
    End Sub
    ''' <summary>
    ''' The two arrays are paired by index, so DGVCOL_name needs at least as many entries as
    ''' DGVCOL_DispFlag, and each of its names must exist in dgv.Columns.
    ''' </summary>
    Private Sub OC_Set_DGV_Default_DispFlag()
        '设置缺省能显示的列
        '其它列默认不显示
        If DGVCOL_DispFlag Is Nothing OrElse DGVCOL_name Is Nothing Then Exit Sub

        For I1 As Integer = 0 To DGVCOL_DispFlag.GetUpperBound(0)
            dgv.Columns.Item(DGVCOL_name(I1)).Visible = DGVCOL_DispFlag(I1)
        Next
    End Sub
    Private Sub OC_Set_DGV_Default_Alig()
        Dim T_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        T_SQLRD_DT_DGV.T_Dgv = dgv
        T_SQLRD_DT_DGV.OC_Set_DGV_Aliglim()
    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        If Check_Allow_Proc_Flag() = False Then Exit Sub
        If dgv.Columns.Count <= 0 Or dgv.Rows.Count <= 0 Then
            MsgBox("表格空白，没有内容可以搜索！")
            Exit Sub
        Else
            State_Close_Flag = False
            ' The menu is hidden while the find dialog runs and is closed afterwards rather than
            ' shown again.
            Me.Visible = False
            Dim T As New frmdgvmenu_find(dgv)
            T.ShowDialog()
            T.Dispose()
            Me.Close()
        End If

    End Sub

    Private Sub BtnSetFont_Click(sender As Object, e As EventArgs) Handles BtnSetFont.Click

        If (Check_Allow_Proc_Flag() = False) Then Exit Sub

        Dim dialog As New FontDialog()
        dialog.Font = dgv.DefaultCellStyle.Font
        dialog.ShowColor = False
        ' Cancelling the dialog changes nothing.
        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            dgv.DefaultCellStyle.Font = dialog.Font
            dgv.ColumnHeadersDefaultCellStyle.Font = dialog.Font
            dgv.DefaultCellStyle.Font = dialog.Font
            dgv.RowsDefaultCellStyle.Font = dialog.Font
            If Not IsNothing(dgv.DataSource) Then
                If dgv.Rows.Count > 0 Then
                    ' With a bound source, the last row's own style is also set, because a per-row
                    ' font would override the defaults.
                    dgv.Rows(dgv.Rows.Count - 1).DefaultCellStyle.Font = dialog.Font
                End If
            End If
            ' Switching to AllCells resizes the rows once for the new font, and switching back to
            ' None stops further automatic sizing.
            dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        End If
    End Sub

    Private Sub btnrow12backcolor_Click(sender As Object, e As EventArgs) Handles btnrow12backcolor.Click
        If Check_Allow_Proc_Flag() = False Then Exit Sub
        ' Toggles alternate-row colouring and keeps the caption in step with it.
        If Me.dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Empty Then
            Me.dgv.AlternatingRowsDefaultCellStyle.BackColor = OC_DGV_Row13BackColor
            btnrow12backcolor.Text = " &B 取消隔行颜色不同"
        Else
            Me.dgv.AlternatingRowsDefaultCellStyle.BackColor = Color.Empty
            btnrow12backcolor.Text = " &B 设置隔行颜色不同"
        End If

        Me.Close()
    End Sub
    Private Function Check_Allow_Proc_Flag() As Boolean
        ' An unbound grid (DataSource Nothing) blocks the action and shows a message, even if rows
        ' were added by hand.
        If dgv.DataSource Is Nothing Then
            System.Windows.Forms.MessageBox.Show("当前表格内容为空，不可以操作！")
            Return False
        Else
            Return True
        End If
    End Function


    Private Sub Btnhidedisprow_Click(sender As Object, e As EventArgs) Handles Btnhidedisprow.Click
        If Check_Allow_Proc_Flag() = False Then Exit Sub
        If dgv.Columns.Count <= 0 Or dgv.Rows.Count <= 0 Then
            MsgBox("表格空白，没有内容可以搜索！")
            Exit Sub
        Else
            ' Follows the same hide, modal dialog and close sequence as the find button.
            State_Close_Flag = False
            Me.Visible = False
            Dim T As New frmdgvmenu_hidedisprow(dgv)
            T.ShowDialog()
            T.Dispose()
            Me.Close()
        End If
    End Sub
End Class
