' Wraps a remote shop service and opens its related windows. Each service call builds a JSON
' request carrying an "opertype" and Class_ocean.SOFTID, sends it through post_wsc and parses the
' reply with LitJson, treating a "retval" of "0" as success (wsc_state_ret reads retval as a state
' instead). Failures mostly surface as message boxes plus a Nothing or False return. The window
' helpers check check_wsc_allow_use first, then either bring an already open form forward or
' create a new one. Option Compare Text makes the string comparisons here, such as retval and hykh
' checks, case-insensitive.
Option Compare Text

Imports Newtonsoft.Json.Linq
Imports LitJson
Imports WindowsApplication1.MyProg

Namespace HY_wxxcx
Module mdl_msgcent

    ''' <summary>
    ''' Fetches messages filtered by receiver, look state and a send-time range. The array length
    ''' equals the server's retrecnum, and Nothing is returned both when the server reports failure
    ''' and when it reports zero rows, so callers must test for Nothing before indexing.
    ''' </summary>
    Public Function msgcent_get_no_look_list(ByVal sendtime_start As String, ByVal sendtime_end As String, ByVal recid As String, ByVal lookstate As String, ByRef retrecnum As Integer) As _msgcent_msglist()
        Try

            ' Reset first so that a server-side failure reports a count of zero through the ByRef
            ' argument.
            retrecnum = 0
            Dim jo = New JObject
            jo.Add("opertype", "msgcent_get_list")
            jo.Add("softid", Class_ocean.SOFTID)
            jo.Add("recid", recid)
            jo.Add("lookstate", lookstate)
            jo.Add("sendtime_start", sendtime_start)
            jo.Add("sendtime_end", sendtime_end)
            jo.Add("add_talk_row", "0")

            Dim retstr = post_wsc(jo.ToString)
            Dim jd_work = JsonMapper.ToObject(retstr)

            If jd_work("retval") <> "0" Then
                Return Nothing
            Else
                Dim val As String = jd_work("retrecnum")
                ' The count comes from the reply's retrecnum, not from datalist's length. For
                ' example, "3" sizes the array to indices 0..2 and the loop reads datalist(0)
                ' through datalist(2).
                retrecnum = CInt(val)
                If retrecnum = 0 Then
                    Return Nothing
                Else
                    Dim tradebj(retrecnum - 1) As _msgcent_msglist
                    Dim jd As JsonData = jd_work("datalist")
                    For i = 0 To retrecnum - 1
                        Dim jd_row = jd(i)
                        ' Each field goes through the OC_DbFiledVal_Ret_* converters: id as a long
                        ' value, the rest as strings.
                        tradebj(i).id = OC_DbFiledVal_Ret_LongVal(jd_row("id").ToString)
                        tradebj(i).djbh = OC_DbFiledVal_Ret_StrVal(jd_row("djbh").ToString)
                        tradebj(i).msgtype = OC_DbFiledVal_Ret_StrVal(jd_row("msgtype").ToString)
                        tradebj(i).sendtime = OC_DbFiledVal_Ret_StrVal(jd_row("sendtime").ToString)
                        tradebj(i).sendid = OC_DbFiledVal_Ret_StrVal(jd_row("sendid").ToString)
                        tradebj(i).recid = OC_DbFiledVal_Ret_StrVal(jd_row("recid").ToString)
                        tradebj(i).msgcontent1 = OC_DbFiledVal_Ret_StrVal(jd_row("msgcontent1").ToString)
                        tradebj(i).msgcontent2 = OC_DbFiledVal_Ret_StrVal(jd_row("msgcontent2").ToString)
                        tradebj(i).msgcontent3 = OC_DbFiledVal_Ret_StrVal(jd_row("msgcontent3").ToString)
                        tradebj(i).looktime = OC_DbFiledVal_Ret_StrVal(jd_row("looktime").ToString)
                    Next
                    Return tradebj
                End If
            End If

        Catch ex As Exception
            ' An exception gives the same Nothing as an empty result, so only the message box
            ' tells the two apart. retrecnum may already hold the server's count at this point.
            MessageBox.Show("装入未读消息失败!" & vbCrLf & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Marks the message identified by djbh as looked at. Returns True only when retval is "0", and
    ''' the rest of the reply is ignored.
    ''' </summary>
    Public Function msgcent_set_looktime(ByVal djbh As String) As Boolean
        Try
            Dim jo = New JObject
            jo.Add("opertype", "msgcent_set_looktime")
            jo.Add("softid", Class_ocean.SOFTID)
            jo.Add("djbh", djbh)


            Dim retstr = post_wsc(jo.ToString)
            Dim jd_work = JsonMapper.ToObject(retstr)

            If jd_work("retval") <> "0" Then
                Return False
            End If


            Return True

        Catch ex As Exception
            MessageBox.Show("置消息为已读状态失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' sendid is set to this installation's SOFTID, so every message sent here comes from the local
    ''' software id. When the server refuses, its own errmsg is shown.
    ''' </summary>
    Public Function msgcent_send(ByVal msgtype As String, ByVal recid As String, ByVal msgcontent1 As String, _
                         ByVal msgcontent2 As String, ByVal msgcontent3 As String) As Boolean
        Try
            Dim jo = New JObject
            jo.Add("opertype", "msgcent_newadd_rec")
            jo.Add("softid", Class_ocean.SOFTID)

            jo.Add("msgtype", msgtype)
            jo.Add("sendid", Class_ocean.SOFTID)
            jo.Add("recid", recid)
            jo.Add("msgcontent1", msgcontent1)
            jo.Add("msgcontent2", msgcontent2)
            jo.Add("msgcontent3", msgcontent3)

            Dim retstr = post_wsc(jo.ToString)

            Dim jd_work = JsonMapper.ToObject(retstr)

            If jd_work("retval") <> "0" Then
                Dim errmsg As String = jd_work("errmsg")
                MessageBox.Show(errmsg)
                Return False
            End If
            Return True

        Catch ex As Exception
            MessageBox.Show("消息中心--发送消息--" & msgtype & ":失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Two steps in order. First the server is asked to issue the voucher (djj_ljhd_lj, multiple
    ''' issues allowed), and only after that succeeds is a notification message sent to the member.
    ''' jje appears only in that message text.
    ''' </summary>
    Public Function msgcent_hy_send_djj(ByVal hykh As String, ByVal ljhdmc As String, _
                             ByVal jmc As String, ByVal jje As String, ByRef errmsg As String) As Boolean
        Try
            ' Cleared up front so that a True return always comes with an empty errmsg.
            errmsg = ""
            Dim jo = New JObject
            jo.Add("opertype", "djj_ljhd_lj")
            jo.Add("softid", Class_ocean.SOFTID)
            jo.Add("hykh", hykh)
            jo.Add("ljhdmc", ljhdmc)
            jo.Add("allowmultlj", "1")

            Dim retstr = post_wsc(jo.ToString)

            Dim jd_work = JsonMapper.ToObject(retstr)

            ' A server refusal fills errmsg without a message box, unlike the exception path
            ' below, which does both.
            If jd_work("retval") <> "0" Then
                errmsg = jd_work("errmsg")
                Return False
            End If

            ' The result of msgcent_send is not checked, so a failed notification still returns
            ' True here; msgcent_send shows its own error box.
            msgcent_send("赠券", hykh, "赠券", "商家赠送面值：" & jje & "元的代金券", "")

            Return True
        Catch ex As Exception
            errmsg = ex.Message
            MessageBox.Show("会员发送代金券 失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' If an open instance is found, it is maximized and focused. Any exception while doing that
    ''' falls through to creating a fresh form.
    ''' </summary>
    Public Sub window_sd_list_open()
        If check_wsc_allow_use() = False Then
            Exit Sub
        End If
        Dim tmp = Check_WinForm_Open("frmset_hyxcx_sd_list")
        If Not IsNothing(tmp) Then
            Try
                CType(tmp, frmset_hyxcx_sd_list).WindowState = FormWindowState.Maximized
                CType(tmp, frmset_hyxcx_sd_list).TopLevel = True
                CType(tmp, frmset_hyxcx_sd_list).Visible = True
                CType(tmp, frmset_hyxcx_sd_list).Focus()
                Exit Sub
            Catch ex As Exception

            End Try
        End If
        Dim frm As New frmset_hyxcx_sd_list
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()
        frm.TopLevel = True
    End Sub

    ''' <summary>
    ''' A non-empty hykh runs the member order search on whichever instance ends up shown, existing
    ''' or new.
    ''' </summary>
    Public Sub window_order_list_open(ByVal hykh As String)
        If check_wsc_allow_use() = False Then
            Exit Sub
        End If
        Dim tmp = Check_WinForm_Open("frmset_hyxcx_order_list")
        If Not IsNothing(tmp) Then
            Try
                CType(tmp, frmset_hyxcx_order_list).WindowState = FormWindowState.Maximized
                CType(tmp, frmset_hyxcx_order_list).TopLevel = True
                CType(tmp, frmset_hyxcx_order_list).Visible = True
                CType(tmp, frmset_hyxcx_order_list).Focus()
                If hykh <> "" Then
                    CType(tmp, frmset_hyxcx_order_list).Find_allorder_from_hykh(hykh)
                End If
                Exit Sub
            Catch ex As Exception

            End Try
        End If
        Dim frm As New frmset_hyxcx_order_list
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()
        frm.TopLevel = True
        ' The search runs after Show, so the form's Load event has already fired.
        If hykh <> "" Then
            frm.Find_allorder_from_hykh(hykh)
        End If

    End Sub

    Public Sub window_msgcent_list_open()
        If check_wsc_allow_use() = False Then
            Exit Sub
        End If
        Dim tmp = Check_WinForm_Open("frmset_hyxcx_msgcent_list")
        If Not IsNothing(tmp) Then
            Try
                CType(tmp, frmset_hyxcx_msgcent_list).WindowState = FormWindowState.Maximized
                CType(tmp, frmset_hyxcx_msgcent_list).TopLevel = True
                CType(tmp, frmset_hyxcx_msgcent_list).Visible = True
                CType(tmp, frmset_hyxcx_msgcent_list).Focus()
                Exit Sub
            Catch ex As Exception

            End Try
        End If
        Dim frm As New frmset_hyxcx_msgcent_list
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()
        frm.TopLevel = True
    End Sub

    ''' <summary>
    ''' Puts hykh into the form's txthykh box. An empty hykh clears whatever was typed there.
    ''' </summary>
    Public Sub window_msgcent_history_open(ByVal hykh As String)
        If check_wsc_allow_use() = False Then
            Exit Sub
        End If
        Dim tmp = Check_WinForm_Open("frmset_hyxcx_msgcent_history")
        If Not IsNothing(tmp) Then
            Try
                CType(tmp, frmset_hyxcx_msgcent_history).WindowState = FormWindowState.Maximized
                CType(tmp, frmset_hyxcx_msgcent_history).TopLevel = True
                CType(tmp, frmset_hyxcx_msgcent_history).Visible = True
                CType(tmp, frmset_hyxcx_msgcent_history).Focus()
                CType(tmp, frmset_hyxcx_msgcent_history).txthykh.Text = hykh
                Exit Sub
            Catch ex As Exception

            End Try
        End If
        Dim frm As New frmset_hyxcx_msgcent_history
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.Show()
        frm.txthykh.Text = hykh
        frm.TopLevel = True
    End Sub

    ''' <summary>
    ''' Sends the requested on/off state as a string. Every outcome is written to Sysrec_Add with
    ''' the current operator OC_Curr_Gh and new_state, marked as failed or ok.
    ''' </summary>
    Public Function wsc_enable_stop(ByVal new_state As Integer) As Boolean
        Try
            Dim jo = New JObject
            jo.Add("opertype", "wsc_enable_stop")
            jo.Add("softid", Class_ocean.SOFTID)
            jo.Add("new_state", new_state.ToString)

            Dim retstr = post_wsc(jo.ToString)
            Dim jd_work = JsonMapper.ToObject(retstr)
            ' The server's errmsg is shown whether or not the call succeeded.
            MessageBox.Show(jd_work("errmsg"))
            If jd_work("retval") <> "0" Then
                Dim errmsg As String = jd_work("errmsg")
                Sysrec_Add(Now, OC_Curr_Gh, "微商城--开启关闭--new_state:" & new_state.ToString & "-失败," & errmsg)
                Return False
            Else
                Sysrec_Add(Now, OC_Curr_Gh, "微商城--开启关闭--new_state:" & new_state.ToString & "-ok,")
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show("微商城--开启关闭--操作失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Here retval acts as a state: "-1" is a failed query, "1" means on, and any other value is
    ''' reported as off. True means only that the query worked, not that the service is on.
    ''' </summary>
    Public Function wsc_state_ret() As Boolean
        Try
            Dim jo = New JObject
            jo.Add("opertype", "wsc_state_ret")
            jo.Add("softid", Class_ocean.SOFTID)

            Dim retstr = post_wsc(jo.ToString)
            Dim jd_work = JsonMapper.ToObject(retstr)

            ' The "-1" check comes before the state test, because otherwise "-1" would be reported
            ' as off.
            If jd_work("retval") = "-1" Then
                MessageBox.Show("微商城--查询开启关闭状态--操作失败")
                Return False
            End If

            If jd_work("retval") = "1" Then
                MessageBox.Show("微商城--当前状态: 开启")
            Else
                MessageBox.Show("微商城--当前状态: 关闭")
            End If


            Return True

        Catch ex As Exception
            MessageBox.Show("微商城--查询开启关闭状态--操作失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Collects the distinct non-empty values of one column, optionally loads them into a combo
    ''' box, and returns them.
    ''' </summary>
    Public Function ret_db_val_arr_and_fill_cmb(ByVal tablename As String, _
                                       ByVal fieldsname As String, ByRef cmb As ComboBox) As String()
        Dim strsql As String = ""
        Dim dr_work As OleDb.OleDbDataReader = Nothing
        Dim retstrarr() As String = Nothing
        ' Starts at -1 so it always holds the last filled index. With no rows it stays -1,
        ' retstrarr stays Nothing, and the fill loop 0 To -1 runs zero times.
        Dim retnum As Integer = -1
        Try
            strsql = "select  distinct " & fieldsname & " from " & tablename & " where " & fieldsname & " <>''"
            CNmain.RunSql(strsql, dr_work)
            While dr_work.Read()
                retnum = retnum + 1
                ' The array grows by one element per row. For example, three rows end with retnum
                ' = 2 and a three-element array.
                ReDim Preserve retstrarr(retnum)
                retstrarr(retnum) = dr_work.Item(fieldsname).ToString

            End While

            ' Passing Nothing for cmb skips the fill and just returns the array. Otherwise
            ' existing items are cleared first, so repeated calls don't duplicate entries.
            If IsNothing(cmb) = False Then
                cmb.Items.Clear()
                For i = 0 To retnum
                    cmb.Items.Add(retstrarr(i))
                Next
            End If

            Return retstrarr
        Catch ex As Exception
            MessageBox.Show("读取失败" & vbCrLf & ex.Message)
            ' A failed query or read returns Nothing, the same as the no-rows case, and is
            ' reported only through the message box.
            Return Nothing
        End Try
    End Function
End Module
End Namespace
