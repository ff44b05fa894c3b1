' Lists member product reviews and lets staff reply to, delete or inspect them. Each load asks
' KhPj_read_arr for the chosen date range, card number and reply state, then copies KhPj_ARR into
' a fresh DataTable that the shared grid helper binds to DGV. Load only sets up the filters, and
' Shown runs the first load_list. The reply, delete and view-product actions all key off the
' current or selected grid row. Option Compare Text makes the string Select Case on the combo text
' case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.HY_wxxcx

Public Class frmset_hyxcx_pj_list

    ''' <summary>
    ''' Reused across loads; load_list resets every property it needs before calling OC_Dt_To_Dgv.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV   '表格基类
    Dim Dt As New DataTable
     

    Private Sub frmset_hyxcx_pj_list_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        txthykh.Text = ""
        cmbhf_state.Items.Clear()
        cmbhf_state.Items.Add("所有")
        cmbhf_state.Items.Add("已回复")
        cmbhf_state.Items.Add("未回复")
        cmbhf_state.Text = "所有"
    End Sub

    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        load_list()
    End Sub

    Private Sub load_list()

        ' A new table each time, so rows from an earlier search never carry over.
        Dt = New DataTable
        Dt.Columns.Add("评价单号", GetType(String))
        Dt.Columns.Add("订单编号", GetType(String))
        Dt.Columns.Add("会员卡号", GetType(String))
        Dt.Columns.Add("bkid", GetType(Long))
        Dt.Columns.Add("条形码", GetType(String))
        Dt.Columns.Add("品名", GetType(String))
        Dt.Columns.Add("评价日期", GetType(String))
        Dt.Columns.Add("评价内容", GetType(String))
        Dt.Columns.Add("回复日期", GetType(String))
        Dt.Columns.Add("回复内容", GetType(String))
        Dt.Columns.Add("回复工号", GetType(String))
        Dim dr As DataRow
        ' The combo text maps to a state code: "已回复" gives 1, "未回复" gives -1, and "所有" or any
        ' other text gives 0.
        Dim hf_state As Integer = 0
        Dim i As Integer
        Select Case cmbhf_state.Text
            Case "已回复" : hf_state = 1
            Case "未回复" : hf_state = -1
            Case Else : hf_state = 0
        End Select
        ' Results are not returned here; they are read from KhPj_ARR afterwards, and a Nothing
        ' array still rebinds an empty table.
        KhPj_read_arr("", DTPrq1.Value, DTPrq2.Value, txthykh.Text, hf_state)
        If Not IsNothing(KhPj_ARR) Then
            For i = 0 To KhPj_ARR.GetUpperBound(0)
                With KhPj_ARR(i)
                    dr = Dt.NewRow
                    dr("评价单号") = .pjdh
                    dr("订单编号") = .ddbh
                    dr("会员卡号") = .hykh
                    dr("bkid") = .bkid
                    dr("条形码") = .sp_txm
                    dr("品名") = .sp_mc
                    ' The review time is formatted here, while the reply date arrives already as a
                    ' string.
                    dr("评价日期") = .pj_rqsj.ToString(OC_format_DateTime)
                    dr("评价内容") = .pj_remark
                    dr("回复日期") = .hf_rqsj_str
                    dr("回复内容") = .hf_remark
                    dr("回复工号") = .hf_gh
                    Dt.Rows.Add(dr)
                End With
            Next
        End If
        CLass_Dgv.T_Dt = Dt
        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = New String() {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        ' Joins the form and grid names, for example "frmset_hyxcx_pj_listDGV".
        CLass_Dgv.T_table_Name = Me.Name & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()
    End Sub

    Private Sub btnfk_find_Click(sender As Object, e As EventArgs) Handles btnfk_find.Click
        load_list()
    End Sub

    Private Sub btnfk_hf_Click(sender As Object, e As EventArgs) Handles btnfk_hf.Click
        If DGV.Rows.Count = 0 Then Exit Sub
        If Not IsNothing(DGV.CurrentRow) Then
            Dim pjdh As String = DGV.CurrentRow.Cells("评价单号").Value.ToString
            Dim frm As New frmset_hyxcx_pj_info(pjdh)
            ' The list is reloaded only when the reply dialog returns OK, so a cancelled dialog
            ' leaves the grid untouched.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                load_list()
            End If
            frm.Dispose()
        End If
    End Sub

    Private Sub Btnhd_del_Click(sender As Object, e As EventArgs) Handles Btnfk_del.Click
        del()
    End Sub
    ''' <summary>
    ''' Collects review numbers from the grid and removes those rows before calling KhPj_del;
    ''' returns True only when KhPj_del reports success.
    ''' </summary>
    Private Function del() As Boolean
        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return False
        Dim have_sel As Boolean = False
        Dim Ret_arr() As String = Nothing
        Dim k As Integer = -1
        ' Walks from the last row to the first, so RemoveAt(I) never shifts a row that has not
        ' been visited yet.
        For I As Integer = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(I).Selected = True Then
                k = k + 1
                ReDim Preserve Ret_arr(k)
                Ret_arr(k) = DGV.Rows(I).Cells("评价单号").Value.ToString
                DGV.Rows.RemoveAt(I)
                have_sel = True
            End If
        Next
        ' With no selected rows, the current row alone is deleted.
        If have_sel = False Then
            If Not DGV.CurrentRow Is Nothing Then
                k = k + 1
                ReDim Preserve Ret_arr(k)
                Ret_arr(k) = DGV.CurrentRow.Cells("评价单号").Value.ToString
                DGV.Rows.Remove(DGV.CurrentRow)
                have_sel = True
            End If
        End If
        ' When KhPj_del returns False, rows already removed from the grid are restored by
        ' reloading; if nothing was chosen, the user is told to select a row instead.
        If KhPj_del(Ret_arr) = True Then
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

    Private Sub btnfk_dgvset_Click(sender As Object, e As EventArgs) Handles btnfk_dgvset.Click
        Dim frm As frmDgvMenu = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        ' A double-click behaves exactly like the reply button.
        btnfk_hf_Click(DGV, e)
    End Sub

    Private Sub btnlooksp_Click(sender As Object, e As EventArgs) Handles btnlooksp.Click
        If DGV.Rows.Count = 0 Then Exit Sub
        If Not IsNothing(DGV.CurrentRow) Then
            ' The cell text is converted to a Long through OC_DbFiledVal_Ret_LongVal.
            Dim bkid As Long = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value.ToString)
            Dim CLASS_SP As New Class_SP
            CLASS_SP.OPEN_window_SP_Look(bkid)
        End If
    End Sub

End Class
