' Shows a list of message-center notifications in the grid DGV and keeps it refreshed. Rows come
' from two sources: server messages returned by mdl_msgcent.msgcent_get_no_look_list, and one chat
' row per sender built from a JSON request sent through post_wsc. load_data inserts both kinds and
' plays sounds for new rows. Timer1 then calls load_lastnew, which asks only for messages newer
' than the newest server row. DT, timer_enable_flag and loading_data_flag are shared by the
' handlers, and dgv_init must have bound DT to DGV before insert_row runs, because insert_row
' casts DGV.DataSource back to a DataTable.
Option Compare Text

Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports LitJson
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.HY_wxxcx


Public Class frmset_hyxcx_msgcent_list

    ''' <summary>
    ''' The table bound to DGV. dgv_init replaces it, and insert_row and kh_disp_no_proc_num reload
    ''' it from DGV.DataSource, so edits made through DT show in the grid.
    ''' </summary>
    Dim DT As DataTable = New DataTable
    Dim CLass_Dgv As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV

    ''' <summary>
    ''' Stays False until the first load in the Shown handler finishes, and is cleared while
    ''' read_simp handles a row. Both timers skip their work while it is False.
    ''' </summary>
    Dim timer_enable_flag As Boolean = False
    ''' <summary>
    ''' Set only while load_data runs, so a timer tick or BtnFind cannot start a second load on top
    ''' of one in progress.
    ''' </summary>
    Dim loading_data_flag As Boolean = False

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' Passes if the user has either the system-settings right or the message-center right, and
        ' closes the form otherwise.
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", False, "") Then

            If Not Mdl_相关函数_员工.OC_Check_Ygqx("微商城_消息中心", True, "") Then
                Me.Close()
                Exit Sub
            End If

        End If


        ' The control value is in seconds and Interval is in milliseconds, so a value of 30 gives
        ' 30000.
        Timer1.Interval = nudauto.Value * 1000
        Timer1.Enabled = chkauto.Checked

        ' 在 InitializeComponent()  调用之后添加任何初始化。
    End Sub

    Private Sub chkauto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkauto.CheckedChanged

        Timer1.Enabled = chkauto.Checked

    End Sub

    Private Sub nudauto_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudauto.ValueChanged
        Timer1.Interval = nudauto.Value * 1000
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Skips ticks before the first load and while a message is being opened, so the grid is
        ' not reloaded under read_simp.
        If timer_enable_flag = False Then Exit Sub

        load_lastnew()

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If timer_enable_flag = False Then Exit Sub

        ' Runs the module-level order routine on its own timer, behind the same gate as Timer1.
        mdl_wxxcx_hy_para.order_qxdd_all_pt_out_end_rqsj()

    End Sub

    Private Sub frmset_hyxcx_msgcent_list_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the refresh interval so that the Load handler can restore it the next time the
        ' form opens.
        HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_msgcent_list_auto_update = nudauto.Value
        Mdl_读系统表.write_gsxx_simp_para("Hy_wxxcx_msgcent_list_auto_update", HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_msgcent_list_auto_update.ToString)
    End Sub

    Private Sub frmset_hyxcx_msgcent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dgv_init()
        ' Setting Checked fires ChkAuto_Open_msgcent_CheckedChanged when the value changes, which
        ' writes the same setting back.
        ChkAuto_Open_msgcent.Checked = IIf(LOC_Int_Auto_Open_msgcent = 1, True, False)
        ' Assigning the value fires nudauto_ValueChanged, which applies the saved interval to
        ' Timer1.
        nudauto.Value = mdl_wxxcx_hy_para.Hy_wxxcx_msgcent_list_auto_update

    End Sub


    Private Sub ChkAuto_Open_msgcent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAuto_Open_msgcent.CheckedChanged
        LOC_Int_Auto_Open_msgcent = IIf(ChkAuto_Open_msgcent.Checked, 1, 0)
        Mdl_读系统表.write_gsxx_simp_para("进入软件后自动打开消息中心", LOC_Int_Auto_Open_msgcent.ToString)
    End Sub

    ''' <summary>
    ''' Asks the server how many unviewed chat messages each sender has. A sender with a count above
    ''' zero either sets its existing chat row back to 未读 or gets a new row. A sound plays once if
    ''' any sender had unviewed messages.
    ''' </summary>
    Private Sub kh_disp_no_proc_num()

        Dim DJXQRet As String
        Dim datainfo As JObject = New JObject()

        datainfo.Add("opertype", "talk_get_nolook_recnum")
        datainfo.Add("softid", SOFTID)
        datainfo.Add("sendid", SOFTID)
        datainfo.Add("recid", "")

        DJXQRet = post_wsc(datainfo.ToString)

        Dim js As JsonData = JsonMapper.ToObject(DJXQRet)

        ' Any retval other than "0" leaves the grid unchanged.
        If js.Item("retval") <> "0" Then
            Exit Sub
        End If

        ' retrecnum says how many entries of datalist to read. Zero means there is nothing to
        ' show.
        Dim recnum As Integer = CInt(CStr(js.Item("retrecnum")))
        If recnum = 0 Then Exit Sub

        Dim re_js As JsonData = js.Item("datalist")

        Dim ret_msglist() As mdl_wxxcx_hy_para._msgcent_msglist = Nothing
        Dim sendid As String
        Dim tmp_recnum As String

        Dim ret_num As Integer = -1
        Dim ring_flag As Boolean = False
        ' Works on the grid's own table, so status changes to existing rows take effect in place.
        DT = DGV.DataSource
        For i = 0 To recnum - 1

            sendid = re_js(i).Item("sendid")
            tmp_recnum = re_js(i).Item("no_look_recnum")

            Dim no_look_num As String = CInt(tmp_recnum)
            If no_look_num <= 0 Then Continue For

            ' The sound is wanted even when the sender already has a row, because only its status
            ' changes in that case.
            ring_flag = True
            Dim npw As Boolean = False
            For Each dr As DataRow In DT.Rows
                ' A sender's chat row is found by message type plus card number, so each sender
                ' keeps at most one chat row.
                If dr("消息").ToString = "新客服消息" And dr("会员卡号").ToString = sendid Then
                    npw = True
                    If dr("状态") = "已读" Then
                        dr("状态") = "未读"
                    End If
                    Exit For
                End If
            Next
            If npw Then Continue For

            ' ret_num starts at -1, so the first append grows the array to a single element at
            ' index 0.
            ret_num += 1
            ReDim Preserve ret_msglist(ret_num)
            ' An id of -1 marks a row created here and not by the server. load_lastnew skips such
            ' rows when it picks the start time.
            ret_msglist(ret_num).id = -1
            ret_msglist(ret_num).djbh = ""
            ret_msglist(ret_num).msgtype = "新客服消息"
            ret_msglist(ret_num).sendtime = Now().ToString(OC_format_DateTime)
            ret_msglist(ret_num).sendid = sendid
            ret_msglist(ret_num).recid = SOFTID
            ret_msglist(ret_num).msgcontent1 = ""
            ret_msglist(ret_num).msgcontent2 = ""
            ret_msglist(ret_num).msgcontent3 = ""
            ret_msglist(ret_num).looktime = ""
        Next

        DGV.DataSource = DT
        ' Recolors rows that were switched back to 未读. insert_row then adds the new rows, and it
        ' returns at once when the array is still Nothing.
        re_set_state()

        insert_row(ret_msglist)

        If ring_flag Then
            PlaySound_Fn(-1, True, msgcent_new_msg_sound_fn)
        End If

    End Sub

    Private Sub dgv_init()

        ' Builds a new empty table, so calling this clears the grid. BtnFind relies on that to
        ' make load_lastnew fetch with an empty start time.
        DT = New DataTable

        DT.Columns.Add("状态", GetType(String))
        DT.Columns.Add("会员卡号", GetType(String))
        DT.Columns.Add("消息", GetType(String))
        DT.Columns.Add("消息时间", GetType(String))
        DT.Columns.Add("查看时间", GetType(String))
        DT.Columns.Add("msgcontent1", GetType(String))
        DT.Columns.Add("msgcontent2", GetType(String))
        DT.Columns.Add("msgcontent3", GetType(String))
        DT.Columns.Add("djbh", GetType(String))
        DT.Columns.Add("id", GetType(Int64))

        CLass_Dgv.T_Dt = DT

        CLass_Dgv.T_Dgv = DGV
        CLass_Dgv.T_Sumcol_Text = ""
        CLass_Dgv.T_Sumcol_hjcols = {}
        CLass_Dgv.T_Add_NO = True
        CLass_Dgv.T_RowHeadersVisible = True

        CLass_Dgv.T_table_Name = Me.Name + DGV.Name

        CLass_Dgv.OC_Dt_To_Dgv()
        CLass_Dgv.OC_Close_DGV_Sort(-1)

        ' Hidden columns still carry the data that read_simp, proc_msg and load_lastnew read.
        DGV.Columns("查看时间").Visible = False
        DGV.Columns("msgcontent1").Visible = False
        DGV.Columns("msgcontent2").Visible = False
        DGV.Columns("msgcontent3").Visible = False
        DGV.Columns("djbh").Visible = False
        DGV.Columns("id").Visible = False

        DGV.Columns("会员卡号").Width = 120
        DGV.Columns("消息").Width = 150
        DGV.Columns("消息时间").Width = 180


    End Sub

    Private Sub load_data(ByVal sendtime_start As String, ByVal sendtime_end As String)


        ' Row auto-sizing and alternate colouring are off during the insert and are set again
        ' after it succeeds.
        DGV.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        DGV.AlternatingRowsDefaultCellStyle.BackColor = Color.Empty


        If loading_data_flag Then Exit Sub

        ' Counts rows before and after the load. The difference decides which sounds play.
        Dim rec_num_start As Integer = 0
        If Not (IsNothing(DGV.DataSource)) Then
            rec_num_start = DGV.Rows.Count
        End If


        Try

            loading_data_flag = True
            Dim msglist() As mdl_wxxcx_hy_para._msgcent_msglist = Nothing

            Dim recnum As Integer = 0

            ' Both time bounds may be "", as on the first load.
            msglist = mdl_msgcent.msgcent_get_no_look_list(sendtime_start, sendtime_end, SOFTID, "0", recnum)
            insert_row(msglist)

            ' Chat rows are added after the server messages, and they count toward the new-row
            ' total in Finally.
            kh_disp_no_proc_num()

            DGV.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            DGV.AlternatingRowsDefaultCellStyle.BackColor = Mdl_全局常量.OC_DGV_Row13BackColor

        Catch ex As Exception

        Finally
            Dim rec_num_end As Integer = 0
            If Not (IsNothing(DGV.DataSource)) Then
                rec_num_end = DGV.Rows.Count
            End If

            ' After the descending sort the inserted rows are on top, so rows 0 to ins_num-1 are
            ' scanned. For example, 5 rows before and 8 after means rows 0, 1 and 2 are checked.
            If rec_num_end > rec_num_start Then
                Dim sd_xd_fk_num As Integer = 0
                Dim qxdd_num As Integer = 0
                Dim tkdd_num As Integer = 0

                Dim ins_num As Integer = rec_num_end - rec_num_start

                For i = 0 To rec_num_end - rec_num_start - 1
                    Select Case DGV.Rows(i).Cells("消息").Value.ToString
                        Case "订单已支付"
                            sd_xd_fk_num = sd_xd_fk_num + 1
                        Case "订单申请取消"
                            qxdd_num = qxdd_num + 1
                        Case "订单申请退货"
                            tkdd_num = tkdd_num + 1

                    End Select
                Next

                If ins_num > 0 Then
                    PlaySound_Fn_SYNC(-1, True, msgcent_new_msg_sound_fn)
                End If

                If qxdd_num > 0 Then
                    PlaySound_Fn_SYNC(-1, True, msgcent_new_msgtype_sqqx_sound_fn)
                End If

                If tkdd_num > 0 Then
                    PlaySound_Fn_SYNC(-1, True, msgcent_new_msgtype_sqth_sound_fn)
                End If

                If sd_xd_fk_num > 0 Then
                    ' The paid-order sound is played twice in a row.
                    For i = 0 To 1
                        PlaySound_Fn_SYNC(-1, True, msgcent_new_msgtype_yzf_sound_fn)

                    Next
                End If


            End If

            ' Cleared in Finally so that a failed load does not block every later load.
            loading_data_flag = False
        End Try


    End Sub

    ''' <summary>
    ''' Copies each message struct into a new row. Status comes from looktime: an empty looktime
    ''' gives 未读 and any other value gives 已读.
    ''' </summary>
    Private Sub insert_row(ByVal msglist() As mdl_wxxcx_hy_para._msgcent_msglist)

        If IsNothing(msglist) Then
            Exit Sub
        End If

        DT = DGV.DataSource

        For i = 0 To msglist.GetUpperBound(0)
            Dim dr As DataRow = DT.NewRow
            dr("状态") = IIf(msglist(i).looktime = "", "未读", "已读")
            dr("会员卡号") = msglist(i).sendid
            dr("消息") = msglist(i).msgtype
            dr("消息时间") = msglist(i).sendtime
            dr("查看时间") = msglist(i).looktime
            dr("msgcontent1") = msglist(i).msgcontent1
            dr("msgcontent2") = msglist(i).msgcontent2
            dr("msgcontent3") = msglist(i).msgcontent3
            dr("djbh") = msglist(i).djbh
            dr("id") = msglist(i).id
            DT.Rows.Add(dr)
        Next


        ' Sorting the default view by message time, descending, is what keeps new rows at the top,
        ' and both load_data and load_lastnew depend on that order.
        DT.DefaultView.Sort = " 消息时间 desc"
        DGV.DataSource = DT
        re_set_state()

    End Sub

    ''' <summary>
    ''' Unread rows turn blue and read rows black. Any other status value keeps its current colour.
    ''' </summary>
    Private Sub re_set_state()
        For Each dgr As DataGridViewRow In DGV.Rows
            Select Case dgr.Cells("状态").Value
                Case "未读"
                    dgr.DefaultCellStyle.ForeColor = Color.Blue
                Case "已读"
                    dgr.DefaultCellStyle.ForeColor = Color.Black
            End Select
        Next
    End Sub


    Private Sub frmset_hyxcx_msgcent_list_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The first load uses no time bounds. Only after it finishes do the timers start doing
        ' work.
        load_data("", "")
        timer_enable_flag = True

    End Sub

    Private Sub btnhistory_Click(sender As Object, e As EventArgs) Handles btnhistory.Click

        HY_wxxcx.mdl_msgcent.window_msgcent_history_open("")

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        Dim FRMprndgv As frmprndgv
        FRMprndgv = New frmprndgv(DGV, Me.Name + "." + DGV.Name, "消息", "")

        If FRMprndgv Is Nothing OrElse FRMprndgv.IsDisposed Then Exit Sub

        FRMprndgv.ShowDialog()
        FRMprndgv.Dispose()

    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click

        Dim frmmenu As frmDgvMenu
        frmmenu = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        frmmenu.Left = MousePosition.X
        frmmenu.Top = MousePosition.Y

        frmmenu.ShowDialog()
        frmmenu.Dispose()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click

        ' Ignored during a load, because clearing the table mid-load would break the row counts.
        If loading_data_flag Then Exit Sub

        dgv_init()

        load_lastnew()

    End Sub


    Private Sub load_lastnew()

        Dim sendtime_start As String = ""
        Dim sendtime_end As String = ""

        ' With no rows the start time stays "", which loads without a lower bound.
        If DGV.Rows.Count = 0 Then

        Else
            ' The descending sort puts the newest message first. The first server message (id not
            ' -1) gives the start, so only newer messages are fetched. With an empty grid the
            ' start is "", as after BtnFind.
            For Each dgr As DataGridViewRow In DGV.Rows
                If Convert.ToString(dgr.Cells("id").Value) <> "-1" Then
                    sendtime_start = dgr.Cells("消息时间").Value.ToString
                    Exit For
                End If
            Next
        End If

        ' The end bound is always "" here.
        load_data(sendtime_start, sendtime_end)

    End Sub

    Private Sub btnread_simp_Click(sender As Object, e As EventArgs) Handles btnread_simp.Click
        If DGV.CurrentRow Is Nothing Then Exit Sub

        read_simp(DGV.CurrentRow.Index, False)

    End Sub

    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        If DGV.CurrentRow Is Nothing Then Exit Sub

        read_simp(DGV.CurrentRow.Index, False)

    End Sub

    ''' <summary>
    ''' Marks an unread row as read on the server by djbh and changes the grid only if that call
    ''' returns True. Unless only_set_looktime_flag is set, it then opens the message. Finally turns
    ''' the timers back on even after the early Exit Sub or an error.
    ''' </summary>
    Private Sub read_simp(rowindex As Integer, only_set_looktime_flag As Boolean)

        Try
            timer_enable_flag = False

            Dim djbh As String
            Dim msgtype As String
            Dim state As String

            ' A current row is required even though the row used is rowindex, so with no selection
            ' nothing is marked.
            If DGV.CurrentRow Is Nothing Then Exit Sub

            state = DGV.Rows(rowindex).Cells("状态").Value.ToString
            djbh = DGV.Rows(rowindex).Cells("djbh").Value.ToString
            msgtype = DGV.Rows(rowindex).Cells("消息").Value.ToString

            Select Case state
                Case "未读"

                    If HY_wxxcx.mdl_msgcent.msgcent_set_looktime(djbh) Then
                        DGV.Rows(rowindex).Cells("状态").Value = "已读"
                        re_set_state()
                    End If
                Case "已读"

            End Select

            ' The bulk "read all" action passes True, so it marks rows without opening each one.
            If Not only_set_looktime_flag Then proc_msg(DGV.Rows(rowindex))
        Catch ex As Exception
            MessageBox.Show("读取消息失败!" & vbCrLf & ex.Message)
        Finally
            timer_enable_flag = True
        End Try

    End Sub

    Private Sub btnread_all_Click(sender As Object, e As EventArgs) Handles btnread_all.Click

        ' Only No cancels. Any other answer marks every row.
        If MsgBox("您确认要将这些消息全部置为已读吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        For i = 0 To DGV.Rows.Count - 1

            read_simp(i, True)

        Next

        re_set_state()

    End Sub

    ''' <summary>
    ''' Order-related message types open the document named in msgcontent1, and chat rows open the
    ''' chat window for the sender. Other types do nothing.
    ''' </summary>
    Private Sub proc_msg(ByVal dr As DataGridViewRow)
        Dim djbh, msgcontent1, msgtype, sendid, state As String
        state = dr.Cells("状态").Value.ToString
        msgcontent1 = dr.Cells("msgcontent1").Value.ToString
        msgtype = dr.Cells("消息").Value.ToString
        sendid = dr.Cells("会员卡号").Value.ToString

        Select Case msgtype
            Case "订单申请取消", "订单申请退货", "订单已退货", "订单已取消", "订单已支付", "订单已发货", "订单可提货", "订单已收货", "申请拒绝", "提交新订单"
                mdl_wxxcx_hy_para.Look_dj(msgcontent1)

            Case "新客服消息"
                mdl_wxxcx_hy_para.window_talk_open(sendid)
        End Select

    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub


    Private Sub btnsend_msg_Click(sender As Object, e As EventArgs) Handles btnsend_msg.Click

        ' Sending a message needs the order "other operations" right.
        If Not OC_Check_Ygqx("微商城_订单_其它操作", True, "") Then Exit Sub


        Dim frmset_hyxcx_msgcent_send As frmset_hyxcx_msgcent_send
        frmset_hyxcx_msgcent_send = New frmset_hyxcx_msgcent_send(Nothing)
        If frmset_hyxcx_msgcent_send Is Nothing OrElse frmset_hyxcx_msgcent_send.IsDisposed Then
            Exit Sub
        End If

        frmset_hyxcx_msgcent_send.ShowDialog()
        frmset_hyxcx_msgcent_send.Dispose()

    End Sub

    Private Sub DGV_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp

        If e.Button = MouseButtons.Right Then
            ' Right-clicks go to the shared grid handler, and other buttons are ignored.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If

    End Sub

    Private Sub btnorder_list_Click(sender As Object, e As EventArgs) Handles btnorder_list.Click
        mdl_msgcent.window_order_list_open("")
    End Sub

    Private Sub btntalk_Click(sender As Object, e As EventArgs) Handles btntalk.Click
        Dim sendid As String = ""
        If DGV.CurrentRow Is Nothing Then

        Else
            ' Uses the selected row's card number, or "" when no row is selected.
            sendid = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("会员卡号").Value.ToString)
        End If

        HY_wxxcx.mdl_wxxcx_hy_para.window_talk_open(sendid)

    End Sub
End Class
