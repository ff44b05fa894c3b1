' Lists member browsing records for a date range and an optional member card number, and lets the
' user delete them or open the product they viewed. load_list asks the mini-program module to fill
' its shared KhVisit_ARR array, copies each entry into a new DataTable, and hands that table to
' Class_SQLRD_DT_DGV to show in the grid with row numbers. Deleting collects the id column of the
' chosen rows and removes those rows from the grid at once. If the store then reports failure, the
' list is reloaded. The bkid column opens the product viewer.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmset_hyxcx_visit_list
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Private Sub frmset_hyxcx_spfollow_list_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        txthykh.Text = ""
    End Sub

    ''' <summary>
    ''' Shown fires after Load, so the date pickers already hold their default range when the first
    ''' query runs.
    ''' </summary>
    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        load_list()
    End Sub

    Private Sub load_list()
        ' A new table on each call means a search or reload replaces the rows rather than adding
        ' to them.
        Dt = New DataTable
        Dt.Columns.Add("会员卡号", GetType(String))
        Dt.Columns.Add("浏览日期", GetType(String))
        Dt.Columns.Add("bkid", GetType(Long))
        Dt.Columns.Add("条形码", GetType(String))
        Dt.Columns.Add("品名", GetType(String))
        Dt.Columns.Add("id", GetType(Long))

        HY_wxxcx.mdl_wxxcx_hy_para.KhVisit_read_arr(DTPrq1.Value, DTPrq2.Value, txthykh.Text)
        ' When the array is Nothing, the loop is skipped and the grid gets a table with columns
        ' but no rows.
        If IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.KhVisit_ARR) = False Then
            Dim R As DataRow
            For i As Integer = 0 To HY_wxxcx.mdl_wxxcx_hy_para.KhVisit_ARR.GetUpperBound(0)
                With HY_wxxcx.mdl_wxxcx_hy_para.KhVisit_ARR(i)
                    R = Dt.NewRow
                    R.Item("会员卡号") = .hykh
                    R.Item("浏览日期") = .rqsj.ToString(OC_format_DateTime)
                    R.Item("bkid") = .bkid
                    R.Item("条形码") = .sp_txm
                    R.Item("品名") = .sp_mc
                    R.Item("id") = .id
                    Dt.Rows.Add(R)
                End With
            Next
        End If

        CLass_Dgv.T_Dt = Dt
        CLass_Dgv.T_Dgv = Me.DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True    '设置是否添加行号
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & Me.DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()
    End Sub

    Private Sub Btnhd_del_Click(sender As Object, e As EventArgs) Handles Btnfk_del.Click
        del()
    End Sub
    Private Function del() As Boolean
        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Return False
        End If
        Dim have_sel As Boolean = False
        Dim idarr() As Long = Nothing
        Dim xnumb As Integer = -1
        '第一次遍历
        For i As Integer = Me.DGV.Rows.Count - 1 To 0 Step -1
            ' The loop runs from the last row down, so RemoveAt does not shift rows that are still
            ' to be checked.
            If DGV.Rows(i).Selected Then
                xnumb += 1
                ' xnumb starts at -1 and is the last index of idarr, which grows by one for each
                ' row found.
                ReDim Preserve idarr(xnumb)
                idarr(xnumb) = OC_DbFiledVal_Ret_LongVal(DGV.Rows(i).Cells("id").Value.ToString)
                Me.DGV.Rows.RemoveAt(i)
                have_sel = True
            End If
        Next

        '第二次遍历
        If have_sel = False Then
            ' With no selected rows, the current row is used instead.
            If DGV.CurrentRow IsNot Nothing Then
                xnumb += 1
                ReDim Preserve idarr(xnumb)
                idarr(xnumb) = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("id").Value.ToString)
                DGV.Rows.Remove(DGV.CurrentRow)
                have_sel = True
            End If
        End If

        ' The rows are already gone from the grid here, so after a failed delete load_list
        ' rebuilds the grid to match the store again. The method returns True only when the delete
        ' call succeeds.
        If HY_wxxcx.mdl_wxxcx_hy_para.KhVisit_del(idarr) = True Then
            Return True
        Else
            If have_sel Then
                load_list()
            Else
                MsgBox("您还没有选中，请点击表格选择")
            End If
            Return False
        End If

    End Function

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnlooksp_Click(sender As Object, e As EventArgs) Handles btnlooksp.Click
        If DGV.Rows.Count = 0 Then Exit Sub
        If IsNothing(DGV.CurrentRow) = False Then
            ' The bkid of the current row picks the product to open in the viewer.
            Dim bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value.ToString)
            Dim [CLASS] As Class_SP = New Class_SP
            [CLASS].OPEN_window_SP_Look(bkid)
        End If
    End Sub

    Private Sub btnfk_dgvset_Click(sender As Object, e As EventArgs) Handles btnfk_dgvset.Click
        ' The grid settings menu opens as a modal dialog at the mouse pointer and is disposed once
        ' it closes.
        Dim FDgvMenu As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        FDgvMenu.Left = MousePosition.X
        FDgvMenu.Top = MousePosition.Y
        FDgvMenu.ShowDialog()
        FDgvMenu.Dispose()
    End Sub

    Private Sub btnfk_find_Click(sender As Object, e As EventArgs) Handles btnfk_find.Click
        ' Searching reruns load_list with the current dates and card number.
        load_list()
    End Sub
End Class
