Option Compare Text

Imports Newtonsoft.Json.Linq
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.Class_ocean

Public Class frmset_hyxcx_chat
    Public Default_select_hykh As String = ""
    ''' <summary>
    ''' Busy flag used by load_khlist and disp_history_chat: each returns at once while it is set
    ''' and clears it in its Finally block, so a timer tick arriving during a fetch does nothing.
    ''' </summary>
    Dim GetInfoing_flag As Boolean = False
    Dim lookrecnum As Integer = 15

    ''' <summary>
    ''' One chat message as read from the server. creattime holds the record's sendtime field.
    ''' msgcontent holds converted text, or for images the local file path found by look_server_pic,
    ''' which is empty when none was found.
    ''' </summary>
    Structure _dispinfo
        Dim id As String
        Dim sendid As String
        Dim recid As String
        Dim msgtype As String
        Dim msgcontent As String
        Dim creattime As String
        Dim cpbh As String
    End Structure
    ''' <summary>
    ''' Buffer of the open conversation in on-screen order, from top to bottom. infoNum is its last
    ''' valid index, and -1 means empty, in which case the array is Nothing.
    ''' </summary>
    Private dispinfo() As _dispinfo = Nothing
    Private infoNum As Integer = -1
    ''' <summary>
    ''' Avatar images loaded into pickf and pickh when the form is shown.
    ''' </summary>
    Dim mylogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kf.png")
    Dim userlogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kh.png")
    Private default_id As Int64 = 100000000
    Dim last_page_flag As Boolean = True

    Dim HY As New Class_hy

    ''' <summary>
    ''' The form closes itself unless the user has the "系统设置" permission or, failing that, the
    ''' "微商城_客服" one. The refresh interval comes from nudauto in seconds, so a value of 5 gives 5000
    ''' ms.
    ''' </summary>
    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()

        '验证模块功能是否开放  检查权限
        If Not Mdl_相关函数_员工.OC_Check_Ygqx("系统设置", False, "") Then
            If Not Mdl_相关函数_员工.OC_Check_Ygqx("微商城_客服", True, "") Then
                Me.Close()
                Exit Sub
            End If
        End If

        'Add any initialization after the InitializeComponent() call.
        Timer1.Interval = nudauto.Value * 1000
        ' Polling runs only while auto-refresh is ticked. chkauto_CheckedChanged keeps this in
        ' step later.
        Timer1.Enabled = chkauto.Checked

    End Sub


    Private Sub chkauto_CheckedChanged(sender As Object, e As EventArgs) Handles chkauto.CheckedChanged
        Timer1.Enabled = chkauto.Checked
        ' The manual reload button is offered only when polling is off.
        btnreload.Visible = Not chkauto.Checked
    End Sub

    Private Sub nudauto_ValueChanged(sender As Object, e As EventArgs) Handles nudauto.ValueChanged
        Timer1.Interval = nudauto.Value * 1000
    End Sub

    ''' <summary>
    ''' Skips while the form is hidden or a fetch is running. Otherwise it refreshes the customer
    ''' list without rebuilding it, then asks for messages newer than the stored max_id of the open
    ''' member. With no member open, lbcur_hykh is empty, the cursor is 0, and the request goes out
    ''' with an empty recid.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Not Me.Visible Then Exit Sub
        If GetInfoing_flag Then Exit Sub

        '刷新会员列表中的有新消息的客户
        load_khlist(0)
        disp_history_chat("1", get_dgv_kh_max_id(lbcur_hykh.Text))
    End Sub

    ''' <summary>
    ''' Saves the interval both to the in-memory parameter and to the system table, so the next open
    ''' of the form restores it in frmtalk_Shown.
    ''' </summary>
    Private Sub frmset_hyxcx_chat_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_chat_auto_update = nudauto.Value
        Call mdl_读系统表.write_gsxx_simp_para("Hy_wxxcx_chat_auto_update", HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_chat_auto_update.ToString)
    End Sub

    Private Sub frmtalk_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        pickf.Load(mylogpic)
        pickh.Load(userlogpic)

        '载入客户列表
        load_khlist(1)
        ' Clearing the current member first is needed: select_hy_disp_talk returns early when
        ' asked for the member already shown.
        lbcur_hykh.Text = ""
        If Default_select_hykh <> "" Then
            Call select_hy_disp_talk(Default_select_hykh)
            Default_select_hykh = ""
        End If
        ' Setting the value raises nudauto_ValueChanged, which recalculates Timer1.Interval.
        nudauto.Value = HY_wxxcx.mdl_wxxcx_hy_para.Hy_wxxcx_chat_auto_update
    End Sub

    Private Sub me_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' The hotkeys fire only when the matching button is both visible and enabled, so they
        ' follow the same availability as a mouse click.
        Select Case e.KeyCode
            Case Keys.F2
                If btnselect_hy.Visible And btnselect_hy.Enabled Then
                    btnselect_hy_Click(Me, Nothing)
                End If
            Case Keys.F5
                If btnup.Visible And btnup.Enabled Then
                    btnup_Click(Me, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Builds the customer list from the 50 newest rows of the local table 微商城_聊天id in which SOFTID
    ''' is sender or receiver; the counterpart is whichever side is not SOFTID. With init_flag
    ''' False, the card numbers already bound seed arr_kh, so existing rows and their counts are
    ''' kept and only new counterparts are appended. Example: with SOFTID "A" and rows (A,K1),
    ''' (K1,A), (A,K2), the list gains K1 then K2.
    ''' </summary>
    Private Sub load_khlist(ByVal init_flag As Boolean)
        Dim dr_hy As OleDb.OleDbDataReader = Nothing

        Dim arr_kh() As String = Nothing
        Dim arr_kh_som As Integer = -1

        Try
            If GetInfoing_flag Then Exit Sub
            GetInfoing_flag = True

            Dim dt_khlist As New DataTable
            If init_flag Then
                dt_khlist.Columns.Add("会员卡号", GetType(String))
                dt_khlist.Columns.Add("姓名", GetType(String))
                dt_khlist.Columns.Add("新消息数", GetType(Integer))
                dt_khlist.Columns.Add("min_id", GetType(Integer))
                dt_khlist.Columns.Add("max_id", GetType(Integer))
            Else '清除原来的数据
                dt_khlist = DirectCast(DGVkhlist.DataSource, DataTable)
                arr_kh_som = -1
                For i As Integer = 0 To dt_khlist.Rows.Count - 1
                    arr_kh_som = arr_kh_som + 1
                    ReDim Preserve arr_kh(arr_kh_som)
                    arr_kh(arr_kh_som) = dt_khlist.Rows(i)("会员卡号").ToString
                Next
            End If

            '从本地消息记录表 先取出所有消息 按会员 分类客户列表
            Dim softid_sql As String = Replace(SOFTID, "'", "''")
            Dim sqlstr As String = "select top 50 sendid, recid from 微商城_聊天id where softid='" & softid_sql & "' and " _
                & " (sendid='" & softid_sql & "' or recid='" & softid_sql & "') order by id desc"
            Mdl_数据库相关.CNmain.RunSql(sqlstr, dr_hy)

            Dim kh_str As String = ""
            Dim kh_name As String = ""
            Do While dr_hy.Read
                kh_str = "" : kh_name = ""
                ' Option Compare Text makes this and every other string comparison in the file
                ' case-insensitive, including card-number matches.
                If dr_hy("recid") <> SOFTID Then
                    kh_str = dr_hy("recid")
                Else
                    kh_str = dr_hy("sendid")
                End If
                If kh_str = "" Then Continue Do
                ' When Check_arr_samp_strval reports the card number as already present in arr_kh,
                ' the row is skipped, so each counterpart appears once even though it shows up in
                ' many message rows.
                If Not Check_arr_samp_strval(arr_kh, kh_str) Then
                    arr_kh_som = arr_kh_som + 1
                    ReDim Preserve arr_kh(arr_kh_som)
                    arr_kh(arr_kh_som) = kh_str
                Else
                    Continue Do
                End If
                kh_name = HY.HY_Read_xm(kh_str)
                ' The Con_NotStr result from the name lookup is shown as a blank name.
                If kh_name = Con_NotStr Then
                    kh_name = ""
                End If
                Dim dr_kh As DataRow = dt_khlist.NewRow
                dr_kh("会员卡号") = kh_str
                dr_kh("姓名") = kh_name
                dr_kh("新消息数") = DBNull.Value
                dr_kh("min_id") = 0
                dr_kh("max_id") = 0
                dt_khlist.Rows.Add(dr_kh)
            Loop

            ' Clearing DataSource first forces the grid to rebind and regenerate its columns, even
            ' when dt_khlist is the same instance that was already bound.
            DGVkhlist.DataSource = Nothing
            DGVkhlist.DataSource = dt_khlist

            ' Cell styles must be applied after binding, because rebinding creates new grid rows.
            For Each row As DataGridViewRow In DGVkhlist.Rows
                row.Cells("新消息数").Style.ForeColor = Color.Red
                row.Cells("新消息数").Style.Font = New Font("宋体", 15, FontStyle.Bold)
            Next
            ' Needs the rebuilt rows in place, since it writes unread counts and cursors straight
            ' into the grid cells.
            kh_disp_no_proc_num()

            '重新选定客户
            For y As Integer = 0 To DGVkhlist.Rows.Count - 1
                If DGVkhlist.Rows(y).Cells("会员卡号").Value.ToString = lbcur_hykh.Text Then
                    DGVkhlist.Rows(y).Selected = True
                Else
                    DGVkhlist.Rows(y).Selected = False
                End If
            Next

            DGVkhlist.Columns("新消息数").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGVkhlist.Columns("新消息数").Width = 100

            ' min_id and max_id are hidden per-member paging cursors, read and written by the
            ' update_dgv_* and get_dgv_kh_* helpers.
            DGVkhlist.Columns("min_id").Visible = False
            DGVkhlist.Columns("max_id").Visible = False

        Catch ex As Exception
            MessageBox.Show("装入客户列表失败!" & vbCrLf & ex.Message)
        Finally
            ' Runs on every exit path, including the early Exit Sub and any error, so the reader
            ' is closed and the busy flag is cleared.
            If dr_hy IsNot Nothing Then dr_hy.Close()
            GetInfoing_flag = False
        End Try
    End Sub

    ''' <summary>
    ''' Appends a row for a member not yet listed, with no count and both cursors at 0. An empty
    ''' card number is ignored.
    ''' </summary>
    Private Sub dgvkhlist_add_row(ByVal hykh As String)
        If hykh = "" Then Exit Sub
        Dim dt_khlist As DataTable = DGVkhlist.DataSource
        Dim dr_kh As DataRow = dt_khlist.NewRow
        dr_kh("会员卡号") = hykh
        dr_kh("姓名") = HY.HY_Read_xm(hykh)
        dr_kh("新消息数") = DBNull.Value
        dr_kh("min_id") = 0
        dr_kh("max_id") = 0
        dt_khlist.Rows.Add(dr_kh)

        DGVkhlist.DataSource = dt_khlist
    End Sub

    ''' <summary>
    ''' Opens the clicked member's conversation and clears that row's unread badge locally; the
    ''' server is not told.
    ''' </summary>
    Private Sub DGVkhlist_Click(sender As Object, e As EventArgs) Handles DGVkhlist.Click
        If DGVkhlist.CurrentRow Is Nothing Then Exit Sub
        Dim hykh As String = DGVkhlist.CurrentRow.Cells("会员卡号").Value.ToString
        Call select_hy_disp_talk(hykh)
        DGVkhlist.CurrentRow.Cells("新消息数").Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Switches the chat pane to another member. It does nothing for Nothing, for an empty value,
    ''' or for the member already open. Otherwise it empties the buffer and panel, resets the
    ''' member's cursors to 0 (adding a row if needed), loads the first page, and highlights the
    ''' row.
    ''' </summary>
    Public Sub select_hy_disp_talk(ByVal hykh As String)
        If IsNothing(hykh) Then Exit Sub
        If hykh = "" Then Exit Sub
        If lbcur_hykh.Text = hykh Then Exit Sub

        dispinfo = Nothing : infoNum = -1
        lbcur_hykh.Text = hykh
        ' Disposing a child removes it from pantalk.Controls, so the count drops on each pass and
        ' the loop ends.
        Do While pantalk.Controls.Count > 0
            pantalk.Controls(0).Dispose()
        Loop

        update_dgv_max_min_id_init(hykh)

        ' With the buffer empty, the "-1" branch in disp_history_chat has nothing to merge and
        ' just keeps the returned page. True makes an empty result show a message.
        disp_history_chat("-1", 0, True)

        For Each row As DataGridViewRow In DGVkhlist.Rows
            If row.Cells("会员卡号").Value.ToString = hykh Then
                row.Selected = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks the server for unread counts. If the call fails, every badge and cursor is cleared. If
    ''' it returns zero records, every badge is cleared, but the open member keeps its cursors so
    ''' its paging survives. Otherwise each returned sendid that matches a row gets its count, and
    ''' rows not returned keep their previous value.
    ''' </summary>
    Private Sub kh_disp_no_proc_num()
        '查找客户 会员没有查看的记录数
        Dim jo_sdat As New JObject
        jo_sdat.Add("opertype", "talk_get_nolook_recnum")
        jo_sdat.Add("softid", SOFTID)
        jo_sdat.Add("sendid", SOFTID)
        jo_sdat.Add("recid", "")

        Dim post_str As String = jo_sdat.ToString
        Dim retjson As String = HY_wxxcx.mdl_wxxcx_hy_para.post_wsc(post_str)
        Dim retData As LitJson.JsonData = LitJson.JsonMapper.ToObject(retjson)
        ' A retval of "0" is the only reply treated as success.
        If retData("retval") <> "0" Then '返回失败
            For Each row As DataGridViewRow In DGVkhlist.Rows
                row.Cells("新消息数").Value = DBNull.Value
                row.Cells("max_id").Value = 0
                row.Cells("min_id").Value = 0
            Next
            Exit Sub
        End If

        Dim retrecnum As String = retData("retrecnum")
        Dim recnum As Integer = retrecnum
        If recnum = 0 Then '返回没有数据
            For Each row As DataGridViewRow In DGVkhlist.Rows
                row.Cells("新消息数").Value = DBNull.Value
                If row.Cells("会员卡号").Value.ToString <> lbcur_hykh.Text Then
                    row.Cells("max_id").Value = 0
                    row.Cells("min_id").Value = 0
                End If
            Next
            Exit Sub
        End If

        Dim datalist As LitJson.JsonData = retData("datalist")
        ' Records whose sendid matches no row in the grid are ignored.
        For i As Integer = 0 To recnum - 1
            Dim jo_record As LitJson.JsonData = datalist(i)
            Dim dat_hykh As String = jo_record("sendid")
            retrecnum = jo_record("no_look_recnum")
            Dim no_look_recnum As String = CInt(retrecnum)
            For Each row As DataGridViewRow In DGVkhlist.Rows
                If row.Cells("会员卡号").Value.ToString = dat_hykh Then
                    row.Cells("新消息数").Value = no_look_recnum
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Keeps the smallest message id seen for the member, where 0 means unset. Example: a stored 0
    ''' with a new 120 gives 120; then a new 80 gives 80; then a new 150 leaves 80. If the member
    ''' has no row, one is added and the loop repeats, finding that row on the next pass.
    ''' </summary>
    Private Sub update_dgv_min_id(ByVal hykh As String, ByVal new_min_id As Integer)
        If hykh = "" Then Exit Sub
        Dim add_flag As Boolean = False

        Do
            For Each row As DataGridViewRow In DGVkhlist.Rows
                If row.Cells("会员卡号").Value.ToString = hykh Then
                    If row.Cells("min_id").Value = 0 Then
                        row.Cells("min_id").Value = new_min_id
                    ElseIf new_min_id < row.Cells("min_id").Value Then
                        row.Cells("min_id").Value = new_min_id
                    End If
                    Exit Do
                End If
            Next
            If Not add_flag Then
                dgvkhlist_add_row(hykh)
            Else
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Keeps the largest message id seen. Since unset is 0, any positive id replaces it. Example: a
    ''' stored 120 with a new 150 gives 150, while a new 100 leaves 120. A missing row is added,
    ''' then found on the next pass.
    ''' </summary>
    Private Sub update_dgv_max_id(ByVal hykh As String, ByVal new_max_id As Integer)
        If hykh = "" Then Exit Sub
        Dim add_flag As Boolean = False
        Do
            For Each row As DataGridViewRow In DGVkhlist.Rows
                If row.Cells("会员卡号").Value.ToString = hykh Then
                    If new_max_id > row.Cells("max_id").Value Then
                        row.Cells("max_id").Value = new_max_id
                    End If
                    Exit Do
                End If
            Next
            If Not add_flag Then
                dgvkhlist_add_row(hykh)
            Else
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Resets both cursors of the member to 0 when its conversation is opened, adding the row first
    ''' if it is absent.
    ''' </summary>
    Private Sub update_dgv_max_min_id_init(ByVal hykh As String)
        If hykh = "" Then Exit Sub
        Dim add_flag As Boolean = False
        Do
            For Each row As DataGridViewRow In DGVkhlist.Rows
                If row.Cells("会员卡号").Value.ToString = hykh Then
                    add_flag = True
                    row.Cells("max_id").Value = 0
                    row.Cells("min_id").Value = 0
                    Exit Do
                End If
            Next
            If Not add_flag Then
                dgvkhlist_add_row(hykh)
            Else
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Returns the oldest-loaded cursor used by btnup_Click. For an unknown member it adds a row
    ''' and returns 0.
    ''' </summary>
    Private Function get_dgv_kh_min_id(ByVal hykh As String) As Integer
        If hykh = "" Then Return 0
        For Each row As DataGridViewRow In DGVkhlist.Rows
            If row.Cells("会员卡号").Value.ToString = hykh Then
                Return row.Cells("min_id").Value
            End If
        Next
        dgvkhlist_add_row(hykh)
        Return 0
    End Function

    ''' <summary>
    ''' Returns the newest-loaded cursor used by polling and after sending. For an unknown member it
    ''' adds a row and returns 0.
    ''' </summary>
    Private Function get_dgv_kh_max_id(ByVal hykh As String) As Integer
        If hykh = "" Then Return 0
        For Each row As DataGridViewRow In DGVkhlist.Rows
            If row.Cells("会员卡号").Value.ToString = hykh Then
                Return row.Cells("max_id").Value
            End If
        Next
        dgvkhlist_add_row(hykh)
        Return 0
    End Function

    ''' <summary>
    ''' Fetches one page for lbcur_hykh around curr_id. updown "-1" asks for older records, used
    ''' when opening a member and by btnup; "1" asks for newer ones. It widens the member's cursors
    ''' from the reply's min_id and max_id, converts each record, merges the page into dispinfo, and
    ''' redraws everything. A Nothing reply or a nonzero retval ends it silently.
    ''' </summary>
    Private Sub disp_history_chat(ByVal updown As String, ByVal curr_id As Integer, Optional ByVal disp_prompt_flag As Boolean = False)
        Try
            If GetInfoing_flag Then Exit Sub
            GetInfoing_flag = True

            Dim jo_sdat As New JObject
            jo_sdat.Add("opertype", "talk_get_reclist")
            jo_sdat.Add("softid", SOFTID)
            jo_sdat.Add("sendid", SOFTID)
            jo_sdat.Add("recid", lbcur_hykh.Text)
            jo_sdat.Add("curr_id", curr_id.ToString)
            jo_sdat.Add("updown", updown)
            Dim post_str As String = jo_sdat.ToString

            Dim retjson As String = HY_wxxcx.mdl_wxxcx_hy_para.post_wsc(post_str)
            If IsNothing(retjson) Then Exit Sub
            Dim retData As LitJson.JsonData = LitJson.JsonMapper.ToObject(retjson)
            If retData("retval") <> "0" Then Exit Sub

            Dim retrecnum As String = retData("retrecnum")
            ' The string converts implicitly. Text that is not a number raises an error, which
            ' passes to the caller because this Try has no Catch.
            Dim recnum As Integer = retrecnum
            If recnum = 0 Then
                If disp_prompt_flag Then MessageBox.Show("没有消息记录!")
                Exit Sub
            End If

            Dim new_min_id As Integer = 0
            Dim new_max_id As Integer = 0
            Dim retstr As String = retData("min_id")
            new_min_id = OC_DbFiledVal_Ret_IntegetVal(retstr)
            retstr = retData("max_id")
            new_max_id = OC_DbFiledVal_Ret_IntegetVal(retstr)
            update_dgv_min_id(lbcur_hykh.Text, new_min_id)
            update_dgv_max_id(lbcur_hykh.Text, new_max_id)

            Dim datalist As LitJson.JsonData = retData("datalist")
            Dim lb_disp_info() As _dispinfo = Nothing
            Dim objnum As Integer = -1
            ' Sized to the page. objnum tracks the last index so the older-page merge can grow the
            ' array past it.
            ReDim lb_disp_info(recnum - 1)
            objnum = recnum - 1
            For i As Integer = 0 To recnum - 1
                Dim jo_record As LitJson.JsonData = datalist(i)
                Dim dat_id As String = jo_record("id")
                Dim dat_sendid As String = jo_record("sendid")
                Dim dat_recid As String = jo_record("recid")
                Dim dat_msgtype As String = jo_record("msgtype")
                Dim dat_msgcontent As String = jo_record("msgcontent")
                Dim dat_sendtime As String = jo_record("sendtime")
                Dim dat_djbh As String = jo_record("djbh")
                Dim dat_cpbh As String = jo_record("cpbh")

                lb_disp_info(i).cpbh = dat_cpbh
                lb_disp_info(i).id = dat_id
                lb_disp_info(i).sendid = dat_sendid
                lb_disp_info(i).recid = dat_recid
                lb_disp_info(i).msgtype = dat_msgtype
                lb_disp_info(i).creattime = dat_sendtime
                ' For images the content is a server file name. Only the local path is kept, so
                ' the decoded image is disposed at once. An empty path later makes AddImage skip
                ' the record.
                If dat_msgtype = "img" Then '处理图片
                    Dim ret_img As Image = Nothing
                    Dim ret_local_picfn As String = ""
                    Call look_server_pic(dat_msgcontent, ret_img, ret_local_picfn)
                    If ret_img IsNot Nothing Then ret_img.Dispose()
                    dat_msgcontent = ret_local_picfn
                Else
                    ' Incoming text goes through OC_Str_Rules_BZ_to_char; outgoing text goes
                    ' through OC_Str_Rules_BZ_to_zy in btnsendtext_Click.
                    dat_msgcontent = OC_Str_Rules_BZ_to_char(dat_msgcontent)
                End If
                lb_disp_info(i).msgcontent = dat_msgcontent
            Next

            ' An older page goes above the current buffer. Example: a buffer of 3 (infoNum 2) and
            ' a page of 2 gives an array of 5 with the page first, and infoNum becomes 4. A newer
            ' page is appended. When infoNum is -1, the loops run zero times, so the Nothing
            ' buffer is never indexed.
            If updown = "-1" Then '查看更多时 记录重新显示
                For i As Integer = 0 To infoNum
                    objnum = objnum + 1
                    ReDim Preserve lb_disp_info(objnum)
                    lb_disp_info(objnum) = dispinfo(i)
                Next
                dispinfo = lb_disp_info
                infoNum = objnum
            Else '正常显示
                For i As Integer = 0 To lb_disp_info.GetUpperBound(0)
                    infoNum = infoNum + 1
                    ReDim Preserve dispinfo(infoNum)
                    dispinfo(infoNum) = lb_disp_info(i)
                Next
            End If

            disp_info()
        Finally
            GetInfoing_flag = False
            ' Returns focus to the input box after every fetch, successful or not.
            If txtinput.Visible And txtinput.Enabled Then txtinput.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the panel from the whole buffer. Each control is docked Top and brought to the
    ''' front, so it docks below the ones added before it, and the buffer shows top to bottom.
    ''' </summary>
    Private Sub disp_info()
        Do While pantalk.Controls.Count > 0
            pantalk.Controls(0).Dispose()
        Loop
        For i As Integer = 0 To infoNum
            Select Case dispinfo(i).msgtype
                Case "text"
                    AddText(dispinfo(i).sendid, dispinfo(i).msgcontent, dispinfo(i).cpbh, dispinfo(i).creattime)
                Case "img"
                    AddImage(dispinfo(i).sendid, dispinfo(i).msgcontent, dispinfo(i).creattime)
            End Select
        Next
        ' AutoScrollPosition reads as zero or negative, so this Y is at least the panel height and
        ' the panel scrolls as far down as it can. Example: height 400 at scroll -300 asks for
        ' 700, which is clamped to the bottom.
        Dim disnewpos As New Point(0, pantalk.Height - pantalk.AutoScrollPosition.Y)
        pantalk.AutoScrollPosition = disnewpos
    End Sub

    ''' <summary>
    ''' Own messages (sendid equal to SOFTID) sit on the right and others on the left. The creattime
    ''' string converts implicitly to Date; a failure there, or a missing file, shows nothing, and
    ''' errors here are shown in a message box.
    ''' </summary>
    Private Sub AddImage(ByVal sendid As String, ByVal sendimg As String, ByVal senddatetime As Date)
        Try
            If Not System.IO.File.Exists(sendimg) Then
                Exit Sub
            End If

            Dim lrstr As String = "left"
            If sendid = SOFTID Then
                lrstr = "right"
            Else
                lrstr = "left"
            End If
            '生成uc_talk_image 添加到 pantalk 中
            Dim uctalkimage As New uc_talk_image
            uctalkimage.init(lrstr, sendimg, senddatetime.ToString(OC_format_DateTime))

            pantalk.Controls.Add(uctalkimage)
            uctalkimage.Dock = DockStyle.Top
            uctalkimage.BringToFront()
        Catch ex As Exception
            MessageBox.Show("显示图片失败!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same left/right rule as AddImage. The string-to-Date conversion happens at the
    ''' call, and this method has no Catch.
    ''' </summary>
    Private Sub AddText(ByVal sendid As String, ByVal sendtext As String, ByVal cpbh As String, ByVal senddatetime As Date)
        Dim lrstr As String = "left"
        If sendid = SOFTID Then
            lrstr = "right"
        Else
            lrstr = "left"
        End If
        '生成uc_talk_text() 添加到 pantalk 中
        If cpbh <> "" Then
            Dim uctalksp As New uc_talk_sp
            uctalksp.init(lrstr, cpbh, senddatetime.ToString(OC_format_DateTime))

            pantalk.Controls.Add(uctalksp)
            uctalksp.Dock = DockStyle.Top
            uctalksp.BringToFront()

        Else
            Dim uctalktext As New uc_talk_text
            uctalktext.init(lrstr, sendtext, senddatetime.ToString(OC_format_DateTime))

            pantalk.Controls.Add(uctalktext)
            uctalktext.Dock = DockStyle.Top
            uctalktext.BringToFront()
        End If
    End Sub

    Private Sub lb_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        MessageBox.Show("点击我了")
    End Sub

    ''' <summary>
    ''' Finds a local copy of a server image. For an http name, only the part after the last '/' is
    ''' used as the cache file name: for "ab/cd.jpg", InStrRev gives 3, and Substring(3, 6) yields
    ''' "cd.jpg". If the file is not under LOA_Str_IMGlist_Down_local_save_path, it is downloaded
    ''' with UC_imglist_save.file_down.
    ''' </summary>
    Private Function look_server_pic(ByVal server_pic_fn As String, ByRef ret_img As Image, ByRef ret_local_picfn As String) As Boolean
        Try
            ret_local_picfn = ""
            ret_img = Nothing
            If server_pic_fn = "" Then
                Return False
            End If
            Dim local_picfn As String
            Dim cpcsfn As String = ""
            ' Names shorter than four characters make Substring throw, and the Catch returns False
            ' with an empty path.
            If server_pic_fn.Substring(0, 4).ToUpper = "http".ToUpper Then
                Dim kfcsfn As Integer = InStrRev(server_pic_fn, "/")
                If kfcsfn > 0 Then
                    cpcsfn = server_pic_fn.Substring(kfcsfn, server_pic_fn.ToString.Length - kfcsfn)
                Else
                    cpcsfn = server_pic_fn
                End If
            Else
                cpcsfn = server_pic_fn
            End If
            local_picfn = http_fileupload.mdl_http_fileupload.LOA_Str_IMGlist_Down_local_save_path & cpcsfn
            If Not System.IO.File.Exists(local_picfn) Then '文件不存在 去服务器下载
                ret_local_picfn = UC_imglist_save.file_down(server_pic_fn)
            Else
                ret_local_picfn = local_picfn
            End If

            ' Reads the local path through WebRequest, then copies the decoded image into a new
            ' Bitmap so it stays valid after the stream is closed. If this throws, False is
            ' returned but ret_local_picfn keeps the path, which is all disp_history_chat uses.
            Using picresp As System.Net.WebResponse = System.Net.WebRequest.Create(ret_local_picfn).GetResponse
                Using picstream As System.IO.Stream = picresp.GetResponseStream
                    Using tmpimg As Image = Image.FromStream(picstream)
                        ret_img = New Bitmap(tmpimg)
                    End Using
                End Using
            End Using
            If ret_local_picfn = "" Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Redraws the image into 32-bit ARGB and sets every pixel's alpha to 200, keeping its RGB
    ''' values.
    ''' </summary>
    Private Function ChangeAlpha(ByVal image As Image) As Image

        Dim bm As New Bitmap(image)
        Dim newbm As New Bitmap(bm.Width, bm.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim theGraphics As Graphics = Graphics.FromImage(newbm)
        theGraphics.DrawImage(bm, 0, 0)

        For y = 0 To bm.Height - 1
            For x = 0 To bm.Width - 1
                Dim sc As Color = bm.GetPixel(x, y)
                newbm.SetPixel(x, y, Color.FromArgb(200, sc.R, sc.G, sc.B))
            Next
        Next

        Return newbm.Clone()
    End Function

    Private Sub btnup_Click(sender As Object, e As EventArgs) Handles btnup.Click
        ' Asks for the page before the oldest loaded id and prompts when there is nothing more.
        disp_history_chat("-1", get_dgv_kh_min_id(lbcur_hykh.Text), True)
    End Sub

    Private Function check_send() As Boolean
        If lbcur_hykh.Text = "" Then
            MessageBox.Show("请先点击左边的客户!")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Posts the text as a new record. On success it pulls records newer than max_id, so the sent
    ''' message appears from the server's copy rather than being drawn locally. The input is cleared
    ''' only on success.
    ''' </summary>
    Private Sub btnsendtext_Click(sender As Object, e As EventArgs) Handles btnsendtext.Click
        If txtinput.Text = "" Then Exit Sub
        If Not check_send() Then Exit Sub

        Dim djbh As String = creat_djbh()

        Dim msgbz As String = OC_Str_Rules_BZ_to_zy(txtinput.Text)

        Dim jo_sdat As New JObject
        jo_sdat.Add("opertype", "talk_newadd_rec")
        jo_sdat.Add("softid", SOFTID)
        jo_sdat.Add("sendid", SOFTID)
        jo_sdat.Add("recid", lbcur_hykh.Text)
        jo_sdat.Add("msgtype", "text")
        jo_sdat.Add("msgcontent", msgbz)
        jo_sdat.Add("djbh", djbh)
        Dim post_str As String = jo_sdat.ToString
        Dim retjson As String = HY_wxxcx.mdl_wxxcx_hy_para.post_wsc(post_str)
        Dim retData As LitJson.JsonData = LitJson.JsonMapper.ToObject(retjson)

        If retData("retval") <> "0" Then '返回失败
            MsgBox("消息发送失败!")
        Else
            Call disp_history_chat("1", get_dgv_kh_max_id(lbcur_hykh.Text))
            txtinput.Text = ""
            txtinput.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds the record key from SOFTID and the time to the second, followed by the millisecond
    ''' without padding: 42 ms appends "42", not "042".
    ''' </summary>
    Private Function creat_djbh() As String
        Dim djbh As String = ""
        djbh = SOFTID & "-talk-" & Now.ToString("yyyyMMdd-HHmmss") & Now.Millisecond
        Return djbh
    End Function

    ''' <summary>
    ''' The dialog result picks the source: 2 cancels, 1 pastes, 3 copies a file, 6 adds a file, and
    ''' any other value stops. One image is saved under djbh, and the post carries that djbh with an
    ''' empty msgcontent.
    ''' </summary>
    Private Sub btnsendimage_Click(sender As Object, e As EventArgs) Handles btnsendimage.Click
        If Not check_send() Then Exit Sub

        Dim djbh As String = creat_djbh()
        Dim frm As New frmset_hyxcx_chat_send_img
        Dim ret As Integer
        ret = frm.ShowDialog()

        If ret = 2 Then Exit Sub '取消本次对话框

        UC_imglist_save.init(djbh, "")
        UC_imglist_save.Max_pic_num = 1
        Select Case ret
            Case 1 '截图 粘贴
                UC_imglist_save.add_pasteimg()
            Case 3
                UC_imglist_save.add_copyfile()
            Case 6 '文件
                UC_imglist_save.Add()
            Case Else
                Exit Sub
        End Select
        UC_imglist_save.save(djbh, djbh)

        Dim jo_sdat As New JObject
        jo_sdat.Add("opertype", "talk_newadd_rec")
        jo_sdat.Add("softid", SOFTID)
        jo_sdat.Add("sendid", SOFTID)
        jo_sdat.Add("recid", lbcur_hykh.Text)
        jo_sdat.Add("msgtype", "img")
        jo_sdat.Add("msgcontent", "")
        jo_sdat.Add("djbh", djbh)
        Dim post_str As String = jo_sdat.ToString
        Dim retjson As String = HY_wxxcx.mdl_wxxcx_hy_para.post_wsc(post_str)
        Dim retData As LitJson.JsonData = LitJson.JsonMapper.ToObject(retjson)

        If retData("retval") <> "0" Then '返回失败
            MsgBox("消息发送失败!")
        Else
            Call disp_history_chat("1", get_dgv_kh_max_id(lbcur_hykh.Text))
        End If
    End Sub

    Private Sub txtinput_GotFocus(sender As Object, e As EventArgs) Handles txtinput.GotFocus
        sender.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtinput_LostFocus(sender As Object, e As EventArgs) Handles txtinput.LostFocus
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Each Enter press sends the current text, using the same checks as the button.
    ''' </summary>
    Private Sub txtinput_KeyDown(sender As Object, e As KeyEventArgs) Handles txtinput.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnsendtext_Click(Me, Nothing)
        End If
    End Sub

    Private Sub btnselect_hy_Click(sender As Object, e As EventArgs) Handles btnselect_hy.Click
        ' An empty result means no member was picked.
        Dim kh_str As String = HY.Get_Simp_Hykh("", "")
        If kh_str = "" Then Exit Sub
        Call select_hy_disp_talk(kh_str)
    End Sub

    Private Sub btnlook_order_Click(sender As Object, e As EventArgs) Handles btnlook_order.Click
        ' Uses the grid's current row, which can differ from the member open in lbcur_hykh.
        If IsNothing(DGVkhlist.CurrentRow) Then
            MessageBox.Show("请先选择一个客户!")
            Exit Sub
        End If

        Dim hykh As String = DGVkhlist.CurrentRow.Cells("会员卡号").Value.ToString
        Call HY_wxxcx.mdl_msgcent.window_order_list_open(hykh)
    End Sub

    ''' <summary>
    ''' Adds a sample bubble straight to pantalk without touching dispinfo, so the next disp_info
    ''' call removes it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ucit As New uc_talk_text
        ucit.init("left", "测试文本downl", Now.ToString(OC_format_DateTime))

        pantalk.Controls.Add(ucit)
        ucit.Dock = DockStyle.Top
        ucit.BringToFront()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim ucit As New uc_talk_text
        ucit.init("right", "测试文本upr", Now.ToString(OC_format_DateTime))

        pantalk.Controls.Add(ucit)
        ucit.Dock = DockStyle.Top
        ' SendToBack makes this control dock first, placing it at the top of the panel.
        ucit.SendToBack()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim ucii As New uc_talk_image
        ucii.init("left", mylogpic, Now.ToString(OC_format_DateTime))

        pantalk.Controls.Add(ucii)
        ucii.Dock = DockStyle.Top
        ucii.BringToFront()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim ucit As New uc_talk_image
        ucit.init("right", "d:\lcj_goods_dd0ef6104d6a46d58fc6967753700dd4.jpg", Now.ToString(OC_format_DateTime))

        pantalk.Controls.Add(ucit)
        ucit.Dock = DockStyle.Top
        ucit.SendToBack()
    End Sub

    ''' <summary>
    ''' Whenever the panel repaints, it takes focus unless the input box has it.
    ''' </summary>
    Private Sub pantalk_Paint(sender As Object, e As PaintEventArgs) Handles pantalk.Paint
        If Not txtinput.Focused Then pantalk.Focus()
    End Sub

    Private Sub Buttonspend_Click(sender As Object, e As EventArgs) Handles Buttonspend.Click
        Dim ucit As New uc_talk_sp
        ucit.init("left", "62", Now.ToString(OC_format_DateTime))

        pantalk.Controls.Add(ucit)
        ucit.Dock = DockStyle.Top
        ucit.BringToFront()
    End Sub

    Private Sub Buttonspup_Click(sender As Object, e As EventArgs) Handles Buttonspup.Click
        Dim ucit As New uc_talk_sp
        ucit.init("right", "62", Now.ToString(OC_format_DateTime))

        pantalk.Controls.Add(ucit)
        ucit.Dock = DockStyle.Top
        ucit.BringToFront()
    End Sub

    Private Sub btnreload_Click(sender As Object, e As EventArgs) Handles btnreload.Click
        ' Goes through the same hidden and busy checks as a timer tick.
        Timer1_Tick(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Lets the user pick one product in frmDoc_Find and sends it as the text "linkcpbh=" followed
    ''' by the first selected number, through the normal text-send path.
    ''' </summary>
    Private Sub btnsendsp_Click(sender As Object, e As EventArgs) Handles btnsendsp.Click
        Try
            Dim win As New frmDoc_Find

            If win Is Nothing OrElse win.IsDisposed Then
                Return
            End If

            win.Set_Window_Work_State("单选")
            win.PanTv.Visible = True

            win.WindowState = FormWindowState.Normal

            If win.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim select_cpbh As Int64 = win.Select_SP_2(0)
                txtinput.Text = "linkcpbh=" & select_cpbh.ToString
                btnsendtext_Click(Me, Nothing)
            End If

            win.Dispose()

        Catch ex As Exception
            MessageBox.Show("消息发送失败!" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
