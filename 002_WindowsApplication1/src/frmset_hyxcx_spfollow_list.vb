''' <summary>
''' Shows members' followed products for a date range and an optional card number, and lets the user
''' delete entries or open a product. The Load handler sets default dates, and the Shown handler
''' then calls load_list. load_list asks KhSpFollow_read_arr to fill the module array
''' KhSpfollow_ARR, copies that array into Dt and hands Dt to CLass_Dgv to draw DGV. Deleting and
''' viewing read the hidden "id" and "bkid" cells back from the grid, so those column names must
''' stay as they are.
''' </summary>
Public Class frmset_hyxcx_spfollow_list
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Private Sub frmset_hyxcx_spfollow_list_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        DTPrq1.Value = MyProg.Mdl_公共子程序.Get_ReportFind_Start_Date()
        DTPrq2.Value = MyProg.Mdl_公共子程序.Get_ReportFind_End_Date()
        txthykh.Text = ""
    End Sub
    Private Sub me_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Runs after Load, so the first query uses the default dates set there.
        load_list()
    End Sub
    Private Sub load_list()
        ' A new table on each call stops rows from an earlier search from building up.
        Dt = New DataTable
        Dt.Columns.Add("会员卡号", GetType(String))
        Dt.Columns.Add("关注日期", GetType(String))
        Dt.Columns.Add("bkid", GetType(Long))
        Dt.Columns.Add("条形码", GetType(String))
        Dt.Columns.Add("品名", GetType(String))
        Dt.Columns.Add("id", GetType(Long))
        ' Fills KhSpfollow_ARR, so it must run before the loop reads that array.
        HY_wxxcx.mdl_wxxcx_hy_para.KhSpFollow_read_arr(DTPrq1.Value, DTPrq2.Value, Me.txthykh.Text)
        ' If the array is Nothing, an empty table is still bound and the grid is cleared.
        If Not IsNothing(HY_wxxcx.mdl_wxxcx_hy_para.KhSpfollow_ARR) Then
            For i As Integer = 0 To HY_wxxcx.mdl_wxxcx_hy_para.KhSpfollow_ARR.GetUpperBound(0)
                With HY_wxxcx.mdl_wxxcx_hy_para.KhSpfollow_ARR(i)
                    Dim r = Dt.NewRow
                    r("会员卡号") = .hykh
                    r("关注日期") = .rq.ToString(OC_format_DateTime)
                    r("bkid") = .bkid
                    r("条形码") = .sp_txm
                    r("品名") = .sp_mc
                    r("id") = .id
                    Dt.Rows.Add(r)
                End With
            Next
        End If
        CLass_Dgv.T_Dt = Dt
        CLass_Dgv.T_Dgv = Me.DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        CLass_Dgv.T_table_Name = Me.Name & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()
    End Sub
    Private Sub Btnhd_del_Click(sender As System.Object, e As System.EventArgs) Handles Btnfk_del.Click
        del()
    End Sub

    Private Function del() As Boolean
        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return False
        Dim have_sel As Boolean = False
        Dim fil() As Long = Nothing
        Dim ii As Integer = -1
        ' Going from the bottom up keeps indices valid after RemoveAt; for selected rows 1 and 3,
        ' row 3 goes first and row 1 is still at index 1.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected Then
                ii = ii + 1
                ReDim Preserve fil(ii)
                fil(ii) = OC_DbFiledVal_Ret_LongVal(DGV.Rows(i).Cells("id").Value.ToString)
                DGV.Rows.RemoveAt(i)
                have_sel = True
            End If
        Next
        ' With no selection, only the current row is deleted.
        If have_sel = False Then
            If Not DGV.CurrentRow Is Nothing Then
                ii = ii + 1
                ReDim Preserve fil(ii)
                fil(ii) = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("id").Value.ToString)
                DGV.Rows.Remove(DGV.CurrentRow)
                have_sel = True
            End If
        End If
        ' fil stays Nothing when no row was taken. On failure after rows were removed, load_list
        ' reloads so the grid again shows the stored list.
        If HY_wxxcx.mdl_wxxcx_hy_para.KhSpFollow_del(fil) Then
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
    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnlooksp_Click(sender As System.Object, e As System.EventArgs) Handles btnlooksp.Click
        ' Returns when the grid is empty; otherwise the current row's bkid picks the product to
        ' open.
        If DGV.Rows.Count = 0 Then Exit Sub
        If Not IsNothing(DGV.CurrentRow) Then
            Dim bkid = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value.ToString)
            Dim SP As New Class_SP
            SP.OPEN_window_SP_Look(bkid)
        End If
    End Sub

    Private Sub btnfk_dgvset_Click(sender As System.Object, e As System.EventArgs) Handles btnfk_dgvset.Click
        Dim menu As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        menu.Left = MousePosition.X
        menu.Top = MousePosition.Y
        menu.ShowDialog()
        menu.Dispose()
    End Sub

    Private Sub btnfk_find_Click(sender As System.Object, e As System.EventArgs) Handles btnfk_find.Click
        load_list()
    End Sub
End Class
