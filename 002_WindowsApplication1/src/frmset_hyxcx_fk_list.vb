' Lists member feedback records for a date range, card number and reply state, and lets the user
' reply to or delete them. Load fills the filter controls; the list is read first in Shown, then
' again after a search, a confirmed reply dialog or a failed delete. load_feedback_list asks
' mdl_wxxcx_hy_para to fill its shared FeedBack_ARR, copies each entry into a fresh DataTable and
' hands it to Class_SQLRD_DT_DGV for display. The bh column carries each record's key, which the
' reply and delete actions read back from the grid. Option Compare Text makes the string
' comparisons below ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.HY_wxxcx

Public Class frmset_hyxcx_fk_list
    ''' <summary>
    ''' Reused on every reload; each load replaces its table and grid settings.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced by a new table on each load, so old rows never carry over.
    ''' </summary>
    Dim Dt As New DataTable
    Private Sub frmset_hyxcx_pj_list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
       
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        txthykh.Text = ""
        ' The items are cleared first so the three choices are not added twice; setting the text
        ' to "所有" selects the all-states option.
        cmbhf_state.Items.Clear()
        cmbhf_state.Items.Add("所有")
        cmbhf_state.Items.Add("已回复")
        cmbhf_state.Items.Add("未回复")
        cmbhf_state.Text = "所有"
    End Sub

    Private Sub me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The first read runs in Shown, after the filter values were set in Load.
        Call load_feedback_list()
    End Sub
    '列出反馈信息 清单
    Private Sub load_feedback_list()
        Dt = New DataTable
        With Dt
            .Columns.Add("bh", GetType(System.String))
            .Columns.Add("会员卡号", GetType(System.String))
            .Columns.Add("反馈日期", GetType(System.String))
            .Columns.Add("反馈内容", GetType(System.String))
            .Columns.Add("回复日期", GetType(System.String))
            .Columns.Add("回复内容", GetType(System.String))
            .Columns.Add("回复工号", GetType(System.String))
        End With
        Dim Dr As DataRow
        Dim i As Integer
        Dim hf_state As Integer
        hf_state = 0

        ' Maps the combo text to the filter code: "已回复" gives 1, "未回复" gives -1, and anything
        ' else, including typed text, gives 0.
        Select Case cmbhf_state.Text
            Case Is = "已回复"
                hf_state = 1
            Case Is = "未回复"
                hf_state = -1
            Case Else
                hf_state = 0
        End Select

        ' The first argument is passed empty, and the results come back through the shared
        ' FeedBack_ARR rather than as a return value.
        Call mdl_wxxcx_hy_para.FeedBack_read_arr("", DTPrq1.Value, DTPrq2.Value, txthykh.Text, hf_state)

        ' A Nothing array means no records, which leaves a table with only its columns.
        If IsNothing(mdl_wxxcx_hy_para.FeedBack_ARR) = False Then
            For i = 0 To mdl_wxxcx_hy_para.FeedBack_ARR.GetUpperBound(0)
                With mdl_wxxcx_hy_para.FeedBack_ARR(i)
                    Dr = Dt.NewRow
                    Dr("bh") = .bh
                    Dr("会员卡号") = .hykh
                    ' The feedback time is formatted here, while the reply time is taken as an
                    ' already built string.
                    Dr("反馈日期") = .fk_rqsj.ToString(OC_format_DateTime)
                    Dr("反馈内容") = .fk_remark

                    Dr("回复日期") = .hf_rqsj_str
                    Dr("回复内容") = .hf_remark
                    Dr("回复工号") = .hf_gh
                    Dt.Rows.Add(Dr)
                End With
            Next
        End If

        CLass_Dgv.T_Dt = Dt
        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = New String() {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True
        ' Combining the form and grid names gives this grid its own table name.
        CLass_Dgv.T_table_Name = Me.Name & DGV.Name
        CLass_Dgv.OC_Dt_To_Dgv()



    End Sub

    Private Sub btnfk_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfk_find.Click
        load_feedback_list()
    End Sub

    Private Sub btnfk_hf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfk_hf.Click
        If DGV.Rows.Count = 0 Then Exit Sub
        If IsNothing(DGV.CurrentRow) = False Then
            Dim bh As String
            Dim openf As frmset_hyxcx_fk_info
            ' The detail form gets the record key, and the list is reloaded only when that form
            ' returns OK.
            bh = DGV.CurrentRow.Cells("bh").Value.ToString

            openf = New frmset_hyxcx_fk_info(bh)
            If openf.ShowDialog = Windows.Forms.DialogResult.OK Then
                load_feedback_list()
            End If
            openf.Dispose()

        End If
    End Sub

    Private Sub Btnhd_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnfk_del.Click
        del()
    End Sub
    Private Function del() As Boolean
        If MessageBox.Show("您确认要删除吗？", "删除提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return False
        Dim i As Integer
        Dim is_del As Boolean
        is_del = False

        Dim AR_del() As String: AR_del = Nothing
        Dim AR_INt As Integer: AR_INt = -1

        '先处理选中的行
        For i = DGV.Rows.Count - 1 To 0 Step -1
            If DGV.Rows(i).Selected = True Then
                AR_INt += 1
                ReDim Preserve AR_del(AR_INt)
                AR_del(AR_INt) = DGV.Rows(i).Cells("bh").Value.ToString
                DGV.Rows.RemoveAt(i)
                is_del = True
            End If
        Next
        '再处理当前单元行

        If is_del = False Then
            If DGV.CurrentRow Is Nothing = False Then
                AR_INt += 1
                ReDim Preserve AR_del(AR_INt)
                AR_del(AR_INt) = DGV.CurrentRow.Cells("bh").Value.ToString
                DGV.Rows.Remove(DGV.CurrentRow)
                is_del = True
            End If
        End If
        '执行删除数据处理--如果成功！
        If mdl_wxxcx_hy_para.FeedBack_del(AR_del) = True Then
            Return True
        Else
            ' If rows were taken out of the grid but the delete returned False, reloading brings
            ' the grid back in line with the stored records.
            If is_del = True Then
                load_feedback_list()
            Else
                MsgBox("您还没有选中，请点击表格选择")
            End If
            Return False
        End If
    End Function


    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnfk_dgvset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfk_dgvset.Click
        ' Opens the grid settings menu for this form's DGV at the mouse pointer.
        Dim openmenu As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        openmenu.Left = MousePosition.X
        openmenu.Top = MousePosition.Y
        openmenu.ShowDialog()
        openmenu.Dispose()
    End Sub

    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        ' Double-clicking the grid opens the same reply dialog as the reply button.
        btnfk_hf_Click(DGV, e)
    End Sub
End Class
