' Shows either the member-category or the product-category names in a grid with a tick column, and
' hands back the names the user ticked. The load handler uses the item kind given to the
' constructor to choose a global name array. Those names go into a two-column DataTable, and a
' helper class binds that table to the grid. Clicks on the tick column and the context-menu
' commands switch cells between "□" and "√". OK copies the ticked names into the public return
' fields before closing.
Option Compare Text

Public Class frmselect_dgv_mult
    Dim select_item As String = ""             ' 选择内容：会员类别或商品类别
    ''' <summary>
    ''' Filled by OK from index 0 upward, one slot for each ticked row in grid order.
    ''' </summary>
    Public ret_item_list As String() = Nothing
    ''' <summary>
    ''' Holds the last filled index, not the count. For example, three ticked rows give 2, and no
    ''' ticked rows give -1.
    ''' </summary>
    Public ret_select_num As Integer = 0
    Dim Work_State_str As String = "多选"       '窗口工作状态"多选"或"单选"

    ''' <summary>
    ''' The work mode is set through the constructor or Set_Window_Work_State. The constructor defaults to "多选".
    ''' </summary>
    Public Sub New(ByVal _select_item As String, Optional ByVal _Work_State_str As String = "多选")
        MyBase.New()
        InitializeComponent()

        select_item = _select_item
        Work_State_str = _Work_State_str
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any other item kind leaves the grid unbound, so OK returns -1.
        Select Case select_item
            Case "会员类别"
                Call Fill_All_hylb()
            Case "商品类别"
                Call Fill_All_Splb()
        End Select
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print dialog receives this grid and a form.grid name key.
        Dim fprn As New frmprndgv(dgv, Me.Name & "." & dgv.Name, Me.LBmain.Text, "")
        If fprn Is Nothing OrElse fprn.IsDisposed = True Then Exit Sub
        fprn.ShowDialog()
        fprn.Dispose()
    End Sub

    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        ' Starting at -1 lets the first increment land on index 0 for ReDim.
        ret_select_num = -1

        ' If no table was bound, for example because filling failed, OK is returned with -1 and
        ' ret_item_list is left unchanged.
        If IsNothing(Me.dgv.DataSource) Then GoTo end0

        '得到选择的数目
        For Each dr As DataGridViewRow In Me.dgv.Rows
            If dr.Cells.Item("选取").Value.ToString = "√" Then
                ret_select_num += 1

                ' Grows the array by one each time and keeps the names already collected.
                ReDim Preserve ret_item_list(ret_select_num)
                ret_item_list(ret_select_num) = dr.Cells.Item("名称").Value.ToString
            End If
        Next

end0:
        ' OK is returned even when nothing is ticked, so callers must check ret_select_num rather
        ' than only the dialog result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Fill_All_hylb()
        Dim Sqr As New Class_SQLRD_DT_DGV

        '新建数据表
        Dim dt As New DataTable
        Dim dr As DataRow
        dt.Columns.Add("选取", GetType(String))
        dt.Columns.Add("名称", GetType(String))

        '加数据行
        For i As Integer = 0 To SysVal_Hylb_name.GetUpperBound(0)
            dr = dt.NewRow
            dr.Item("选取") = "□"
            dr.Item("名称") = SysVal_Hylb_name(i)
            dt.Rows.Add(dr)
        Next

        Try
            ' Unbinds the grid first so the helper starts from an empty grid.
            Me.dgv.DataSource = Nothing
            '数据初始化
            Sqr.T_Add_NO = False
            Sqr.T_Dgv = Me.dgv
            Sqr.T_Dt = dt
            Sqr.T_RowHeadersVisible = False
            Sqr.T_SQLreader = Nothing
            Sqr.T_Sumcol_hjcols = New String() {}
            Sqr.T_Sumcol_Text = ""
            Sqr.T_table_Name = Me.Name & "." & dgv.Name

            ' The helper puts dt into dgv using the settings assigned above.
            Sqr.OC_Dt_To_Dgv()

            ' Turns off header sorting on every column, so clicking a header never reorders the
            ' rows.
            For i As Integer = 0 To Me.dgv.Columns.Count - 1
                Me.dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            ' Reports the error and leaves the grid as it was after being unbound.
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as Fill_All_hylb, but reads the product-category name array.
    ''' </summary>
    Private Sub Fill_All_Splb()
        Dim Sqr As New Class_SQLRD_DT_DGV

        '新建数据表
        Dim dt As New DataTable
        Dim dr As DataRow
        dt.Columns.Add("选取", GetType(String))
        dt.Columns.Add("名称", GetType(String))

        '加数据行
        For i As Integer = 0 To SysVal_Splb_name.GetUpperBound(0)
            dr = dt.NewRow
            dr.Item("选取") = "□"
            dr.Item("名称") = SysVal_Splb_name(i)
            dt.Rows.Add(dr)
        Next

        Try
            Me.dgv.DataSource = Nothing
            '数据初始化
            Sqr.T_Add_NO = False
            Sqr.T_Dgv = Me.dgv
            Sqr.T_Dt = dt
            Sqr.T_RowHeadersVisible = False
            Sqr.T_SQLreader = Nothing
            Sqr.T_Sumcol_hjcols = New String() {}
            Sqr.T_Sumcol_Text = ""
            Sqr.T_table_Name = Me.Name & "." & dgv.Name

            Sqr.OC_Dt_To_Dgv()

            For i As Integer = 0 To Me.dgv.Columns.Count - 1
                Me.dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Can be called after construction, for example to change "多选" to "单选". The new value takes
    ''' effect on the next cell click.
    ''' </summary>
    Public Sub Set_Window_Work_State(ByVal _Work_State_str As String) '设置窗口工作状态
        Work_State_str = _Work_State_str
    End Sub

    Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellClick
        ' Header cells report a RowIndex of -1.
        If e.RowIndex < 0 Then Exit Sub

        If dgv.Columns(e.ColumnIndex).Name.ToString = "选取" Then
            ' Rows whose name starts with "【" cannot be ticked by clicking. Only this handler
            ' applies that check.
            If dgv.Rows(e.RowIndex).Cells.Item("名称").Value.ToString.StartsWith("【") = True Then Exit Sub
            If dgv.Rows(e.RowIndex).Cells.Item("选取").Value.ToString = "□" Then
                dgv.Rows(e.RowIndex).Cells.Item("选取").Value = "√"
            Else
                dgv.Rows(e.RowIndex).Cells.Item("选取").Value = "□"
            End If

            Dim RowIndex As Integer = e.RowIndex
            ' In "单选" mode every other row is cleared after the toggle, so at most one row stays
            ' ticked. Clicking an already ticked row leaves none ticked.
            If Work_State_str = "单选" Then
                For k As Integer = 0 To dgv.Rows.Count - 1
                    If k <> RowIndex Then
                        dgv.Rows(k).Cells.Item("选取").Value = "□"
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv.MouseUp
        ' Opens the select menu at the screen cursor position on right-button release.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip_select.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
        End If
    End Sub

    Private Sub 选取所有行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        For k As Integer = 0 To dgv.Rows.Count - 1
            dgv.Rows(k).Cells.Item("选取").Value = "√"
        Next
    End Sub

    ''' <summary>
    ''' Flips each row. Any value other than "□" becomes "□".
    ''' </summary>
    Private Sub 反向选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 反向选取ToolStripMenuItem.Click
        For k As Integer = 0 To dgv.Rows.Count - 1
            If dgv.Rows(k).Cells.Item("选取").Value = "□" Then
                dgv.Rows(k).Cells.Item("选取").Value = "√"
            Else
                dgv.Rows(k).Cells.Item("选取").Value = "□"
            End If
        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        For k As Integer = 0 To dgv.Rows.Count - 1
            dgv.Rows(k).Cells.Item("选取").Value = "□"
        Next
    End Sub

End Class
