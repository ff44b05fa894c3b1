' A dialog that lists every name in SysVal_Splb_name in a grid, with a "参加" column holding the
' text marks "□" and "√". Load builds the rows and shows them through Class_SQLRD_DT_DGV. Cell
' clicks and the context-menu commands flip the marks. OK copies the chosen names into
' ret_splb_list for the caller. Set_Window_Work_State switches clicks to "单选" mode, where a click
' also clears every other row.
Option Compare Text
Public Class frmselect_splb
    Public ret_splb_list As String() = Nothing '返回商品类别list
    ''' <summary>
    ''' This holds the last filled index, not a count: -1 means nothing was chosen, and three chosen
    ''' rows give 2.
    ''' </summary>
    Public ret_select_num As Int32 = -1 '返回选取的数量
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Fill_All_Splb() '将商品类别填入表中 
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        '关闭
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        Dim OBJfrm As frmprndgv
        OBJfrm = New frmprndgv(dgv, Me.Name & "." & dgv.Name, LBmain.Text, "")
        If OBJfrm Is Nothing OrElse OBJfrm.IsDisposed Then Exit Sub
        OBJfrm.ShowDialog()
        OBJfrm.Dispose()
    End Sub

    Private Sub Btnok_Click(sender As Object, e As EventArgs) Handles Btnok.Click
        '选取所有【参加】为 √的。
        ret_select_num = -1
        If IsNothing(dgv.DataSource) = False Then
            For Each rowsrow As DataGridViewRow In dgv.Rows
                ' OptAll is checked on load, so unless the user clears it, every row is returned
                ' whatever its mark.
                If rowsrow.Cells("参加").Value.ToString = "√" Or OptAll.Checked = True Then
                    ret_select_num = ret_select_num + 1
                    ' The array grows by one slot per match, so its upper bound always equals
                    ' ret_select_num.
                    ReDim Preserve ret_splb_list(ret_select_num)
                    ret_splb_list(ret_select_num) = rowsrow.Cells("商品类别").Value.ToString
                End If
            Next
        End If

        ' OK is returned even with an empty choice, so the caller must test ret_select_num before
        ' reading ret_splb_list.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Fill_All_Splb()
        '将商品类别填入表中   
        Dim db As New Class_SQLRD_DT_DGV, DR As DataRow


        Dim dt1 As New DataTable
        dt1.Columns.Add("参加", GetType(System.String))
        dt1.Columns.Add("商品类别", GetType(System.String))
        For i As Int32 = 0 To SysVal_Splb_name.GetUpperBound(0)
            DR = dt1.NewRow

            ' Every row starts unmarked; a row becomes selected only through a click, a menu
            ' command or OptAll.
            DR("参加") = "□"
            DR("商品类别") = SysVal_Splb_name(i)
            dt1.Rows.Add(DR)
        Next


        Try
            dgv.DataSource = Nothing
            db.T_Add_NO = False '耗费大量时间在添加序号上.
            db.T_Dgv = dgv
            db.T_Dt = dt1
            db.T_RowHeadersVisible = False
            db.T_SQLreader = Nothing
            db.T_Sumcol_hjcols = New String() {}
            db.T_Sumcol_Text = ""
            db.T_table_Name = Me.Name & "." & dgv.Name '打开保存的表格用的！
            db.OC_Dt_To_Dgv()
            ' This is set after the grid is filled, making "all categories" the default answer.
            OptAll.Checked = True

            ' Turning off header sorting keeps the rows in the same order as SysVal_Splb_name.
            For i As Int32 = 0 To dgv.Columns.Count - 1
                dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Catch ex As Exception
            MsgBox("初始化表格失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub Set_Window_Work_State(_Work_State_str As String)
        Work_State_str = _Work_State_str
    End Sub
    '---------------------窗口相关----------
    Private Work_State_str As String = "多选"
    Private Sub dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellClick
        If e.RowIndex < 0 Then Exit Sub
        If dgv.Columns(e.ColumnIndex).Name.ToString = "参加" Then
            ' Clicks skip rows whose name starts with "【", but the bulk menu commands still mark
            ' them.
            If dgv.Rows(e.RowIndex).Cells("商品类别").Value.ToString.StartsWith("【") = True Then Exit Sub '不是具体的商品分类
            If dgv.Rows(e.RowIndex).Cells("参加").Value.ToString = "□" Then
                dgv.Rows(e.RowIndex).Cells("参加").Value = "√"
            Else
                dgv.Rows(e.RowIndex).Cells("参加").Value = "□"
            End If
            '下面是控制单选
            Dim curr_row As Int32 = e.RowIndex
            ' The clicked row was toggled above, so clicking an already marked row in this mode
            ' leaves no row marked.
            If Work_State_str = "单选" Then
                For i As Int32 = 0 To dgv.Rows.Count - 1
                    If i <> curr_row Then
                        dgv.Rows(i).Cells("参加").Value = "□" '其他行的选定状态取消。
                    End If

                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' The menu handlers below act on this grid, so it must be set by btnsale_selectallsplb before
    ''' the menu is shown.
    ''' </summary>
    Private curr_dgv As DataGridView = Nothing
    Private Sub btnsale_selectallsplb_Click(sender As Object, e As EventArgs) Handles btnsale_selectallsplb.Click
        curr_dgv = dgv
        ContextMenuStrip_select.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub 选取所有行ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 选取所有行ToolStripMenuItem.Click
        For i As Int32 = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(i).Cells("参加").Value = "√"
        Next
    End Sub

    Private Sub 反向选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 反向选取ToolStripMenuItem.Click
        For i As Int32 = 0 To curr_dgv.Rows.Count - 1
            ' Under Option Compare Text, this compares the cell value to "□" as text; any other
            ' value becomes "□".
            If curr_dgv.Rows(i).Cells("参加").Value = "□" Then
                curr_dgv.Rows(i).Cells("参加").Value = "√"
            Else
                curr_dgv.Rows(i).Cells("参加").Value = "□"
            End If
        Next
    End Sub

    Private Sub 取消所有选取ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取消所有选取ToolStripMenuItem.Click
        For i As Int32 = 0 To curr_dgv.Rows.Count - 1
            curr_dgv.Rows(i).Cells("参加").Value = "□"
        Next
    End Sub
End Class
