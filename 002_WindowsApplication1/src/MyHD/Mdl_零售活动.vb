' Stores promotions in the 零售活动, 零售活动_捆绑销售 and hdtime tables and applies them to the item grid
' (DGV) of a frmqt form. Promotion kinds pair a structure with a Read_ALL, which can drop
' promotions whose hdtime schedule fails check_now_flag_CHECK, and with an Add that flattens the
' structure into _LS_HD_Table for HD_add. HD_add writes all three tables between BeginTransaction
' and Commit. Check_HD runs CheckHD_ZB for four kinds until none changes the grid. CheckHD_ZB
' snapshots the grid into module fields with creat_qtdgv, and the CheckHD_* appliers then split
' rows, stamp 活动类型 and 活动名称, and reprice the rows they discount. Option Compare Text makes the
' file's string comparisons case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyInData
Namespace MyHD
Module Mdl_零售活动
    ''' <summary>
    ''' Schedule of one promotion, kept as one hdtime row. hdzxtype is compared with the
    ''' HD_time_type constants to pick which group of fields counts: sjfw_*, day_*, week_* or
    ''' month_*. Each group except sjfw_* has a date range plus a time-of-day window. hdtype and mc
    ''' together are the key HDtime_read looks up. readme holds the text built by
    ''' Hdtime_creat_readme.
    ''' </summary>
    Public Structure _HD_time
        Dim hdtype As String '活动类型
        Dim mc As String
        Dim hdzxtype As String '活动执行类型
        Dim sjfw_sj_start As DateTime '固定时间范围
        Dim sjfw_sj_end As DateTime
        Dim day_cxrq_start As DateTime '按天 --日期范围
        Dim day_cxrq_end As DateTime
        Dim day_mtsj_start As DateTime '按天 --每天时间
        Dim day_mtsj_end As DateTime
        Dim week_cxrq_start As DateTime '按周
        Dim week_cxrq_end As DateTime
        ''' <summary>
        ''' Comma-separated digits 1 to 7, read by check_now_flag_CHECK with 1 as Monday and 7 as
        ''' Sunday; it is tested by substring search, not by splitting.
        ''' </summary>
        Dim week_num As String '星期几
        Dim week_mtsj_start As DateTime
        Dim week_mtsj_end As DateTime
        Dim month_cxrq_start As DateTime '按月
        Dim month_cxrq_end As DateTime
        ''' <summary>
        ''' Day-of-month bounds compared with Now.Day, inclusive at both ends; the defaults 1 and 31
        ''' admit every day of any month.
        ''' </summary>
        Dim month_zxrq_start As Integer
        Dim month_zxrq_end As Integer
        Dim month_mtsj_start As DateTime
        Dim month_mtsj_end As DateTime
        Dim readme As String
    End Structure
    Public Pub_HDtime As _HD_time
    ''' <summary>
    ''' Shared scratch text for SQL. Each method assigns it in full before running it, so its value
    ''' is meaningful only right after that assignment.
    ''' </summary>
    Private Strsql As String
    ''' <summary>
    ''' Snapshot filled by creat_qtdgv, with one entry per distinct grid bkid and its summed 数量.
    ''' qtdgv_bknum is the last used index, -1 when the grid is empty. check_hdbkid_exist reads this
    ''' snapshot, so it must be rebuilt after the grid changes.
    ''' </summary>
    Private qtdgv_bk() As _qtdgv_bk = Nothing
    Private qtdgv_bknum As Integer = -1
    ''' <summary>
    ''' Comma-separated bkids from the snapshot, such as "5,7". CheckHD_ZB passes it to the Read_ALL
    ''' methods as their bkid filter. It is empty when the grid has no rows.
    ''' </summary>
    Private qtdgv_bk_sql As String = ""
    ''' <summary>
    ''' Distinct non-empty 活动类型 values already on the grid, with qtdgv_hdtype_num as the last index
    ''' (-1 for none); check_hdtype_samp applies hdyq rules against it.
    ''' </summary>
    Private qtdgv_hdtype() As String = Nothing
    Private qtdgv_hdtype_num As Integer = -1

    ''' <summary>
    ''' Prepares text for a single-quoted SQL literal by doubling quotes, so a'b becomes a''b, and
    ''' turns Nothing into an empty literal. Numbers, dates and Booleans are concatenated into SQL
    ''' elsewhere without it.
    ''' </summary>
    Private Function Sql_Text_Val(ByVal val As String) As String
        If val Is Nothing Then Return ""
        Return val.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Resets every field of the caller's structure through ByRef. hdtype and mc become empty, the
    ''' type becomes sjfw, and range dates become Now. All seven week days and days 1 to 31 are
    ''' enabled, and the time windows come from the Get_CurToday helpers. HDtime_read starts from
    ''' these values before overwriting them.
    ''' </summary>
    Public Sub _hd_time_init(ByRef Hdtime As _HD_time)
        Hdtime.hdtype = ""
        Hdtime.mc = ""
        ' A fresh schedule is of the fixed-range kind, so until another type is chosen only
        ' sjfw_sj_start and sjfw_sj_end matter to check_now_flag_CHECK.
        Hdtime.hdzxtype = HD_time_type.sjfw
        Hdtime.sjfw_sj_start = Get_CurToday_DateAndTime000000()
        Hdtime.sjfw_sj_end = Get_CurToday_DateAndTime235959()

        Hdtime.day_cxrq_start = Now
        Hdtime.day_cxrq_end = Now
        Hdtime.day_mtsj_start = Get_CurToday_DateAndTime000000()
        Hdtime.day_mtsj_end = Get_CurToday_DateAndTime235959()

        Hdtime.week_cxrq_start = Now
        Hdtime.week_cxrq_end = Now
        Hdtime.week_num = "1,2,3,4,5,6,7"
        Hdtime.week_mtsj_start = Get_CurToday_DateAndTime000000()
        Hdtime.week_mtsj_end = Get_CurToday_DateAndTime235959()

        Hdtime.month_cxrq_start = Now
        Hdtime.month_cxrq_end = Now
        Hdtime.month_zxrq_start = 1
        Hdtime.month_zxrq_end = 31
        Hdtime.month_mtsj_start = Get_CurToday_DateAndTime000000()
        Hdtime.month_mtsj_end = Get_CurToday_DateAndTime235959()

        ' readme is built last so that it describes the defaults just assigned rather than stale
        ' values.
        Hdtime.readme = Hdtime_creat_readme(Hdtime)
    End Sub
    ''' <summary>
    ''' Builds the display text from only the group of fields that hdzxtype selects. When hdzxtype
    ''' matches none of the four constants, the result is the empty string.
    ''' </summary>
    Public Function Hdtime_creat_readme(ByVal HDtime As _HD_time) As String
        Dim ret As String = ""
        Dim onedate() As String
        Dim wk As Integer

        If HDtime.hdzxtype = HD_time_type.sjfw Then
            ret += "在时间范围 " & HDtime.sjfw_sj_start.ToString(OC_format_DateTime) & " 到 " & HDtime.sjfw_sj_end.ToString(OC_format_DateTime)
            ret += " 内启动活动!"
        End If
        If HDtime.hdzxtype = HD_time_type.day Then
            ret += "将在 " & HDtime.day_cxrq_start.ToString(OC_format_Date) & " 到 " & HDtime.day_cxrq_end.ToString(OC_format_Date) & " 之间，"
            ret += "每天"
            ret += " 时间:" & HDtime.day_mtsj_start.ToString(OC_format_Time) & " 到 " & HDtime.day_mtsj_end.ToString(OC_format_Time)
            ret += " 时启动活动!"
        End If
        If HDtime.hdzxtype = HD_time_type.week Then
            ret += "将在 " & HDtime.week_cxrq_start.ToString(OC_format_Date) & " 到 " & HDtime.week_cxrq_end.ToString(OC_format_Date) & " 之间，"
            ret += " 每周在"
            ' Each comma-separated piece becomes a day label, and pieces other than 1 to 7 add
            ' nothing. With week_num "1,3" the text gains " 星期一, 星期三," before the trailing comma
            ' is trimmed.
            onedate = HDtime.week_num.Split(",")
            For wk = 0 To onedate.GetUpperBound(0)
                Select Case onedate(wk)
                    Case "1"
                        ret += " 星期一,"
                    Case "2"
                        ret += " 星期二,"
                    Case "3"
                        ret += " 星期三,"
                    Case "4"
                        ret += " 星期四,"
                    Case "5"
                        ret += " 星期五,"
                    Case "6"
                        ret += " 星期六,"
                    Case "7"
                        ret += " 星期七,"
                End Select
            Next
            ' ret begins with 将在, so Trim(",") only has the comma after the last day label to
            ' remove.
            ret = ret.Trim(",")
            ret += " 时间:" & HDtime.week_mtsj_start.ToString(OC_format_Time) & " 到 " & HDtime.week_mtsj_end.ToString(OC_format_Time)
            ret += " 时启动活动!"
        End If
        If HDtime.hdzxtype = HD_time_type.month Then
            ' The range is shown as year and month only, because check_now_flag_CHECK widens the
            ' month type's range to whole months.
            ret += "将在 " & HDtime.month_cxrq_start.ToString(OC_format_yyyy_MM) & " 到 " & HDtime.month_cxrq_end.ToString(OC_format_yyyy_MM) & " 之间，"
            ret += "每月的 " & HDtime.month_zxrq_start.ToString & "日 到 " & HDtime.month_zxrq_end.ToString & "日 "
            ret += " 时间:" & HDtime.month_mtsj_start.ToString(OC_format_Time) & " 到 " & HDtime.month_mtsj_end.ToString(OC_format_Time)
            ret += " 时启动活动!"
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Loads the schedule row that matches both hdtype and mc, starting from _hd_time_init defaults
    ''' so unread fields keep sane values. Only the first matching row is used. On error a message
    ''' is shown and the default structure comes back.
    ''' </summary>
    Public Function HDtime_read(ByVal hdtype As String, ByVal mc As String) As _HD_time
        Dim sqlstr As String = ""
        Dim rec As OleDbDataReader = Nothing
        Dim Ret_HDtime As _HD_time

        Try
            Call _hd_time_init(Ret_HDtime)

            sqlstr = "select * from hdtime  where hdtype='" & Sql_Text_Val(hdtype) & "' and mc='" & Sql_Text_Val(mc) & "'"
            CNmain.RunSql(sqlstr, rec)
            If Not rec.HasRows Then
                ' Return Nothing on a structure yields its all-default value, whose empty hdzxtype
                ' makes check_now_flag_CHECK refuse it when a time check is asked for.
                Return Nothing
            End If
            rec.Read()
            Ret_HDtime.hdtype = rec("hdtype")
            Ret_HDtime.mc = rec("mc")
            ' hdzxtype, week_num and readme are taken straight from the reader, while date and
            ' integer columns pass through the OC_DbFiledVal helpers.
            Ret_HDtime.hdzxtype = rec("hdzxtype")

            Ret_HDtime.sjfw_sj_start = OC_DbFiledVal_Ret_DateVal(rec("sjfw_sj_start"))
            Ret_HDtime.sjfw_sj_end = OC_DbFiledVal_Ret_DateVal(rec("sjfw_sj_end"))

            Ret_HDtime.day_cxrq_start = OC_DbFiledVal_Ret_DateVal(rec("day_cxrq_start"))
            Ret_HDtime.day_cxrq_end = OC_DbFiledVal_Ret_DateVal(rec("day_cxrq_end"))
            Ret_HDtime.day_mtsj_start = OC_DbFiledVal_Ret_DateVal(rec("day_mtsj_start"))
            Ret_HDtime.day_mtsj_end = OC_DbFiledVal_Ret_DateVal(rec("day_mtsj_end"))

            Ret_HDtime.week_cxrq_start = OC_DbFiledVal_Ret_DateVal(rec("week_cxrq_start"))
            Ret_HDtime.week_cxrq_end = OC_DbFiledVal_Ret_DateVal(rec("week_cxrq_end"))
            Ret_HDtime.week_num = rec("week_num")
            Ret_HDtime.week_mtsj_start = OC_DbFiledVal_Ret_DateVal(rec("week_mtsj_start"))
            Ret_HDtime.week_mtsj_end = OC_DbFiledVal_Ret_DateVal(rec("week_mtsj_end"))

            Ret_HDtime.month_cxrq_start = OC_DbFiledVal_Ret_DateVal(rec("month_cxrq_start"))
            Ret_HDtime.month_cxrq_end = OC_DbFiledVal_Ret_DateVal(rec("month_cxrq_end"))
            Ret_HDtime.month_zxrq_start = OC_DbFiledVal_Ret_IntegetVal(rec("month_zxrq_start"))
            Ret_HDtime.month_zxrq_end = OC_DbFiledVal_Ret_IntegetVal(rec("month_zxrq_end"))
            Ret_HDtime.month_mtsj_start = OC_DbFiledVal_Ret_DateVal(rec("month_mtsj_start"))
            Ret_HDtime.month_mtsj_end = OC_DbFiledVal_Ret_DateVal(rec("month_mtsj_end"))

            ' readme is taken as stored, not rebuilt, so it reflects the text saved with the
            ' schedule.
            Ret_HDtime.readme = rec("readme")

            Return Ret_HDtime
        Catch ex As Exception
            MessageBox.Show("读取活动时间有误!" & vbCrLf & ex.Message)
            Return Nothing
        Finally
            ' Runs on every exit path, including the early Return Nothing, so the reader is closed
            ' once opened.
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Replaces the schedule for Hdtime.mc by deleting it first and then inserting one row built
    ''' from every field. HDtime_del reports its own failure and returns False, and its result is
    ''' not checked, so the insert is attempted anyway. An insert failure shows a message and
    ''' returns False, which HD_add turns into a rollback.
    ''' </summary>
    Public Function HDtime_save(ByVal Hdtime As _HD_time) As Boolean
        Dim sqlstr As String = ""
        Try
            ' The delete is keyed on mc alone, so a schedule saved under the same name with
            ' another hdtype is removed as well.
            Call HDtime_del(Hdtime.mc)

            sqlstr = "insert into hdtime (hdtype,mc,hdzxtype"
            sqlstr += ",sjfw_sj_start,sjfw_sj_end"
            sqlstr += ",day_cxrq_start,day_cxrq_end,day_mtsj_start,day_mtsj_end"
            sqlstr += ",week_cxrq_start,week_cxrq_end,week_num,week_mtsj_start,week_mtsj_end"
            sqlstr += ",month_cxrq_start,month_cxrq_end,month_zxrq_start,month_zxrq_end,month_mtsj_start,month_mtsj_end"
            sqlstr += ",readme) values ("
            sqlstr += "'" & Sql_Text_Val(Hdtime.hdtype) & "'" & ",'" & Sql_Text_Val(Hdtime.mc) & "'" & ",'" & Sql_Text_Val(Hdtime.hdzxtype) & "'"

            ' Every DateTime is written with OC_format_DateTime, even the time-of-day fields, so
            ' they keep their date part in the table.
            sqlstr += ",'" & Hdtime.sjfw_sj_start.ToString(OC_format_DateTime) & "','" & Hdtime.sjfw_sj_end.ToString(OC_format_DateTime) & "'"

            sqlstr += ",'" & Hdtime.day_cxrq_start.ToString(OC_format_DateTime) & "','" & Hdtime.day_cxrq_end.ToString(OC_format_DateTime) & "'"
            sqlstr += ",'" & Hdtime.day_mtsj_start.ToString(OC_format_DateTime) & "','" & Hdtime.day_mtsj_end.ToString(OC_format_DateTime) & "'"

            sqlstr += ",'" & Hdtime.week_cxrq_start.ToString(OC_format_DateTime) & "','" & Hdtime.week_cxrq_end.ToString(OC_format_DateTime) & "'"
            sqlstr += ",'" & Sql_Text_Val(Hdtime.week_num) & "'"
            sqlstr += ",'" & Hdtime.week_mtsj_start.ToString(OC_format_DateTime) & "','" & Hdtime.week_mtsj_end.ToString(OC_format_DateTime) & "'"

            sqlstr += ",'" & Hdtime.month_cxrq_start.ToString(OC_format_DateTime) & "','" & Hdtime.month_cxrq_end.ToString(OC_format_DateTime) & "',"
            ' The day-of-month bounds are numeric columns and go in as bare numbers without
            ' quotes.
            sqlstr += Hdtime.month_zxrq_start & "," & Hdtime.month_zxrq_end
            sqlstr += ",'" & Hdtime.month_mtsj_start.ToString(OC_format_DateTime) & "','" & Hdtime.month_mtsj_end.ToString(OC_format_DateTime) & "'"

            sqlstr += ",'" & Sql_Text_Val(Hdtime.readme) & "')"

            CNmain.RunSql(sqlstr)
            Return True
        Catch ex As Exception
            MessageBox.Show("保存活动时间有误!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes every hdtime row with this mc whatever its hdtype; failures show a message and
    ''' return False instead of throwing.
    ''' </summary>
    Public Function HDtime_del(ByVal mc As String) As Boolean
        Dim sqlstr As String = ""
        Try
            sqlstr = "delete * from hdtime where  mc='" & Sql_Text_Val(mc) & "'"
            CNmain.RunSql(sqlstr)
            Return True
        Catch ex As Exception
            MessageBox.Show("删除活动时间有误!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Decides whether a schedule is in force now. With check_now_flag False it returns True
    ''' without looking, so readers can list promotions regardless of time. With it True, an empty
    ''' hdzxtype fails, and otherwise the branch for hdzxtype applies. A value matching no branch
    ''' passes.
    ''' </summary>
    Private Function check_now_flag_CHECK(ByVal check_now_flag As Boolean, ByVal hdtime As _HD_time) As Boolean
        Dim end_time As String, start_time As String, now_time As String
        Dim now_week As Integer
        Dim month_end As DateTime, month_start As DateTime
        If check_now_flag Then
            ' The default structure returned by HDtime_read when no schedule row exists has an
            ' empty hdzxtype, so such promotions are rejected here.
            If String.IsNullOrEmpty(hdtime.hdzxtype) Then Return False
            now_time = Now.ToString(OC_format_Time)
            ' Yesterday's weekday counted from Sunday is today's number counted from Monday. On a
            ' Monday yesterday was Sunday, giving 1; on a Sunday yesterday was Saturday, giving 7.
            ' This matches the 星期一 to 星期七 labels in Hdtime_creat_readme.
            now_week = Weekday(Now.AddDays(-1), FirstDayOfWeek.Sunday)
            start_time = ""
            end_time = ""
            Select Case hdtime.hdzxtype
                Case HD_time_type.sjfw
                    ' Both ends are inclusive: a promotion starting exactly now, or ending exactly
                    ' now, still passes.
                    If hdtime.sjfw_sj_start > Now Or hdtime.sjfw_sj_end < Now Then Return False
                Case HD_time_type.day
                    If hdtime.day_cxrq_start > Now Or hdtime.day_cxrq_end < Now Then Return False
                    start_time = hdtime.day_mtsj_start.ToString(OC_format_Time)
                    end_time = hdtime.day_mtsj_end.ToString(OC_format_Time)
                    ' Times of day are compared as text formatted the same way on both sides,
                    ' which drops the date part stored with day_mtsj_start and day_mtsj_end.
                    If start_time > now_time Or end_time < now_time Then Return False
                Case HD_time_type.week
                    If hdtime.week_cxrq_start > Now Or hdtime.week_cxrq_end < Now Then Return False
                    ' The day number is found by substring search in week_num. Since each day is a
                    ' single digit, "1,3,5" admits Monday, Wednesday and Friday and no other day.
                    If hdtime.week_num.IndexOf(now_week.ToString) < 0 Then Return False
                    start_time = hdtime.week_mtsj_start.ToString(OC_format_Time)
                    end_time = hdtime.week_mtsj_end.ToString(OC_format_Time)
                    If start_time > now_time Or end_time < now_time Then Return False
                Case HD_time_type.month
                    month_end = hdtime.month_cxrq_end
                    month_end = month_end.AddMonths(1)
                    ' With month_cxrq_end on the 15th of a 30-day month, adding one month and then
                    ' going back by the new date's day lands on the 30th, the last day of that month.
                    month_end = month_end.AddDays(-month_end.Day)
                    month_end = CDate(month_end.ToString(OC_format_Date) & " 23:59:59")
                    ' The range runs from the first day of month_cxrq_start's month, one second
                    ' after midnight, to the end of the last day of month_cxrq_end's month.
                    month_start = CDate(hdtime.month_cxrq_start.ToString(OC_format_yyyy_MM) & "-01 00:00:01")
                    If month_start > Now Or month_end < Now Then Return False
                    ' Today's day number must also fall between month_zxrq_start and
                    ' month_zxrq_end. Since Now.Day never exceeds the month length, a window of 25
                    ' to 31 simply ends on day 30 in a 30-day month.
                    If hdtime.month_zxrq_start > Now.Day Or hdtime.month_zxrq_end < Now.Day Then Return False
                    start_time = hdtime.month_mtsj_start.ToString(OC_format_Time)
                    end_time = hdtime.month_mtsj_end.ToString(OC_format_Time)
                    If start_time > now_time Or end_time < now_time Then Return False
            End Select
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills cmb with every 活动名称 in 零售活动, unfiltered by type, store, stop state or schedule. Errors
    ''' are swallowed and may leave the list partly filled. Exit Sub inside Try still runs the
    ''' Finally that closes the reader.
    ''' </summary>
    Public Sub Fill_All_HDname(ByRef cmb As ComboBox)
        cmb.Items.Clear()
        Dim rec As OleDbDataReader = Nothing
        Strsql = "select 活动名称 from 零售活动   "
        Try
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Exit Sub
            Do While rec.Read()
                cmb.Items.Add(rec("活动名称"))
            Loop
        Catch ex As Exception

        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as Fill_All_HDname but lists each distinct 活动类型 once.
    ''' </summary>
    Public Sub Fill_All_HDtype(ByRef cmb As ComboBox)
        cmb.Items.Clear()
        Dim rec As OleDbDataReader = Nothing
        Strsql = "select distinct 活动类型 from 零售活动   "
        Try
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Exit Sub
            Do While rec.Read()
                cmb.Items.Add(rec("活动类型"))
            Loop
        Catch ex As Exception

        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Sub

#Region "零售活动--满减金额"
    ''' <summary>
    ''' MJJE promotion applied by Check_MjHD. When qualifying goods reach SaleJe, DecJe comes off
    ''' the total; with Bs_Flag set, DecJe is multiplied by the whole multiples of SaleJe. Salesplb
    ''' is the category list matched by Check_Splb. Salesp_fl_name selects which grid column
    ''' supplies a row's category.
    ''' </summary>
    Public Structure _HD_MJJE
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long

        Dim SaleJe As Decimal '满足金额
        Dim DecJe As Decimal '减少的金额

        Dim Salesp_fl_name As Long '最低商品类别
        Dim Salesplb As String
        Dim Bs_Flag As Boolean '满足金额的倍数
        Dim OnlyHY_Flag As Integer '1=不可以和优惠卷同时使用
                                    '2=会员才可以和优惠卷同时使用
        Dim Stop_Flag As Boolean
    End Structure
    ''' <summary>
    ''' Reads MJJE promotions in 参加顺序 then id order, optionally limited to one name, to running
    ''' promotions and to a store. Only promotions whose schedule passes check_now_flag_CHECK are
    ''' kept. It returns Nothing when no row matches, when none passes, or on any error.
    ''' </summary>
    Public Function HD_MJJE_Read_ALL(ByVal mc As String, ByVal storename As String, ByVal check_now_flag As Boolean, ByVal Disp_stop_HD As Boolean) As _HD_MJJE()
        Dim Ret_HD() As _HD_MJJE = Nothing
        Dim n As Integer = -1
        Dim rec As OleDbDataReader = Nothing
        Dim onehdtime As _HD_time
        Strsql = "select * from 零售活动 where 活动类型='" & LSHD.MJJE & "' "
        If Not Disp_stop_HD Then Strsql = Strsql & " and 停止=false"
        If mc <> "" Then
            Strsql = Strsql & " and 活动名称='" & Sql_Text_Val(mc) & "'"
        End If
        If storename <> "" Then
            ' A non-empty storename only switches this filter on. The LIKE pattern matches 所有门店 or
            ' OC_Curr_StoreName anywhere in 活动范围, whatever storename holds.
            Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
        End If
        Strsql = Strsql & " order by 参加顺序,id"

        Try
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Return Nothing
            Do While rec.Read()
                onehdtime = HDtime_read(LSHD.MJJE, rec("活动名称"))
                ' The schedule is checked before the array grows, so a rejected promotion takes no
                ' slot and n stays the index of the last filled entry.
                If Not check_now_flag_CHECK(check_now_flag, onehdtime) Then Continue Do
                n += 1
                ReDim Preserve Ret_HD(n)
                Ret_HD(n).hdtime = onehdtime
                Ret_HD(n).mc = rec("活动名称")
                Ret_HD(n).bz = rec("活动详情")
                Ret_HD(n).hdtime = HDtime_read(LSHD.MJJE, Ret_HD(n).mc)
                Ret_HD(n).HdStoreName = rec("活动范围")
                Ret_HD(n).HDYQ = rec("活动要求")
                ' Columns are reused for this kind, in step with HD_mjje_Add: 满足金额 holds SaleJe
                ' and 活动金额 holds DecJe. 满足数量 being non-zero means Bs_Flag, 活动折扣 holds OnlyHY_Flag,
                ' 活动数量 holds Salesp_fl_name and 商品类别 holds Salesplb.
                Ret_HD(n).SaleJe = rec("满足金额")
                Ret_HD(n).DecJe = rec("活动金额")
                Ret_HD(n).Salesplb = OC_DbFiledVal_Ret_StrVal(rec("商品类别"))
                Ret_HD(n).Bs_Flag = IIf(rec("满足数量") = 0, False, True)
                Ret_HD(n).OnlyHY_Flag = rec("活动折扣")
                Ret_HD(n).Salesp_fl_name = OC_DbFiledVal_Ret_LongVal(rec("活动数量"))
                ' 停止 is converted to an integer and then to Boolean, so any non-zero value reads
                ' as stopped.
                Ret_HD(n).Stop_Flag = OC_DbFiledVal_Ret_IntegetVal(rec("停止"))
            Loop
            Return Ret_HD
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Flattens an MJJE structure into _LS_HD_Table with the same column reuse HD_MJJE_Read_ALL
    ''' reads back, such as Bs_Flag stored as 1 or 0 in 满足数量. It writes through HD_add with no item
    ''' rows. hdtime.hdtype and hdtime.mc must already match this promotion for its schedule to be
    ''' found later.
    ''' </summary>
    Public Function HD_mjje_Add(ByVal HD_mjje As _HD_MJJE) As Boolean
        Try
            Dim LS_HD_Table As New _LS_HD_Table
            Dim LS_HD_KBXS_Table As _LS_HD_KBXS_Table

            LS_HD_Table.HDType = LSHD.MJJE
            LS_HD_Table.mc = HD_mjje.mc
            LS_HD_Table.bz = HD_mjje.bz
            LS_HD_Table.hdtime = HD_mjje.hdtime
            LS_HD_Table.HdStoreName = HD_mjje.HdStoreName
            LS_HD_Table.HDYQ = HD_mjje.HDYQ
            LS_HD_Table.SaleJe = HD_mjje.SaleJe
            LS_HD_Table.Salebkid = 0

            LS_HD_Table.Salespsl = IIf(HD_mjje.Bs_Flag, 1, 0)
            LS_HD_Table.HdJe = HD_mjje.DecJe
            LS_HD_Table.Hdzk = HD_mjje.OnlyHY_Flag

            LS_HD_Table.HDbkid = 0
            LS_HD_Table.HDspsl = HD_mjje.Salesp_fl_name
            LS_HD_Table.Splb = HD_mjje.Salesplb
            LS_HD_Table.Stop_Flag = HD_mjje.Stop_Flag

            Return HD_add(LS_HD_Table, LS_HD_KBXS_Table)
        Catch ex As Exception
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        Finally
        End Try
    End Function
#End Region
#Region "零售活动--满减折扣"
    ''' <summary>
    ''' MJZK promotion with a spend threshold SaleJe kept in 满足金额 and a discount HDZK kept in 活动折扣.
    ''' </summary>
    Public Structure _HD_MJZK
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long

        Dim SaleJe As Decimal '满足金额
        Dim HDZK As Decimal '活动折扣

        Dim Stop_Flag As Boolean
    End Structure
    ''' <summary>
    ''' Same filters, ordering, time check and Nothing cases as HD_MJJE_Read_ALL, mapping 满足金额 to
    ''' SaleJe and 活动折扣 to HDZK.
    ''' </summary>
    Public Function HD_MJZK_Read_ALL(ByVal mc As String, ByVal storename As String, ByVal check_now_flag As Boolean, ByVal Disp_stop_HD As Boolean) As _HD_MJZK()
        Dim Ret_HD() As _HD_MJZK = Nothing
        Dim n As Integer = -1
        Dim rec As OleDbDataReader = Nothing
        Dim onehdtime As _HD_time
        Strsql = "select * from 零售活动 where 活动类型='" & LSHD.MJZK & "' "
        If Not Disp_stop_HD Then Strsql = Strsql & " and 停止=false"
        If mc <> "" Then
            Strsql = Strsql & " and 活动名称='" & Sql_Text_Val(mc) & "'"
        End If
        If storename <> "" Then
            Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
        End If
        Strsql = Strsql & " order by 参加顺序,id"
        Try
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Return Nothing
            Do While rec.Read()
                onehdtime = HDtime_read(LSHD.MJZK, rec("活动名称"))
                If Not check_now_flag_CHECK(check_now_flag, onehdtime) Then Continue Do
                n += 1
                ReDim Preserve Ret_HD(n)
                Ret_HD(n).hdtime = onehdtime
                Ret_HD(n).mc = rec("活动名称")
                Ret_HD(n).bz = rec("活动详情")
                Ret_HD(n).hdtime = HDtime_read(LSHD.MJZK, Ret_HD(n).mc)
                Ret_HD(n).HdStoreName = rec("活动范围")
                Ret_HD(n).HDYQ = rec("活动要求")
                Ret_HD(n).SaleJe = rec("满足金额")
                Ret_HD(n).HDZK = rec("活动折扣")
                Ret_HD(n).Stop_Flag = OC_DbFiledVal_Ret_IntegetVal(rec("停止"))
            Loop

            Return Ret_HD
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes only SaleJe and HDZK as meaningful values; the bkid, quantity and amount columns get
    ''' zeros and 商品类别 an empty string, and there are no item rows.
    ''' </summary>
    Public Function HD_MJZK_Add(ByVal HD_MJZK As _HD_MJZK) As Boolean
        Try
            Dim LS_HD_Table As _LS_HD_Table
            Dim LS_HD_KBXS_Table As _LS_HD_KBXS_Table

            LS_HD_Table.HDType = LSHD.MJZK
            LS_HD_Table.mc = HD_MJZK.mc
            LS_HD_Table.bz = HD_MJZK.bz
            LS_HD_Table.hdtime = HD_MJZK.hdtime
            LS_HD_Table.HdStoreName = HD_MJZK.HdStoreName
            LS_HD_Table.HDYQ = HD_MJZK.HDYQ
            LS_HD_Table.SaleJe = HD_MJZK.SaleJe
            LS_HD_Table.Salebkid = 0

            LS_HD_Table.Salespsl = 0
            LS_HD_Table.HdJe = 0
            LS_HD_Table.Hdzk = HD_MJZK.HDZK

            LS_HD_Table.HDbkid = 0
            LS_HD_Table.HDspsl = 0
            LS_HD_Table.Splb = ""
            LS_HD_Table.Stop_Flag = HD_MJZK.Stop_Flag

            Return HD_add(LS_HD_Table, LS_HD_KBXS_Table)
        Catch ex As Exception
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        Finally
        End Try
    End Function
#End Region
#Region "零售活动--任选商品组合"
    ''' <summary>
    ''' RXSPZH promotion applied by CheckHD_RXSPZH. Units drawn from any of the HDbkid items count
    ''' toward a threshold of HDsl. HD_zslowdjsp decides whether the discount falls on every
    ''' qualifying unit, on one unit per group, or per item from HDspzk. HDbkid and HDspzk are
    ''' parallel, one entry per 零售活动_捆绑销售 row.
    ''' </summary>
    Public Structure _HD_RXSPZH
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long
        Dim OnlyHY_Flagaa As Integer '1=不可以和优惠卷同时使用
        '2=会员才可以和优惠卷同时使用
        Dim HDspzl As Decimal '活动里商品的数量
        Dim HDZK As Decimal '活动折扣

        Dim HD_zslowdjsp As String '是 / 否 / 商品折扣
        '决定折扣是作用在量小的还是量大的
        Dim HDsl As Decimal '满足的数量

        Dim Stop_Flag As Boolean
        Dim HDbkid() As Long
        Dim HDspzk() As Decimal
    End Structure
    ''' <summary>
    ''' Reads RXSPZH promotions with the usual name, stop and store filters and time check, then
    ''' loads each promotion's item rows from 零售活动_捆绑销售. The whole result becomes Nothing when not
    ''' one item row was read across all promotions. A promotion without items keeps HDbkid as
    ''' Nothing when another promotion has items.
    ''' </summary>
    Public Function HD_RXSPZH_Read_ALL(ByVal mc As String, ByVal storename As String, ByVal bkid_sql As String, ByVal check_now_flag As Boolean, ByVal Disp_stop_HD As Boolean) As _HD_RXSPZH()
        Dim Ret_HD() As _HD_RXSPZH = Nothing
        Dim n As Integer = -1
        Dim rec As OleDbDataReader = Nothing
        Dim rec_bk As OleDbDataReader = Nothing
        Dim HD_have_read As Boolean = False
        Dim onehdtime As _HD_time
        Dim i_ret As Integer
        Try
            Strsql = "select * from 零售活动 where 活动类型='" & LSHD.RXSPZH & "' "
            If mc <> "" Then
                Strsql = Strsql & " and 活动名称='" & Sql_Text_Val(mc) & "'"
            End If
            If Not Disp_stop_HD Then Strsql = Strsql & " and 停止=false"
            If storename <> "" Then
                Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
            End If
            Strsql = Strsql & " order by 参加顺序,id"

            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Return Nothing
            Do While rec.Read()
                onehdtime = HDtime_read(LSHD.RXSPZH, rec("活动名称"))
                If Not check_now_flag_CHECK(check_now_flag, onehdtime) Then Continue Do
                n += 1
                ReDim Preserve Ret_HD(n)
                Ret_HD(n).hdtime = onehdtime
                Ret_HD(n).mc = rec("活动名称")
                Ret_HD(n).bz = rec("活动详情")
                Ret_HD(n).hdtime = HDtime_read(LSHD.RXSPZH, Ret_HD(n).mc)
                Ret_HD(n).HdStoreName = rec("活动范围")
                Ret_HD(n).HDYQ = rec("活动要求")
                ' Column reuse, matching HD_RXSPZH_Add: 满足数量 holds HDsl and 活动折扣 holds HDZK. 活动数量
                ' holds HDspzl, 商品类别 holds the HD_zslowdjsp text and 满足金额 holds OnlyHY_Flagaa.
                Ret_HD(n).HDsl = rec("满足数量")
                Ret_HD(n).HDZK = rec("活动折扣")
                Ret_HD(n).HDspzl = rec("活动数量")

                Ret_HD(n).HD_zslowdjsp = rec("商品类别")
                Ret_HD(n).OnlyHY_Flagaa = rec("满足金额")
                Ret_HD(n).Stop_Flag = OC_DbFiledVal_Ret_IntegetVal(rec("停止"))

                Strsql = "select * from 零售活动_捆绑销售 where 活动名称='" & Sql_Text_Val(rec("活动名称").ToString) & "' "
                ' The previous promotion's item reader is closed before rec_bk is reused, while
                ' the main reader rec stays open for the whole outer loop.
                If Not IsNothing(rec_bk) Then rec_bk.Close()
                CNmain.RunSql(Strsql, rec_bk)
                If Not rec_bk.HasRows Then
                    Ret_HD(n).HDbkid = Nothing
                Else
                    i_ret = -1
                    Do While rec_bk.Read()
                        HD_have_read = True
                        i_ret += 1
                        ' Both arrays are grown together on each item row so that HDbkid(i) and
                        ' HDspzk(i) always describe the same item.
                        ReDim Preserve Ret_HD(n).HDbkid(i_ret)
                        ReDim Preserve Ret_HD(n).HDspzk(i_ret)
                        Ret_HD(n).HDbkid(i_ret) = rec_bk("活动bkid")
                        Ret_HD(n).HDspzk(i_ret) = rec_bk("活动折扣")
                    Loop
                End If

            Loop
            ' Set only inside the item loop, so a result where no promotion had any item row is
            ' discarded as a whole.
            If HD_have_read = False Then
                Ret_HD = Nothing
            End If
            Return Ret_HD
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
            If Not IsNothing(rec_bk) Then rec_bk.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes an RXSPZH promotion plus one item row per HDbkid entry, each with quantity 1 and an
    ''' empty category. HDspzk must have at least as many entries as HDbkid; a shorter array raises
    ''' an index error that ends in the message and False.
    ''' </summary>
    Public Function HD_RXSPZH_Add(ByVal HD_RXSPZH As _HD_RXSPZH) As Boolean
        Try
            Dim LS_HD_Table As New _LS_HD_Table
            Dim LS_HD_KBXS_Table As _LS_HD_KBXS_Table

            LS_HD_Table.HDType = LSHD.RXSPZH
            LS_HD_Table.mc = HD_RXSPZH.mc
            LS_HD_Table.bz = HD_RXSPZH.bz
            LS_HD_Table.hdtime = HD_RXSPZH.hdtime
            LS_HD_Table.HdStoreName = HD_RXSPZH.HdStoreName
            LS_HD_Table.HDYQ = HD_RXSPZH.HDYQ

            LS_HD_Table.Salebkid = 0
            LS_HD_Table.Salespsl = HD_RXSPZH.HDsl
            LS_HD_Table.Hdzk = HD_RXSPZH.HDZK

            LS_HD_Table.HDbkid = 0
            LS_HD_Table.HDspsl = HD_RXSPZH.HDspzl
            LS_HD_Table.Splb = HD_RXSPZH.HD_zslowdjsp
            LS_HD_Table.SaleJe = HD_RXSPZH.OnlyHY_Flagaa
            LS_HD_Table.Stop_Flag = HD_RXSPZH.Stop_Flag
            ' Assigning Nothing to the structure resets all its arrays to Nothing, so HD_add
            ' writes no item rows for it.
            If IsNothing(HD_RXSPZH.HDbkid) Then
                LS_HD_KBXS_Table = Nothing
            Else
                LS_HD_KBXS_Table.mc = LS_HD_Table.mc
                ReDim LS_HD_KBXS_Table.HDbkid(HD_RXSPZH.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspsl(HD_RXSPZH.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspzk(HD_RXSPZH.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDsplb(HD_RXSPZH.HDbkid.GetUpperBound(0))
                For i_ret = 0 To HD_RXSPZH.HDbkid.GetUpperBound(0)
                    LS_HD_KBXS_Table.HDbkid(i_ret) = HD_RXSPZH.HDbkid(i_ret)
                    LS_HD_KBXS_Table.HDspsl(i_ret) = 1
                    LS_HD_KBXS_Table.HDspzk(i_ret) = HD_RXSPZH.HDspzk(i_ret)
                    LS_HD_KBXS_Table.HDsplb(i_ret) = ""
                Next
            End If

            Return HD_add(LS_HD_Table, LS_HD_KBXS_Table)
        Catch ex As Exception
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        Finally
        End Try
    End Function
#End Region
#Region "零售活动--单品折扣"
    ''' <summary>
    ''' DPZK promotion. Index i pairs HDbkid, HDspzk and HDsplb. CheckHD_DPZK matches a grid row by
    ''' 类别 when HDsplb(i) is non-empty and by bkid otherwise.
    ''' </summary>
    Public Structure _HD_DPZK
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long
        Dim OnlyHY_Flagaa As Integer '1=不可以和优惠卷同时使用
        '2=会员才可以和优惠卷同时使用
        Dim Stop_Flag As Boolean
        Dim HDspzl As Decimal
        Dim HDbkid() As Long
        Dim HDspzk() As Decimal
        Dim HDsplb() As String
    End Structure
#End Region
#Region "零售活动--团购折合销售"
    ''' <summary>
    ''' GDZHXS promotion whose name is held in BH and saved as 活动名称. Its parallel item arrays of
    ''' bkid, quantity and discount are copied by CheckHD_Fqt_HD_GDZHXS into the IN_* arrays.
    ''' </summary>
    Public Structure _HD_GDZHXS
        Dim BH As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long
        Dim HDhjje As Decimal
        Dim HDhjsl As Decimal
        Dim OnlyHY_Flagaa As Integer '1=不可以和优惠卷同时使用
        '2=会员才可以和优惠卷同时使用
        Dim Stop_Flag As Boolean
        Dim HDbkid() As Long
        Dim HDspsl() As Decimal
        Dim HDspzk() As Decimal
    End Structure
#End Region
#Region "零售活动--构商品赠商品"
    ''' <summary>
    ''' GSPZSP promotion applied by CheckHD_GspZsp. Every SaleSPsl units of SaleBkid earn HDspsl
    ''' units of HDbkid, which are set to 折扣 0.
    ''' </summary>
    Public Structure _HD_GSPZSP
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long

        Dim SaleBkid As Long  '构准商品bkid
        Dim SaleSPsl As Decimal '满足构准数量
        Dim HDbkid As Long '赠送的BKID
        Dim HDspsl As Decimal '赠送的数量

        Dim OnlyHY_Flagaa As Integer '1=不可以和优惠卷同时使用
        '2=会员才可以和优惠卷同时使用

        Dim Stop_Flag As Boolean
    End Structure
    ''' <summary>
    ''' Reads GSPZSP promotions with the usual filters and time check. A non-empty bkid_sql keeps
    ''' only promotions whose buy item and gift item are both in that list. The kind has no item
    ''' rows, so the result is Nothing only when no row matches or passes.
    ''' </summary>
    Public Function HD_GSPZSP_Read_ALL(ByVal mc As String, ByVal storename As String, ByVal bkid_sql As String, ByVal check_now_flag As Boolean, ByVal Disp_stop_HD As Boolean) As _HD_GSPZSP()
        Dim Ret_HD() As _HD_GSPZSP = Nothing
        Dim n As Integer = -1
        Dim rec As OleDbDataReader = Nothing
        Dim onehdtime As _HD_time
        Strsql = "select * from 零售活动 where 活动类型='" & LSHD.GSPZSP & "' "
        If Not Disp_stop_HD Then Strsql = Strsql & " and 停止=false"
        If mc <> "" Then
            Strsql = Strsql & " and 活动名称='" & Sql_Text_Val(mc) & "'"
        End If
        If storename <> "" Then
            Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
        End If
        ' The same bkid list is applied to both columns, so a promotion appears only when its buy
        ' and gift bkids are both in the list.
        If bkid_sql <> "" Then
            Strsql = Strsql & " and 满足bkid in (" & bkid_sql & ")"
        End If
        If bkid_sql <> "" Then
            Strsql = Strsql & " and 活动bkid in (" & bkid_sql & ")"
        End If
        Strsql = Strsql & " order by 参加顺序,id"
        Try
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Return Nothing
            Do While rec.Read()
                onehdtime = HDtime_read(LSHD.GSPZSP, rec("活动名称"))
                If Not check_now_flag_CHECK(check_now_flag, onehdtime) Then Continue Do
                n += 1
                ReDim Preserve Ret_HD(n)
                Ret_HD(n).hdtime = onehdtime
                Ret_HD(n).mc = rec("活动名称")
                Ret_HD(n).bz = rec("活动详情")
                Ret_HD(n).hdtime = HDtime_read(LSHD.GSPZSP, Ret_HD(n).mc)
                Ret_HD(n).HdStoreName = rec("活动范围")
                Ret_HD(n).HDYQ = rec("活动要求")
                ' Column use: 满足bkid is SaleBkid, 满足数量 is SaleSPsl, 活动bkid is HDbkid, 活动数量 is
                ' HDspsl and 满足金额 holds OnlyHY_Flagaa.
                Ret_HD(n).SaleBkid = rec("满足bkid")
                Ret_HD(n).SaleSPsl = rec("满足数量")
                Ret_HD(n).HDbkid = rec("活动bkid")
                Ret_HD(n).HDspsl = rec("活动数量")

                Ret_HD(n).OnlyHY_Flagaa = rec("满足金额")
                Ret_HD(n).Stop_Flag = OC_DbFiledVal_Ret_IntegetVal(rec("停止"))
            Loop
            Return Ret_HD
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes the buy and gift bkids and quantities into the main row, with 活动金额 and 活动折扣 at zero
    ''' and no item rows.
    ''' </summary>
    Public Function HD_GSPZSP_Add(ByVal HD_GSPZSP As _HD_GSPZSP) As Boolean
        Try
            Dim LS_HD_Table As _LS_HD_Table
            Dim LS_HD_KBXS_Table As _LS_HD_KBXS_Table

            LS_HD_Table.HDType = LSHD.GSPZSP
            LS_HD_Table.mc = HD_GSPZSP.mc
            LS_HD_Table.bz = HD_GSPZSP.bz
            LS_HD_Table.hdtime = HD_GSPZSP.hdtime
            LS_HD_Table.HdStoreName = HD_GSPZSP.HdStoreName
            LS_HD_Table.HDYQ = HD_GSPZSP.HDYQ

            LS_HD_Table.Salebkid = HD_GSPZSP.SaleBkid
            LS_HD_Table.Salespsl = HD_GSPZSP.SaleSPsl
            LS_HD_Table.HdJe = 0
            LS_HD_Table.HDbkid = HD_GSPZSP.HDbkid
            LS_HD_Table.HDspsl = HD_GSPZSP.HDspsl

            LS_HD_Table.Splb = ""
            LS_HD_Table.SaleJe = HD_GSPZSP.OnlyHY_Flagaa
            LS_HD_Table.Hdzk = 0
            LS_HD_Table.Stop_Flag = HD_GSPZSP.Stop_Flag

            Return HD_add(LS_HD_Table, LS_HD_KBXS_Table)
        Catch ex As Exception
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        Finally
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Finds the first MJJE promotion that fits the current grid and returns its name and reduction
    ''' through the ByRef arguments. Candidates are tried by 活动金额 and then 满足数量, both descending, so
    ''' larger reductions are tried first. False leaves ret_hdmc empty and ret_decje 0.
    ''' </summary>
    Public Function Check_MjHD(ByRef Fqt As frmqt, ByRef ret_hdmc As String, ByRef ret_decje As Decimal) As Boolean
        Dim rec As OleDbDataReader = Nothing
        Dim HD_mj() As _HD_MJJE
        Dim allow_je As Decimal
        Dim have_zk_flag As Boolean
        Dim bs As Integer
        Try
            ret_hdmc = ""
            ret_decje = 0
            ' A grid flagged with TH_Flag never gets a spend reduction.
            If Fqt.TH_Flag Then Return False
            Strsql = "select * from 零售活动 where 活动类型='" & LSHD.MJJE & "'  "
            Strsql = Strsql & " and 停止=false"
            Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
            Strsql = Strsql & " order by 活动金额 desc,满足数量 desc"
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Return False
            Do While rec.Read()
                HD_mj = Nothing
                ' Each candidate is re-read by name through HD_MJJE_Read_ALL with the time check
                ' on, so out-of-schedule promotions come back as Nothing and are skipped.
                HD_mj = HD_MJJE_Read_ALL(rec("活动名称"), OC_Curr_StoreName, True, False)
                If IsNothing(HD_mj) Then Continue Do
                ' OnlyHY_Flag 1 skips the promotion when lbhykh is empty, and 2 skips it when
                ' lbhykh has text; any other value adds no condition.
                If HD_mj(0).OnlyHY_Flag = 1 And Fqt.lbhykh.Text = "" Then Continue Do '只会员才可以使用
                If HD_mj(0).OnlyHY_Flag = 2 And Fqt.lbhykh.Text <> "" Then Continue Do '只非会员才可以使用
                ' HDYQ 2 skips the promotion when any grid row already carries a 活动名称. HDYQ 3,
                ' tested below, skips it when a qualifying row has a 折扣 other than 1.
                If HD_mj(0).HDYQ = 2 Then
                    If check_Have_hd_flag(Fqt) = True Then Continue Do
                End If
                have_zk_flag = False
                ' have_zk_flag is reset before each call because Get_Qt_Dgv_Allow_Mj_je reports
                ' discounted rows through it.
                allow_je = Get_Qt_Dgv_Allow_Mj_je(Fqt, HD_mj(0).Salesplb, HD_mj(0).Salesp_fl_name, have_zk_flag)
                If HD_mj(0).HDYQ = 3 Then
                    If have_zk_flag Then Continue Do
                End If
                ' Only the amount of rows whose category fits the promotion counts toward the
                ' threshold, not the whole grid.
                If allow_je < HD_mj(0).SaleJe Then Continue Do
                ret_hdmc = HD_mj(0).mc
                If Not HD_mj(0).Bs_Flag Then
                    ret_decje = HD_mj(0).DecJe
                Else
                    ' With SaleJe 100, DecJe 10 and allow_je 250, bs = Int(2.5) = 2 and the
                    ' reduction is 20; without Bs_Flag it stays 10. A SaleJe of 0 with Bs_Flag set
                    ' divides by zero, which the catch turns into False.
                    bs = CInt(Int(allow_je / HD_mj(0).SaleJe))
                    ret_decje = HD_mj(0).DecJe * bs
                End If
                Return True
            Loop
            Return False
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' True as soon as any grid row has a non-empty 活动名称, whatever its type; Check_MjHD uses it for
    ''' HDYQ 2.
    ''' </summary>
    Private Function check_Have_hd_flag(ByRef Fqt As frmqt)
        For Each k_Row As DataGridViewRow In Fqt.DGV.Rows
            Dim k_hdmc As String = k_Row.Cells("活动名称").Value.ToString
            If k_hdmc <> "" Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Sums 金额 over grid rows whose category passes Check_Splb against Hdsplb. It sets
    ''' Ret_have_zk_sp_flag when any such row has a 折扣 other than 1. On error it shows a message and
    ''' returns 0, which no positive threshold accepts.
    ''' </summary>
    Public Function Get_Qt_Dgv_Allow_Mj_je(ByRef Fqt As frmqt, ByVal Hdsplb As String, ByVal salesp_lb_name As Long, ByRef Ret_have_zk_sp_flag As Boolean) As Decimal
        Dim k_lb As String
        Dim k_zk As Decimal
        Try
            Ret_have_zk_sp_flag = False
            Dim ret_je As Decimal = 0
            For Each k_Row As DataGridViewRow In Fqt.DGV.Rows
                k_lb = ""
                ' salesp_lb_name 0 takes the category from 类别, and any other value takes it from
                ' 其它属性1.
                If salesp_lb_name = 0 Then
                    k_lb = k_Row.Cells("类别").Value.ToString
                Else
                    k_lb = k_Row.Cells("其它属性1").Value.ToString
                End If
                If Check_Splb(Hdsplb, k_lb) Then
                    ret_je = ret_je + k_Row.Cells("金额").Value
                    k_zk = OC_DbFiledVal_Ret_DecimalVal(k_Row.Cells("折扣").Value)
                    ' 折扣 goes through the decimal helper so the comparison with 1 is numeric.
                    If k_zk <> 1 Then Ret_have_zk_sp_flag = True
                End If
            Next
            Return ret_je
        Catch ex As Exception
            MessageBox.Show("检查可以适用于满减的结算金额失败！" & vbCrLf & ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Counts grid rows, not units, whose 类别 passes Check_Splb and whose 金额 is above zero; a row
    ''' with 数量 5 counts once.
    ''' </summary>
    Public Function Get_Qt_Dgv_Allow_Mj_spzl(ByRef Fqt As frmqt, ByVal Hdsplb As String) As Integer
        Dim k_lb As String
        Try
            Dim ret_sl As Decimal = 0
            For Each k_Row As DataGridViewRow In Fqt.DGV.Rows
                k_lb = k_Row.Cells("类别").Value.ToString
                If Check_Splb(Hdsplb, k_lb) Then
                    If k_Row.Cells("金额").Value > 0 Then ret_sl += 1
                End If
            Next
            Return CInt(ret_sl)
        Catch ex As Exception
            MessageBox.Show("检查可以适用于满减的商品表格行数失败！" & vbCrLf & ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Applies promotions to the grid. An empty HDBH means automatic mode over four kinds, and the
    ''' grid's 序号 column is then renumbered. A non-empty HDBH applies that single GDZHXS promotion
    ''' and returns its result.
    ''' </summary>
    Public Function Check_HD(ByRef Fqt As frmqt, ByVal HDBH As String) As Boolean
        Dim ret As Boolean = False
        ' Automatic mode first checks that 零售活动 has any rows at all; a query error is swallowed
        ' and the loop runs anyway.
        If HDBH = "" Then
            Dim rec As OleDbDataReader = Nothing
            Try
                Strsql = "select 活动类型 from 零售活动 "
                CNmain.RunSql(Strsql, rec)
                ' Returning inside Try still runs the Finally that closes the reader.
                If Not rec.HasRows Then Return False
            Catch ex As Exception

            Finally
                If Not IsNothing(rec) Then rec.Close()
            End Try
            ' Restarts from DPZK whenever an applier reports a change, and leaves only once all
            ' four report nothing in a single pass. A change by a later kind can therefore let
            ' earlier kinds re-examine the rows it left unstamped.
            Do
                ret = CheckHD_ZB(Fqt, LSHD.DPZK)
                If ret Then Continue Do
                ret = CheckHD_ZB(Fqt, LSHD.KBXS)
                If ret Then Continue Do
                ret = CheckHD_ZB(Fqt, LSHD.GSPZSP)
                If ret Then Continue Do
                ret = CheckHD_ZB(Fqt, LSHD.RXSPZH)
                If ret Then Continue Do
                Exit Do
            Loop
            ' Splitting and merging rows can change row positions, so 序号 is rewritten from 1 after
            ' all promotions are applied.
            For i As Integer = 0 To Fqt.DGV.Rows.Count - 1
                Fqt.DGV.Rows(i).Cells("序号").Value = i + 1
            Next
            Return True
        Else
            Return CheckHD_Fqt_HD_GDZHXS(Fqt, HDBH)
        End If
    End Function
#Region "零售活动--加钱换购"
    Public Structure _HD_JQHG
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long

        Dim SaleJe As Decimal '满足金额
        Dim AddJe As Decimal
        Dim HDbkid As Long '赠送的BKID
        Dim HDspsl As Decimal '赠送的数量

        Dim Stop_Flag As Boolean
    End Structure

#End Region
#Region "零售活动--捆绑销售"
    ''' <summary>
    ''' KBXS promotion applied by CheckHD_KBXS. Each item HDbkid(i) must be found in HDspsl(i) units
    ''' of unstamped rows, and HDspzk(i) becomes those rows' 折扣. HDhjje and HDhjsl are kept in 活动金额
    ''' and 活动折扣.
    ''' </summary>
    Public Structure _HD_KBXS
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long
        Dim HDhjje As Decimal
        Dim HDhjsl As Decimal
        Dim OnlyHY_Flagaa As Integer '1=不可以和优惠卷同时使用
        '2=会员才可以和优惠卷同时使用
        Dim Stop_Flag As Boolean
        Dim HDbkid() As Long
        Dim HDspsl() As Decimal
        Dim HDspzk() As Decimal
    End Structure
    ''' <summary>
    ''' Allocation record for one KBXS item. HjSL is the number of units taken so far. DGVRowNum and
    ''' UseSL are parallel, holding each grid row used and how many of its units were taken.
    ''' </summary>
    Public Structure _DGVSPinfo
        Dim HjSL As Decimal
        Dim DGVRowNum() As Integer
        Dim UseSL() As Decimal
    End Structure
    ''' <summary>
    ''' Rebuilds the module snapshot of the grid from scratch. It sums 数量 per distinct bkid,
    ''' collects distinct non-empty 活动类型 values and builds the comma-separated bkid list. Rows
    ''' already in a promotion are included in the quantity totals.
    ''' </summary>
    Private Sub creat_qtdgv(ByVal Fqt As frmqt)
        Dim k_Row As DataGridViewRow
        Dim one_bkid As Long, Sl As Long
        Dim k_hdname As String
        Dim k_hdtype As String
        Dim k As Integer
        qtdgv_bk = Nothing
        qtdgv_bknum = -1
        qtdgv_bk_sql = ""
        qtdgv_hdtype = Nothing
        qtdgv_hdtype_num = -1
        For Each k_Row In Fqt.DGV.Rows
            ' Sl is Long, so a fractional 数量 is rounded on this conversion before it is summed.
            one_bkid = k_Row.Cells("bkid").Value
            Sl = k_Row.Cells("数量").Value
            k_hdname = k_Row.Cells("活动名称").Value.ToString
            k_hdtype = k_Row.Cells("活动类型").Value.ToString
            ' For rows of bkid 5 with 数量 2, bkid 7 with 1 and bkid 5 with 3, the snapshot ends as
            ' 5 with 5 and 7 with 1, and the list becomes "5,7".
            If qtdgv_bknum = -1 Then
                qtdgv_bknum += 1
                ReDim Preserve qtdgv_bk(qtdgv_bknum)
                qtdgv_bk(qtdgv_bknum).bkid = one_bkid
                qtdgv_bk(qtdgv_bknum).sl = Sl
            Else
                Dim Have_flag As Boolean = False
                For k = 0 To qtdgv_bknum
                    If qtdgv_bk(k).bkid = one_bkid Then
                        Have_flag = True
                        qtdgv_bk(k).sl += Sl
                    End If
                Next
                If Have_flag = False Then
                    qtdgv_bknum += 1
                    ReDim Preserve qtdgv_bk(qtdgv_bknum)
                    qtdgv_bk(qtdgv_bknum).bkid = one_bkid
                    qtdgv_bk(qtdgv_bknum).sl = Sl
                End If
            End If

            ' When Check_arr_samp_strval reports the type as not yet in the list, the type is
            ' appended.
            If k_hdtype <> "" Then
                If Check_arr_samp_strval(qtdgv_hdtype, k_hdtype) = False Then
                    qtdgv_hdtype_num += 1
                    ReDim Preserve qtdgv_hdtype(qtdgv_hdtype_num)
                    qtdgv_hdtype(qtdgv_hdtype_num) = k_hdtype
                End If
            End If

        Next

        qtdgv_bk_sql = ""
        If qtdgv_bknum > -1 Then
            For k = 0 To qtdgv_bknum
                ' Each bkid is followed by a comma, and the trailing one is trimmed, leaving a
                ' list that can go inside SQL IN ( ).
                qtdgv_bk_sql += qtdgv_bk(k).bkid & ","
            Next
            qtdgv_bk_sql = qtdgv_bk_sql.Trim(",")
            qtdgv_bk_sql = qtdgv_bk_sql
        End If
    End Sub
    ''' <summary>
    ''' Tests a promotion's hdyq against the snapshot. NoSampTypeHd fails when hdtype is already on
    ''' the grid, NoAllHd fails when any type is, and every other value passes. It is only
    ''' meaningful after creat_qtdgv has run.
    ''' </summary>
    Private Function check_hdtype_samp(ByVal hdtype As String, ByVal hdyq As Integer) As Boolean
        Dim check_flag As Boolean
        Dim have_any_hd As Boolean
        check_flag = Check_arr_samp_strval(qtdgv_hdtype, hdtype)
        have_any_hd = IIf(qtdgv_hdtype_num = -1, False, True)
        Select Case hdyq
            Case _HD_Yq.NoSampTypeHd
                If check_flag Then Return False
            Case _HD_Yq.NoAllHd
                If have_any_hd Then Return False
            Case Else
                Return True
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Applies every promotion of one kind now in force for the current store, narrowed by the
    ''' grid's bkids. It returns True when at least one changed the grid, and False on error or when
    ''' none applied.
    ''' </summary>
    Private Function CheckHD_ZB(ByRef Fqt As frmqt, ByVal HdType As String) As Boolean
        Dim rec As OleDbDataReader = Nothing
        Dim ret As Boolean = False

        Try
            ' The snapshot taken here feeds both the bkid filter and check_hdtype_samp.
            ' CheckHD_KBXS and CheckHD_GspZsp rebuild it themselves, while the DPZK and RXSPZH
            ' loops keep this first snapshot throughout.
            Call creat_qtdgv(Fqt)

            Dim HD_KBXS() As _HD_KBXS = Nothing
            Dim HD_DPZK() As _HD_DPZK = Nothing
            Dim HD_GSPZSP() As _HD_GSPZSP = Nothing
            Dim HD_RXSPZH() As _HD_RXSPZH = Nothing
            Select Case HdType
                Case LSHD.KBXS
                    HD_KBXS = HD_KBXS_Read_ALL("", OC_Curr_StoreName, qtdgv_bk_sql, True, False)
                    If IsNothing(HD_KBXS) Then Return False
                    For i = 0 To HD_KBXS.GetUpperBound(0)
                        ' Promotions whose hdyq forbids combining with what the snapshot shows are
                        ' skipped before any row is touched.
                        If check_hdtype_samp(HdType, HD_KBXS(i).HDYQ) = False Then Continue For
                        If CheckHD_KBXS(Fqt, HD_KBXS(i)) Then
                            ret = True
                        End If
                    Next
                Case LSHD.DPZK
                    ' For DPZK the bkid list limits both which promotions are read and which of
                    ' their item rows are loaded.
                    HD_DPZK = HD_DPZK_Read_ALL("", OC_Curr_StoreName, qtdgv_bk_sql, True, False, True)
                    If IsNothing(HD_DPZK) Then Return False
                    For i = 0 To HD_DPZK.GetUpperBound(0)
                        If check_hdtype_samp(HdType, HD_DPZK(i).HDYQ) = False Then Continue For
                        If CheckHD_DPZK(Fqt, HD_DPZK(i)) Then
                            ret = True
                        End If
                    Next
                Case LSHD.GSPZSP
                    ' For GSPZSP the list keeps only promotions whose buy item and gift item are
                    ' both on the grid.
                    HD_GSPZSP = HD_GSPZSP_Read_ALL("", OC_Curr_StoreName, qtdgv_bk_sql, True, False)
                    If IsNothing(HD_GSPZSP) Then Return False
                    For i = 0 To HD_GSPZSP.GetUpperBound(0)
                        If check_hdtype_samp(HdType, HD_GSPZSP(i).HDYQ) = False Then Continue For
                        If CheckHD_GspZsp(Fqt, HD_GSPZSP(i)) Then
                            ret = True
                        End If
                    Next
                Case LSHD.RXSPZH
                    HD_RXSPZH = HD_RXSPZH_Read_ALL("", OC_Curr_StoreName, qtdgv_bk_sql, True, False)
                    If IsNothing(HD_RXSPZH) Then Return False
                    For i = 0 To HD_RXSPZH.GetUpperBound(0)
                        If check_hdtype_samp(HdType, HD_RXSPZH(i).HDYQ) = False Then Continue For
                        If CheckHD_RXSPZH(Fqt, HD_RXSPZH(i)) Then
                            ret = True
                        End If
                    Next
            End Select

            ' ret stays True once any promotion of the kind applied, even if later ones did not.
            Return ret
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Applies one KBXS promotion all-or-nothing. Units are allocated from unstamped rows for every
    ''' item, and only when each item is fully covered are rows split, stamped, given the item's
    ''' discount and repriced. Errors show a message and return False.
    ''' </summary>
    Private Function CheckHD_KBXS(ByRef Fqt As frmqt, ByVal HD_KBXS As _HD_KBXS) As Boolean
        Try
            Dim HD_have_add_flag As Boolean = False
            Dim DGVSPinfo(-1) As _DGVSPinfo
            Dim HdType As String

            ' A KBXS promotion without item rows cannot apply.
            If IsNothing(HD_KBXS.HDbkid) Then Return False
            If Fqt.lbhykh.Text = "" And HD_KBXS.OnlyHY_Flagaa = 1 Then Return False '只会员才可以使用
            ' For a promotion limited by OnlyHY_Flagaa 2 when lbhykh has text,
            ' Fqt.Clear_Hdmc_Samp_Row is called with its name before returning.
            If Fqt.lbhykh.Text <> "" And HD_KBXS.OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                Fqt.Clear_Hdmc_Samp_Row(New String() {HD_KBXS.mc})
                Return False
            End If

            ' The snapshot is rebuilt so check_hdbkid_exist sees the grid as left by earlier
            ' promotions.
            Call creat_qtdgv(Fqt)
            Dim i As Integer
            For i = 0 To HD_KBXS.HDbkid.GetUpperBound(0)
                ' This pre-check uses totals that include stamped rows, so it only rules out
                ' bundles the grid cannot possibly cover; the allocation below decides.
                If check_hdbkid_exist(HD_KBXS.HDbkid(i), HD_KBXS.HDspsl(i)) = False Then
                    Return False
                End If
            Next
            HdType = LSHD.KBXS

            ' One allocation record per item, indexed like HD_KBXS.HDbkid.
            ReDim DGVSPinfo(HD_KBXS.HDbkid.GetUpperBound(0))

            Dim k_bkid As Long
            Dim k_sl As Decimal
            Dim k As Integer
            For i = 0 To HD_KBXS.HDbkid.GetUpperBound(0)
                DGVSPinfo(i).HjSL = 0
            Next
            '满足数量
            For i = 0 To HD_KBXS.HDbkid.GetUpperBound(0)
                '活动数量-已用的
                For k = 0 To Fqt.DGV.Rows.Count - 1
                    k_bkid = Fqt.DGV.Rows(k).Cells("bkid").Value
                    k_sl = Fqt.DGV.Rows(k).Cells("数量").Value.ToString
                    If Fqt.DGV.Rows(k).Cells("活动类型").Value.ToString() <> "" Then Continue For
                    '没有可以用的数量
                    If (HD_KBXS.HDspsl(i) - DGVSPinfo(i).HjSL) = 0 Then Exit For
                    ' With an item needing 3 units and unstamped rows of 2 and 4 units of its
                    ' bkid, the first row gives 2 and the second gives 1, so HjSL reaches 3 with
                    ' UseSL 2 and 1.
                    If k_bkid = HD_KBXS.HDbkid(i) And (HD_KBXS.HDspsl(i) - DGVSPinfo(i).HjSL) > 0 Then
                        Dim nowNum As Integer = 0
                        If DGVSPinfo(i).HjSL = 0 Then
                            nowNum = 0
                        Else
                            nowNum = DGVSPinfo(i).DGVRowNum.GetUpperBound(0) + 1
                        End If
                        ReDim Preserve DGVSPinfo(i).UseSL(nowNum)
                        ReDim Preserve DGVSPinfo(i).DGVRowNum(nowNum)
                        Dim sl_use As Decimal = HD_KBXS.HDspsl(i) - DGVSPinfo(i).HjSL
                        If sl_use >= k_sl Then
                            DGVSPinfo(i).HjSL += k_sl
                            DGVSPinfo(i).DGVRowNum(nowNum) = k
                            DGVSPinfo(i).UseSL(nowNum) = k_sl
                        Else
                            DGVSPinfo(i).HjSL += sl_use
                            DGVSPinfo(i).DGVRowNum(nowNum) = k
                            DGVSPinfo(i).UseSL(nowNum) = sl_use
                        End If
                    End If
                Next
            Next
            ' Any item short of its quantity returns False here, before any row has been split or
            ' stamped.
            For i = 0 To HD_KBXS.HDbkid.GetUpperBound(0)
                If DGVSPinfo(i).HjSL <> HD_KBXS.HDspsl(i) Then Return HD_have_add_flag
            Next

            For i = 0 To DGVSPinfo.GetUpperBound(0)
                For j = 0 To DGVSPinfo(i).DGVRowNum.GetUpperBound(0)
                    Dim get_dgv_row As Integer = DGVSPinfo(i).DGVRowNum(j)
                    Dim dgv_sl As Decimal = Fqt.DGV.Rows(get_dgv_row).Cells("数量").Value
                    Dim use_sl As Decimal = DGVSPinfo(i).UseSL(j)

                    ' A row only partly used is split so that the promotion's part has exactly
                    ' use_sl units.
                    If use_sl < dgv_sl Then
                        If Fqt.DGV_Row_SPLIT(get_dgv_row, use_sl) = False Then Return False
                    End If

                    Fqt.DGV.Rows(get_dgv_row).Cells("活动类型").Value = HdType
                    Fqt.DGV.Rows(get_dgv_row).Cells("活动名称").Value = HD_KBXS.mc
                    ' The item's discount is written only when the promotion has a discount array;
                    ' otherwise the row keeps its current 折扣.
                    If IsNothing(HD_KBXS.HDspzk) = False Then Fqt.DGV.Rows(get_dgv_row).Cells("折扣").Value = HD_KBXS.HDspzk(i)
                    ' 金额 is 数量 × 单价 × 折扣, recomputed after the row is stamped, and the row is then
                    ' passed to Fqt.JE_Row_Chg with its quantity and amount.
                    Fqt.DGV.Rows(get_dgv_row).Cells("金额").Value = Fqt.DGV.Rows(get_dgv_row).Cells("数量").Value * Fqt.DGV.Rows(get_dgv_row).Cells("单价").Value * Fqt.DGV.Rows(get_dgv_row).Cells("折扣").Value
                    Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(get_dgv_row), Fqt.DGV.Rows(get_dgv_row).Cells("数量").Value, Fqt.DGV.Rows(get_dgv_row).Cells("金额").Value)
                    HD_have_add_flag = True
                Next
            Next
            Return HD_have_add_flag
        Catch ex As Exception
            MessageBox.Show("参加活动:" & HD_KBXS.mc & " 失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks a GDZHXS promotion's member condition, then its schedule, store and hdyq through the
    ''' shared check, with Prompt_flag deciding whether refusals show a message.
    ''' </summary>
    Private Function Check_HD_GDZHXS_Allow_Flag(ByRef Fqt As frmqt, ByVal GDZHXS As _HD_GDZHXS, ByVal Prompt_flag As Boolean) As Boolean
        If Fqt.lbhykh.Text = "" And GDZHXS.OnlyHY_Flagaa = 1 Then Return False '只会员才可以使用
        If Fqt.lbhykh.Text <> "" And GDZHXS.OnlyHY_Flagaa = 2 Then '只非会员才可以使用
            Fqt.Clear_Hdmc_Samp_Row(New String() {GDZHXS.BH})
            Return False
        End If
        If Check_HD_HdType_Hdyq_Time_StoreName_Allow_Flag(Fqt, LSHD.GDZHXS, GDZHXS.HDYQ, GDZHXS.hdtime, GDZHXS.HdStoreName, Prompt_flag) = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Shared eligibility check. The schedule is always tested now; 活动范围 must hold :所有门店: or
    ''' :current store:. hdyq 1 or 2 refuses when the grid already has a row of the same type or of
    ''' any type. Each refusal returns False, with a message when Prompt_flag is set.
    ''' </summary>
    Private Function Check_HD_HdType_Hdyq_Time_StoreName_Allow_Flag(ByRef Fqt As frmqt, ByVal HdType As String, ByVal hdyq As Long, ByVal Hdtime As _HD_time, ByVal HDStoreName As String, ByVal Prompt_flag As Boolean) As Boolean
        Dim dgv_total_je As Decimal = 0
        If check_now_flag_CHECK(True, Hdtime) = False Then
            If Prompt_flag = True Then
                MessageBox.Show("不在活动时间内，不能参加！")
            End If
            Return False
        End If
        ' Store names are matched between colons, so 活动范围 ":总店:分店A:" admits 分店A but not 分店.
        If HDStoreName.IndexOf(":" & "所有门店" & ":") < 0 Then
            If HDStoreName.IndexOf(":" & OC_Curr_StoreName & ":") < 0 Then
                If Prompt_flag = True Then
                    MessageBox.Show("当前门店【" & OC_Curr_StoreName & "】，不参加此项活动！")
                End If
                Return False
            End If
        End If
        Select Case hdyq
            Case _HD_Yq.NoYq

            Case _HD_Yq.NoSampTypeHd '不可以和同类型的活动同时使用
                For Each k_Row As DataGridViewRow In Fqt.DGV.Rows
                    If k_Row.Cells("活动类型").Value = HdType Then
                        If Prompt_flag = True Then
                            MessageBox.Show("当前活动不可以和同类型的活动同时参加！")
                        End If
                        Return False
                    End If
                Next
            Case _HD_Yq.NoAllHd '不可以和任何活动同时使用
                For Each k_Row As DataGridViewRow In Fqt.DGV.Rows
                    If k_Row.Cells("活动类型").Value <> "" Then
                        If Prompt_flag = True Then
                            MessageBox.Show("当前不可以和任何活动同时参加！")
                        End If
                        Return False
                    End If
                Next
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Applies one GDZHXS promotion by name. It reads it with the time check, keeps the first
    ''' result and checks eligibility with prompts on. It then loads the IN_* arrays with one entry
    ''' per item and asks Fqt.HD_Add_SP to add them, returning that result.
    ''' </summary>
    Private Function CheckHD_Fqt_HD_GDZHXS(ByRef Fqt As frmqt, ByVal HDBH As String) As Boolean
        If HDBH = "" Then Return False
        Dim Hd(0) As _HD_GDZHXS
        Hd = HD_GDZHXS_Read_ALL(HDBH, OC_Curr_StoreName, True, False)
        If IsNothing(Hd) Then Return False
        If Check_HD_GDZHXS_Allow_Flag(Fqt, Hd(0), True) = False Then Return False
        If IsNothing(Hd(0).HDbkid) Then Return False
        ' IN_Rec_num gets the upper bound, one less than the number of items.
        IN_Rec_num = Hd(0).HDbkid.GetUpperBound(0)
        ReDim IN_bkid(Hd(0).HDbkid.GetUpperBound(0))
        ReDim IN_SL(Hd(0).HDbkid.GetUpperBound(0))
        ReDim IN_DJ(Hd(0).HDbkid.GetUpperBound(0))
        ReDim IN_ZK(Hd(0).HDbkid.GetUpperBound(0))
        ReDim IN_HDname(Hd(0).HDbkid.GetUpperBound(0))
        ReDim IN_HDtype(Hd(0).HDbkid.GetUpperBound(0))
        For i = 0 To Hd(0).HDbkid.GetUpperBound(0)
            IN_bkid(i) = Hd(0).HDbkid(i)
            IN_SL(i) = Hd(0).HDspsl(i)
            IN_ZK(i) = Hd(0).HDspzk(i)
            IN_HDname(i) = Hd(0).BH
            IN_HDtype(i) = LSHD.GDZHXS
        Next
        ' The promotion's name and type go into IN_HDname and IN_HDtype for every item.
        Return Fqt.HD_Add_SP()
    End Function
    ''' <summary>
    ''' Applies one RXSPZH promotion. Unstamped rows of its items are pooled, and the largest whole
    ''' multiple of HDsl units is chosen, most expensive rows first. The discount is then placed
    ''' according to HD_zslowdjsp. It returns True when any row was stamped.
    ''' </summary>
    Private Function CheckHD_RXSPZH(ByRef Fqt As frmqt, ByVal HD_RXSPZH As _HD_RXSPZH) As Boolean
        Dim ret As Boolean = False
        Dim HdType As String = LSHD.RXSPZH
        If IsNothing(HD_RXSPZH.HDbkid) Then Return False
        If Fqt.lbhykh.Text = "" And HD_RXSPZH.OnlyHY_Flagaa = 1 Then Return False '只会员才可以使用
        If Fqt.lbhykh.Text <> "" And HD_RXSPZH.OnlyHY_Flagaa = 2 Then '只非会员才可以使用
            Fqt.Clear_Hdmc_Samp_Row(New String() {HD_RXSPZH.mc})
            Return False
        End If
        Dim all_hj_sl As Decimal = 0
        Dim row_arr() As Integer = Nothing
        Dim row_num As Integer = -1
        Dim k, k_row As Integer
        Dim k_sl As Decimal, k_dj As Decimal
        Dim k_bkid As Long
        Dim i_max As Integer
        Dim temp As Integer
        Dim i As Integer
        Dim t_max As Integer
        Dim sl_ As Integer
        Dim i_ As Integer

        ' Every unstamped row whose bkid is one of the promotion's items joins the pool, and its
        ' 数量 is added to the total.
        For i = 0 To HD_RXSPZH.HDbkid.GetUpperBound(0)
            For k = 0 To Fqt.DGV.Rows.Count - 1
                k_bkid = Fqt.DGV.Rows(k).Cells("bkid").Value
                k_sl = Fqt.DGV.Rows(k).Cells("数量").Value.ToString
                If Fqt.DGV.Rows(k).Cells("活动类型").Value.ToString() <> "" Then Continue For
                If k_bkid = HD_RXSPZH.HDbkid(i) Then
                    row_num += 1
                    ReDim Preserve row_arr(row_num)
                    row_arr(row_num) = k
                    all_hj_sl += k_sl
                End If
            Next
        Next
        If row_num = -1 Then Return ret
        ' A pool smaller than HDsl leaves the grid untouched.
        If all_hj_sl < HD_RXSPZH.HDsl Then Return ret
        Dim valid_sl As Decimal = 0
        ' Only whole groups count: with HDsl 3 and 7 pooled units, valid_sl is Int(7 / 3) × 3 = 6.
        valid_sl = Int(all_hj_sl / HD_RXSPZH.HDsl) * HD_RXSPZH.HDsl

        '冒泡排，价高的排前面
        'i最左边--row_num最右边
        For i = 0 To row_num - 1
            ' Sorts the pooled row indexes by 单价, highest first; k_sl temporarily holds a price
            ' here.
            k_dj = Fqt.DGV.Rows(row_arr(i)).Cells("单价").Value
            For k = i + 1 To row_num
                k_sl = Fqt.DGV.Rows(row_arr(k)).Cells("单价").Value
                If k_dj < k_sl Then
                    temp = row_arr(i)
                    row_arr(i) = row_arr(k)
                    row_arr(k) = temp
                    k_dj = k_sl
                End If
            Next
        Next
        '------::---------活动折扣------
        '谁参加活动，就让那一行参加活动-----
        If HD_RXSPZH.HD_zslowdjsp = "是" Then
            ' Mode 是 discounts one unit per group of HDsl. It takes rows from the most expensive
            ' until valid_sl units are covered and splits every chosen row into single units. The
            ' last unit of each group, the cheapest one, gets HDZK. Identical rows are merged
            ' again at the end.
            Dim zs_num As Integer = -1
            Dim new_dgv_row() As Integer = Nothing
            For k = 0 To row_num
                i_max = row_arr(k)
                If valid_sl <= 0 Then Exit For '可参加，轮到0 了，就不在操作
                k_sl = Fqt.DGV.Rows(i_max).Cells("数量").Value.ToString
                ' The row where valid_sl runs out is split at valid_sl, and the code keeps using
                ' i_max as the participating part.
                If valid_sl < k_sl Then '可参加的数量--等于行数的一部分
                    If Fqt.DGV_Row_SPLIT(i_max, valid_sl) = False Then
                        Return False
                    End If
                End If
                zs_num += 1
                ReDim Preserve new_dgv_row(zs_num)
                new_dgv_row(zs_num) = i_max
                valid_sl -= k_sl
            Next

            '是否拆分
            k = 0
            ' Each chosen entry with 数量 above 1 is split off one unit at a time, and both parts
            ' are stamped at 折扣 1. zs_num grows with each split, so the loop continues until every
            ' entry is a single unit.
            Do While k <= zs_num
                k_row = new_dgv_row(k)
                k_sl = Fqt.DGV.Rows(k_row).Cells("数量").Value.ToString
                If k_sl > 1 Then
                    If Fqt.DGV_Row_SPLIT(k_row, 1) = False Then
                        Return False
                    End If
                    zs_num += 1
                    ReDim Preserve new_dgv_row(zs_num)
                    For t_max = zs_num - 1 To k + 1 Step -1
                        new_dgv_row(t_max + 1) = new_dgv_row(t_max)
                    Next
                    ' The code takes the newest grid row as the remainder and inserts its index
                    ' right after the current entry, keeping the price order, so the next pass
                    ' splits it further.
                    new_dgv_row(k + 1) = Fqt.DGV.Rows.Count - 1

                    i_max = new_dgv_row(k + 1)
                    Fqt.DGV.Rows(i_max).Cells("活动类型").Value = HdType
                    Fqt.DGV.Rows(i_max).Cells("活动名称").Value = HD_RXSPZH.mc
                    Fqt.DGV.Rows(i_max).Cells("折扣").Value = 1
                    '计算金额
                    Fqt.DGV.Rows(i_max).Cells("金额").Value = Fqt.DGV.Rows(i_max).Cells("数量").Value * Fqt.DGV.Rows(i_max).Cells("单价").Value * Fqt.DGV.Rows(i_max).Cells("折扣").Value
                    Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(i_max), Fqt.DGV.Rows(i_max).Cells("数量").Value, Fqt.DGV.Rows(i_max).Cells("金额").Value)
                End If

                Fqt.DGV.Rows(k_row).Cells("活动类型").Value = HdType
                Fqt.DGV.Rows(k_row).Cells("活动名称").Value = HD_RXSPZH.mc
                Fqt.DGV.Rows(k_row).Cells("折扣").Value = 1
                '计算金额
                Fqt.DGV.Rows(k_row).Cells("金额").Value = Fqt.DGV.Rows(k_row).Cells("数量").Value * Fqt.DGV.Rows(k_row).Cells("单价").Value * Fqt.DGV.Rows(k_row).Cells("折扣").Value
                Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(k_row), Fqt.DGV.Rows(k_row).Cells("数量").Value, Fqt.DGV.Rows(k_row).Cells("金额").Value)
                k += 1
            Loop

            Dim NEW_DGV_Row2() As Integer = Nothing
            Dim num As Integer
            ' With 6 unit rows and HDsl 3, num is 6 / 3 − 1 = 1. The rows at positions 2 and 5 get
            ' HDZK; in price order P,P,Q,Q,Q,R these are the third and sixth units.
            num = Convert.ToInt32(((zs_num + 1) / HD_RXSPZH.HDsl) - 1)
            ReDim NEW_DGV_Row2(num)
            For sl_ = 0 To num
                NEW_DGV_Row2(sl_) = new_dgv_row(((sl_ + 1) * HD_RXSPZH.HDsl) - 1)
            Next
            For sl_ = 0 To num
                i_ = NEW_DGV_Row2(sl_)
                Fqt.DGV.Rows(i_).Cells("活动类型").Value = HdType
                Fqt.DGV.Rows(i_).Cells("活动名称").Value = HD_RXSPZH.mc
                ' An HDZK of 1 is replaced by 0, making the chosen unit free; this changes only
                ' the local copy, since the structure arrives ByVal.
                If HD_RXSPZH.HDZK = 1 Then HD_RXSPZH.HDZK = 0
                Fqt.DGV.Rows(i_).Cells("折扣").Value = HD_RXSPZH.HDZK
                Fqt.DGV.Rows(i_).Cells("金额").Value = Fqt.DGV.Rows(i_).Cells("数量").Value * Fqt.DGV.Rows(i_).Cells("单价").Value * Fqt.DGV.Rows(i_).Cells("折扣").Value
                Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(i_), Fqt.DGV.Rows(i_).Cells("数量").Value, Fqt.DGV.Rows(i_).Cells("金额").Value)
                ret = True
            Next

            ' Merges the single-unit rows back together where type, name, bkid, discount and price
            ' all agree.
            Call Dgv_Samp_HB(Fqt.DGV, HdType, HD_RXSPZH.mc)

        ElseIf HD_RXSPZH.HD_zslowdjsp = "否" Then
            ' Mode 否 gives HDZK to every qualifying unit, most expensive rows first, splitting the
            ' row where valid_sl runs out.
            For k = 0 To row_num
                k_row = row_arr(k)
                If valid_sl <= 0 Then Exit For '可参加，用过了
                k_bkid = Fqt.DGV.Rows(k_row).Cells("bkid").Value
                k_sl = Fqt.DGV.Rows(k_row).Cells("数量").Value.ToString
                If valid_sl < k_sl Then '可参加的数量--等于行数的一部分
                    If Fqt.DGV_Row_SPLIT(k_row, valid_sl) = False Then
                        Return False
                    End If
                End If
                Fqt.DGV.Rows(k_row).Cells("活动类型").Value = HdType
                Fqt.DGV.Rows(k_row).Cells("活动名称").Value = HD_RXSPZH.mc
                Fqt.DGV.Rows(k_row).Cells("折扣").Value = HD_RXSPZH.HDZK
                '计算金额
                Fqt.DGV.Rows(k_row).Cells("金额").Value = Fqt.DGV.Rows(k_row).Cells("数量").Value * Fqt.DGV.Rows(k_row).Cells("单价").Value * Fqt.DGV.Rows(k_row).Cells("折扣").Value
                Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(k_row), Fqt.DGV.Rows(k_row).Cells("数量").Value, Fqt.DGV.Rows(k_row).Cells("金额").Value)
                valid_sl -= k_sl
                ret = True
            Next
        End If
        ' Mode 商品折扣 works like 否, but each row's discount is looked up by promotion name and bkid
        ' in the item table.
        If HD_RXSPZH.HD_zslowdjsp = "商品折扣" Then
            Dim need_bkid As Long, need_sl As Decimal
            For k = 0 To row_num
                k_row = row_arr(k)
                If valid_sl <= 0 Then Exit For '可参加，用过了

                need_bkid = Fqt.DGV.Rows(k_row).Cells("bkid").Value
                need_sl = Fqt.DGV.Rows(k_row).Cells("数量").Value.ToString
                If valid_sl < need_sl Then '可参加的数量--等于行数的一部分
                    If Fqt.DGV_Row_SPLIT(k_row, valid_sl) = False Then
                        Return False
                    End If
                End If
                Fqt.DGV.Rows(k_row).Cells("活动类型").Value = HdType
                Fqt.DGV.Rows(k_row).Cells("活动名称").Value = HD_RXSPZH.mc
                ' An item row that is missing or unreadable gives discount 1, leaving the price
                ' unchanged.
                Fqt.DGV.Rows(k_row).Cells("折扣").Value = HD_RXSPZH_Read_sp_zk(HD_RXSPZH.mc, need_bkid)
                '计算金额
                Fqt.DGV.Rows(k_row).Cells("金额").Value = Fqt.DGV.Rows(k_row).Cells("数量").Value * Fqt.DGV.Rows(k_row).Cells("单价").Value * Fqt.DGV.Rows(k_row).Cells("折扣").Value
                Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(k_row), Fqt.DGV.Rows(k_row).Cells("数量").Value, Fqt.DGV.Rows(k_row).Cells("金额").Value)
                valid_sl -= need_sl
                ret = True
            Next
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Merges any two grid rows, stamped or not, whose 活动类型, 活动名称, bkid, 折扣 and 单价 all agree. The
    ''' later row's 数量, 金额, 码洋 and 提成金额 are added into the earlier one. Merged rows, and any row
    ''' whose bkid was already 0, are then removed.
    ''' </summary>
    Private Sub Dgv_Samp_HB(ByRef dgv As DataGridView, ByVal hdlx As String, ByVal hdmc As String)
        Dim hb_num As Integer = 0
        For i = 0 To dgv.Rows.Count - 2
            For k = i + 1 To dgv.Rows.Count - 1
                If dgv.Rows(i).Cells("活动类型").Value = dgv.Rows(k).Cells("活动类型").Value _
                    AndAlso dgv.Rows(i).Cells("活动名称").Value = dgv.Rows(k).Cells("活动名称").Value _
                    AndAlso dgv.Rows(i).Cells("bkid").Value = dgv.Rows(k).Cells("bkid").Value _
                    AndAlso dgv.Rows(i).Cells("折扣").Value = dgv.Rows(k).Cells("折扣").Value _
                    AndAlso dgv.Rows(i).Cells("单价").Value = dgv.Rows(k).Cells("单价").Value _
                    AndAlso dgv.Rows(i).Cells("bkid").Value <> 0 Then
                    dgv.Rows(i).Cells("数量").Value += dgv.Rows(k).Cells("数量").Value
                    dgv.Rows(i).Cells("金额").Value += dgv.Rows(k).Cells("金额").Value
                    dgv.Rows(i).Cells("码洋").Value += dgv.Rows(k).Cells("码洋").Value
                    dgv.Rows(i).Cells("提成金额").Value += dgv.Rows(k).Cells("提成金额").Value
                    ' Zeroing the bkid marks the row for removal and keeps it from matching again,
                    ' since a match needs a non-zero bkid.
                    dgv.Rows(k).Cells("bkid").Value = 0
                    hb_num += 1
                End If
            Next
        Next

        ' Rows are removed from the end backwards so that the indexes of rows not yet visited stay
        ' valid.
        For i = dgv.Rows.Count - 1 To 0 Step -1
            If dgv.Rows(i).Cells("bkid").Value = 0 Then
                dgv.Rows.RemoveAt(i)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Applies one DPZK promotion row by row. Each unstamped grid row takes the discount of the
    ''' first promotion item that matches it. Matching is by category for items with a category,
    ''' otherwise by bkid. Returns True when any row was stamped.
    ''' </summary>
    Private Function CheckHD_DPZK(ByRef Fqt As frmqt, ByVal HD_DPZK As _HD_DPZK) As Boolean
        Try
            Dim HdType As String = LSHD.DPZK
            If IsNothing(HD_DPZK.HDbkid) Then Return False
            Dim ret As Boolean = False
            Dim k_bkid As Long
            Dim k_splb As String
            Dim check_splb As String
            If Fqt.lbhykh.Text = "" And HD_DPZK.OnlyHY_Flagaa = 1 Then Return False '只会员才可以使用
            If Fqt.lbhykh.Text <> "" And HD_DPZK.OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                Fqt.Clear_Hdmc_Samp_Row(New String() {HD_DPZK.mc})
                Return False
            End If

            For k = 0 To Fqt.DGV.Rows.Count - 1
                If Fqt.DGV.Rows(k).Cells("活动类型").Value.ToString() <> "" Then Continue For
                k_bkid = Fqt.DGV.Rows(k).Cells("bkid").Value
                k_splb = Fqt.DGV.Rows(k).Cells("类别").Value.ToString() '用于判断商品类别
                For i = 0 To HD_DPZK.HDbkid.GetUpperBound(0)
                    ' An item with a non-empty category matches rows by 类别 only, and its bkid is
                    ' then ignored.
                    If HD_DPZK.HDsplb(i) <> "" Then
                        check_splb = HD_DPZK.HDsplb(i)
                        If check_splb = k_splb Then
                            Fqt.DGV.Rows(k).Cells("活动类型").Value = HdType
                            Fqt.DGV.Rows(k).Cells("活动名称").Value = HD_DPZK.mc
                            Fqt.DGV.Rows(k).Cells("折扣").Value = HD_DPZK.HDspzk(i)
                            '计算金额
                            Fqt.DGV.Rows(k).Cells("金额").Value = Fqt.DGV.Rows(k).Cells("数量").Value * Fqt.DGV.Rows(k).Cells("单价").Value * Fqt.DGV.Rows(k).Cells("折扣").Value
                            Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(k), Fqt.DGV.Rows(k).Cells("数量").Value, Fqt.DGV.Rows(k).Cells("金额").Value)
                            ret = True
                            ' Exit For stops at the first matching item, so item order decides
                            ' which discount a row receives.
                            Exit For
                        End If
                    Else
                        If HD_DPZK.HDbkid(i) = k_bkid Then
                            Fqt.DGV.Rows(k).Cells("活动类型").Value = HdType
                            Fqt.DGV.Rows(k).Cells("活动名称").Value = HD_DPZK.mc
                            Fqt.DGV.Rows(k).Cells("折扣").Value = HD_DPZK.HDspzk(i)
                            '计算金额
                            Fqt.DGV.Rows(k).Cells("金额").Value = Fqt.DGV.Rows(k).Cells("数量").Value * Fqt.DGV.Rows(k).Cells("单价").Value * Fqt.DGV.Rows(k).Cells("折扣").Value
                            Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(k), Fqt.DGV.Rows(k).Cells("数量").Value, Fqt.DGV.Rows(k).Cells("金额").Value)
                            ret = True
                            Exit For
                        End If
                    End If
                Next
            Next
            Return ret
        Catch ex As Exception
            MessageBox.Show("参加活动:" & HD_DPZK.mc & " 失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' One snapshot entry: a bkid and the total 数量 of all grid rows carrying it.
    ''' </summary>
    Public Structure _qtdgv_bk
        Dim bkid As Long
        Dim sl As Decimal

    End Structure
    ''' <summary>
    ''' True when the snapshot holds bkid with a total of at least sl, so sl 0 only asks whether the
    ''' bkid is present. It relies on creat_qtdgv having run.
    ''' </summary>
    Private Function check_hdbkid_exist(ByVal bkid As Long, ByVal sl As Decimal) As Boolean
        For i As Integer = 0 To qtdgv_bknum
            If qtdgv_bk(i).bkid = bkid And qtdgv_bk(i).sl >= sl Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Applies one GSPZSP promotion. It counts unstamped units of the buy item and of the gift
    ''' item, works out how many complete rewards both can support, and splits and stamps that many
    ''' buy units. It sets the matching gift units to 折扣 0 and reprices them.
    ''' </summary>
    Private Function CheckHD_GspZsp(ByRef Fqt As frmqt, ByVal HD_GspZsp As _HD_GSPZSP) As Boolean
        Try
            Dim HdType As String = LSHD.GSPZSP
            Dim ret As Boolean = False
            If Fqt.lbhykh.Text = "" And HD_GspZsp.OnlyHY_Flagaa = 1 Then Return False '只会员才可以使用
            If Fqt.lbhykh.Text <> "" And HD_GspZsp.OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                Fqt.Clear_Hdmc_Samp_Row(New String() {HD_GspZsp.mc})
                Return False
            End If

            ' The snapshot is rebuilt because earlier promotions may have split or stamped rows.
            Call creat_qtdgv(Fqt)

            If check_hdbkid_exist(HD_GspZsp.SaleBkid, HD_GspZsp.SaleSPsl) = False Then Return False
            ' Quantity 0 only requires that the gift bkid appears somewhere on the grid.
            If check_hdbkid_exist(HD_GspZsp.HDbkid, 0) = False Then Return False
            Dim hd_use_sl As Decimal = 0, use_sl As Decimal = 0
            For k = 0 To Fqt.DGV.Rows.Count - 1
                If Fqt.DGV.Rows(k).Cells("活动类型").Value.ToString() <> "" Then Continue For
                Dim k_bkid As Long = Fqt.DGV.Rows(k).Cells("bkid").Value
                If HD_GspZsp.SaleBkid = k_bkid Then hd_use_sl = hd_use_sl + Fqt.DGV.Rows(k).Cells("数量").Value
                If HD_GspZsp.HDbkid = k_bkid Then use_sl = use_sl + Fqt.DGV.Rows(k).Cells("数量").Value
            Next
            ' Negative totals stop here with False.
            If hd_use_sl < 0 Or use_sl < 0 Then Return ret

            Dim gl As Decimal = 0
            Dim hd_sl As Decimal = 0
            gl = Int(hd_use_sl / HD_GspZsp.SaleSPsl)
            hd_sl = gl * HD_GspZsp.HDspsl

            Dim z_hd_use_sl As Decimal = 0, z_use_sl As Decimal = 0

            ' With SaleSPsl 2, HDspsl 1 and 5 buy units, 2 rewards are earned. With 3 gift units,
            ' 4 buy units and 2 gifts are used. With only 1 gift unit, 2 buy units and 1 gift are
            ' used.
            If use_sl >= hd_sl Then
                z_hd_use_sl = hd_sl / HD_GspZsp.HDspsl * HD_GspZsp.SaleSPsl
                z_use_sl = hd_sl

            Else '满足数量，是由可以取得的赠品数量决定的
                '如果赠送的数量是不够参加活动的，那么要用赠品数量去换算出要拆分的商品数量
                z_hd_use_sl = Int(use_sl / HD_GspZsp.HDspsl) * HD_GspZsp.SaleSPsl
                z_use_sl = Int(z_hd_use_sl / HD_GspZsp.SaleSPsl) * HD_GspZsp.HDspsl

            End If

            ' No complete reward, for example because no unstamped gift unit is left, means the
            ' grid is not touched.
            If z_hd_use_sl = 0 Or z_use_sl = 0 Then Return False
            Dim k_sl As String

            For k = 0 To Fqt.DGV.Rows.Count - 1
                If Fqt.DGV.Rows(k).Cells("活动类型").Value.ToString() <> "" Then Continue For
                Dim k_bkid As Long = Fqt.DGV.Rows(k).Cells("bkid").Value
                k_sl = Fqt.DGV.Rows(k).Cells("数量").Value
                ' Buy rows are stamped but keep their price; the row where the needed quantity
                ' runs out is split first.
                If HD_GspZsp.SaleBkid = k_bkid And z_hd_use_sl > 0 Then '活动需要满足的数量
                    If z_hd_use_sl < k_sl Then
                        If Fqt.DGV_Row_SPLIT(k, z_hd_use_sl) = False Then Return False
                    End If
                    Fqt.DGV.Rows(k).Cells("活动类型").Value = HdType
                    Fqt.DGV.Rows(k).Cells("活动名称").Value = HD_GspZsp.mc
                    ret = True
                    z_hd_use_sl -= k_sl
                End If
                ' Gift rows are split to the needed quantity, set to 折扣 0 and repriced, so their
                ' 金额 becomes 0.
                If HD_GspZsp.HDbkid = k_bkid And z_use_sl > 0 Then '需要赠的数量
                    If z_use_sl < k_sl Then
                        If Fqt.DGV_Row_SPLIT(k, z_use_sl) = False Then Return False
                    End If
                    Fqt.DGV.Rows(k).Cells("活动类型").Value = HdType
                    Fqt.DGV.Rows(k).Cells("活动名称").Value = HD_GspZsp.mc
                    Fqt.DGV.Rows(k).Cells("折扣").Value = 0
                    '计算金额
                    Fqt.DGV.Rows(k).Cells("金额").Value = Fqt.DGV.Rows(k).Cells("数量").Value * Fqt.DGV.Rows(k).Cells("单价").Value * Fqt.DGV.Rows(k).Cells("折扣").Value
                    Call Fqt.JE_Row_Chg(3, Fqt.DGV.Rows(k), Fqt.DGV.Rows(k).Cells("数量").Value, Fqt.DGV.Rows(k).Cells("金额").Value)
                    ret = True
                    z_use_sl -= k_sl
                End If
            Next
            Return ret
        Catch ex As Exception
            MessageBox.Show("参加活动:" & HD_GspZsp.mc & " 失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
#Region "零售活动--捆绑销售--零售活动"
    ''' <summary>
    ''' Reads KBXS promotions with the usual name, stop and store filters and time check, then loads
    ''' each one's item rows into the three parallel arrays. The whole result becomes Nothing when
    ''' not one item row was read across all promotions.
    ''' </summary>
    Public Function HD_KBXS_Read_ALL(ByVal mc As String, ByVal storename As String, ByVal bkid_sql As String, ByVal check_now_flag As Boolean, ByVal Disp_stop_HD As Boolean) As _HD_KBXS()
        Dim Ret_HD() As _HD_KBXS = Nothing
        Dim n As Integer = -1
        Dim rec As OleDbDataReader = Nothing
        Dim rec_bk As OleDbDataReader = Nothing
        Dim HD_have_read As Boolean = False
        Dim onehdtime As _HD_time
        Dim i_ret As Integer
        Try
            Strsql = "select * from 零售活动 where 活动类型='" & LSHD.KBXS & "' "
            If mc <> "" Then
                Strsql = Strsql & " and 活动名称='" & Sql_Text_Val(mc) & "'"
            End If
            If Not Disp_stop_HD Then Strsql = Strsql & " and 停止=false"
            If storename <> "" Then
                Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
            End If
            Strsql = Strsql & " order by 参加顺序,id"

            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Return Nothing
            Do While rec.Read()
                onehdtime = HDtime_read(LSHD.KBXS, rec("活动名称"))
                If Not check_now_flag_CHECK(check_now_flag, onehdtime) Then Continue Do
                n += 1
                ReDim Preserve Ret_HD(n)
                Ret_HD(n).hdtime = onehdtime
                Ret_HD(n).mc = rec("活动名称")
                Ret_HD(n).bz = rec("活动详情")
                Ret_HD(n).hdtime = HDtime_read(LSHD.KBXS, Ret_HD(n).mc)
                Ret_HD(n).HdStoreName = rec("活动范围")
                Ret_HD(n).HDYQ = rec("活动要求")
                ' Column reuse, matching HD_KBXS_Add: 活动金额 holds HDhjje, 活动折扣 holds HDhjsl and
                ' 满足金额 holds OnlyHY_Flagaa.
                Ret_HD(n).HDhjje = rec("活动金额")
                Ret_HD(n).HDhjsl = rec("活动折扣")
                Ret_HD(n).OnlyHY_Flagaa = rec("满足金额")
                Ret_HD(n).Stop_Flag = OC_DbFiledVal_Ret_IntegetVal(rec("停止"))

                Strsql = "select * from 零售活动_捆绑销售 where 活动名称='" & Sql_Text_Val(rec("活动名称").ToString) & "' "
                If Not IsNothing(rec_bk) Then rec_bk.Close()
                CNmain.RunSql(Strsql, rec_bk)
                If Not rec_bk.HasRows Then
                    Ret_HD(n).HDbkid = Nothing
                    Ret_HD(n).HDspsl = Nothing
                    Ret_HD(n).HDspzk = Nothing
                Else
                    i_ret = -1
                    Do While rec_bk.Read()
                        HD_have_read = True
                        i_ret += 1
                        ReDim Preserve Ret_HD(n).HDbkid(i_ret)
                        ReDim Preserve Ret_HD(n).HDspsl(i_ret)
                        ReDim Preserve Ret_HD(n).HDspzk(i_ret)
                        Ret_HD(n).HDbkid(i_ret) = rec_bk("活动bkid")
                        Ret_HD(n).HDspsl(i_ret) = rec_bk("活动数量")
                        Ret_HD(n).HDspzk(i_ret) = rec_bk("活动折扣")
                    Loop
                End If

            Loop
            ' Set only inside the item loop, so promotions with no item rows at all give Nothing
            ' even if main rows were found.
            If HD_have_read = False Then
                Ret_HD = Nothing
            End If
            Return Ret_HD
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
            If Not IsNothing(rec_bk) Then rec_bk.Close()
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Writes a KBXS promotion plus one item row per HDbkid entry with its quantity and discount.
    ''' HDspsl and HDspzk must be at least as long as HDbkid.
    ''' </summary>
    Public Function HD_KBXS_Add(ByVal HD_KBXS As _HD_KBXS) As Boolean
        Try
            Dim LS_HD_Table As New _LS_HD_Table
            Dim LS_HD_KBXS_Table As _LS_HD_KBXS_Table

            LS_HD_Table.HDType = LSHD.KBXS
            LS_HD_Table.mc = HD_KBXS.mc
            LS_HD_Table.bz = HD_KBXS.bz

            LS_HD_Table.hdtime = HD_KBXS.hdtime
            LS_HD_Table.HdStoreName = HD_KBXS.HdStoreName
            LS_HD_Table.HDYQ = HD_KBXS.HDYQ

            LS_HD_Table.Salebkid = 0
            LS_HD_Table.Salespsl = 0
            LS_HD_Table.HdJe = HD_KBXS.HDhjje
            LS_HD_Table.Hdzk = HD_KBXS.HDhjsl
            LS_HD_Table.HDbkid = 0
            LS_HD_Table.Splb = ""
            LS_HD_Table.HDspsl = 0
            LS_HD_Table.SaleJe = HD_KBXS.OnlyHY_Flagaa
            LS_HD_Table.Stop_Flag = HD_KBXS.Stop_Flag
            If IsNothing(HD_KBXS.HDbkid) Then
                LS_HD_KBXS_Table = Nothing
            Else
                LS_HD_KBXS_Table.mc = LS_HD_Table.mc
                ReDim LS_HD_KBXS_Table.HDbkid(HD_KBXS.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspsl(HD_KBXS.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspzk(HD_KBXS.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDsplb(HD_KBXS.HDbkid.GetUpperBound(0))
                For i = 0 To HD_KBXS.HDbkid.GetUpperBound(0)
                    LS_HD_KBXS_Table.HDbkid(i) = HD_KBXS.HDbkid(i)
                    LS_HD_KBXS_Table.HDspsl(i) = HD_KBXS.HDspsl(i)
                    LS_HD_KBXS_Table.HDspzk(i) = HD_KBXS.HDspzk(i)
                    LS_HD_KBXS_Table.HDsplb(i) = ""
                Next
            End If

            Return HD_add(LS_HD_Table, LS_HD_KBXS_Table)
        Catch ex As Exception
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        Finally
        End Try
    End Function
#End Region
#Region "零售活动--团购折合销售--零售活动 "
    ''' <summary>
    ''' Reads GDZHXS promotions with the usual filters and time check, loading item bkids,
    ''' quantities and discounts. Unlike the KBXS reader, it returns whatever was read even when no
    ''' item rows exist.
    ''' </summary>
    Public Function HD_GDZHXS_Read_ALL(ByVal mc As String, ByVal storename As String, ByVal check_now_flag As Boolean, ByVal Disp_stop_HD As Boolean) As _HD_GDZHXS()
        Dim Ret_HD() As _HD_GDZHXS = Nothing
        Dim n As Integer = -1
        Dim rec As OleDbDataReader = Nothing
        Dim rec_bk As OleDbDataReader = Nothing
        Dim onehdtime As _HD_time
        Dim i_ret As Integer

        Try
            Strsql = "select * from 零售活动 where 活动类型='" & LSHD.GDZHXS & "' "
            If Not Disp_stop_HD Then Strsql = Strsql & " and 停止=false"
            If mc <> "" Then
                Strsql = Strsql & " and 活动名称='" & Sql_Text_Val(mc) & "'"
            End If

            If storename <> "" Then
                Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
            End If

            Strsql = Strsql & " order by 参加顺序,id"

            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then Return Nothing
            Do While rec.Read()
                onehdtime = HDtime_read(LSHD.GDZHXS, rec("活动名称"))
                If Not check_now_flag_CHECK(check_now_flag, onehdtime) Then Continue Do
                n += 1
                ReDim Preserve Ret_HD(n)
                Ret_HD(n).hdtime = onehdtime
                ' The 活动名称 column fills BH for this kind.
                Ret_HD(n).BH = rec("活动名称")
                Ret_HD(n).bz = rec("活动详情")
                Ret_HD(n).hdtime = HDtime_read(LSHD.GDZHXS, Ret_HD(n).BH)
                Ret_HD(n).HdStoreName = rec("活动范围")
                Ret_HD(n).HDYQ = rec("活动要求")
                Ret_HD(n).HDhjje = rec("活动金额")
                Ret_HD(n).HDhjsl = rec("活动折扣")
                Ret_HD(n).OnlyHY_Flagaa = rec("满足金额")
                Ret_HD(n).Stop_Flag = OC_DbFiledVal_Ret_IntegetVal(rec("停止"))

                Strsql = "select * from 零售活动_捆绑销售 where 活动名称='" & Sql_Text_Val(rec("活动名称").ToString) & "' "
                If Not IsNothing(rec_bk) Then rec_bk.Close()
                CNmain.RunSql(Strsql, rec_bk)
                If Not rec_bk.HasRows Then
                    Ret_HD(n).HDbkid = Nothing
                    Ret_HD(n).HDspsl = Nothing
                    Ret_HD(n).HDspzk = Nothing
                Else
                    i_ret = -1
                    Do While rec_bk.Read()
                        i_ret += 1
                        ReDim Preserve Ret_HD(n).HDbkid(i_ret)
                        ReDim Preserve Ret_HD(n).HDspsl(i_ret)
                        ReDim Preserve Ret_HD(n).HDspzk(i_ret)
                        Ret_HD(n).HDbkid(i_ret) = rec_bk("活动bkid")
                        Ret_HD(n).HDspsl(i_ret) = rec_bk("活动数量")
                        Ret_HD(n).HDspzk(i_ret) = rec_bk("活动折扣")
                    Loop
                End If

            Loop
            ' Ret_HD is Nothing only when no promotion passed the filters and time check.
            Return Ret_HD
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
            If Not IsNothing(rec_bk) Then rec_bk.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes a GDZHXS promotion under the name held in BH, with one item row per HDbkid entry.
    ''' </summary>
    Public Function HD_GDZHXS_Add(ByVal HD_GDZHXS As _HD_GDZHXS) As Boolean
        Try
            Dim LS_HD_Table As New _LS_HD_Table
            Dim LS_HD_KBXS_Table As _LS_HD_KBXS_Table

            LS_HD_Table.HDType = LSHD.GDZHXS
            LS_HD_Table.mc = HD_GDZHXS.BH
            LS_HD_Table.bz = HD_GDZHXS.bz

            LS_HD_Table.hdtime = HD_GDZHXS.hdtime
            LS_HD_Table.HdStoreName = HD_GDZHXS.HdStoreName
            LS_HD_Table.HDYQ = HD_GDZHXS.HDYQ

            LS_HD_Table.Salebkid = 0
            LS_HD_Table.Salespsl = 0
            LS_HD_Table.HdJe = HD_GDZHXS.HDhjje
            LS_HD_Table.Hdzk = HD_GDZHXS.HDhjsl
            LS_HD_Table.HDbkid = 0
            LS_HD_Table.Splb = ""
            LS_HD_Table.HDspsl = 0
            LS_HD_Table.SaleJe = HD_GDZHXS.OnlyHY_Flagaa
            LS_HD_Table.Stop_Flag = HD_GDZHXS.Stop_Flag
            If IsNothing(HD_GDZHXS.HDbkid) Then
                LS_HD_KBXS_Table = Nothing
            Else
                LS_HD_KBXS_Table.mc = LS_HD_Table.mc
                ReDim LS_HD_KBXS_Table.HDbkid(HD_GDZHXS.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspsl(HD_GDZHXS.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspzk(HD_GDZHXS.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDsplb(HD_GDZHXS.HDbkid.GetUpperBound(0))
                For i = 0 To HD_GDZHXS.HDbkid.GetUpperBound(0)
                    LS_HD_KBXS_Table.HDbkid(i) = HD_GDZHXS.HDbkid(i)
                    LS_HD_KBXS_Table.HDspsl(i) = HD_GDZHXS.HDspsl(i)
                    LS_HD_KBXS_Table.HDspzk(i) = HD_GDZHXS.HDspzk(i)
                    LS_HD_KBXS_Table.HDsplb(i) = ""
                Next
            End If

            Return HD_add(LS_HD_Table, LS_HD_KBXS_Table)
        Catch ex As Exception
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        Finally
        End Try
    End Function
#End Region
#Region "零售活动--单品折扣--零售活动"
    ''' <summary>
    ''' Looks up one item's discount for a promotion by name and bkid. A missing row gives 1, and an
    ''' error shows a message and also gives 1, so the caller's price stays unchanged.
    ''' </summary>
    Private Function HD_RXSPZH_Read_sp_zk(ByVal mc As String, ByVal bkid As Long) As Decimal
        Dim rec As OleDbDataReader = Nothing
        Try
            Strsql = "select * from 零售活动_捆绑销售 where 活动名称='" & Sql_Text_Val(mc) & "' and  活动bkid=" & bkid
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then
                Return 1
            End If
            rec.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(rec("活动折扣"))
        Catch ex As Exception
            MessageBox.Show("读取零售活动--任选商品组合--单个商品的折扣,失败" & vbCrLf & ex.Message)
            Return 1
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try

    End Function
    ''' <summary>
    ''' Reads DPZK promotions with the usual filters and time check. With Load_spmx_flag True it
    ''' loads item rows including their category, optionally restricted to the given bkids. With it
    ''' False, no items are loaded and every passing promotion counts as read.
    ''' </summary>
    Public Function HD_DPZK_Read_ALL(ByVal mc As String, ByVal storename As String, ByVal bkid_sql As String, ByVal check_now_flag As Boolean, ByVal Disp_stop_HD As Boolean, ByVal Load_spmx_flag As Boolean) As _HD_DPZK()
        Dim Ret_HD() As _HD_DPZK = Nothing
        Dim n As Integer = -1
        Dim rec As OleDbDataReader = Nothing
        Dim rec_bk As OleDbDataReader = Nothing
        Dim HD_have_read As Boolean = False
        Dim i_ret As Integer

        Dim sp_hd_name As String = ""

        Dim onehdtime As _HD_time

        Try
            Strsql = "select * from 零售活动 where 活动类型='" & LSHD.DPZK & "' "
            If mc <> "" Then
                Strsql = Strsql & " and 活动名称='" & Sql_Text_Val(mc) & "'"
            End If
            If Not Disp_stop_HD Then Strsql = Strsql & " and 停止 =false"
            If storename <> "" Then
                Strsql = Strsql & " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
            End If
            ' A non-empty bkid list keeps only promotions that have an item row with one of those
            ' bkids or with 活动bkid = -1.
            If bkid_sql <> "" Then
                sp_hd_name = "select 活动名称 from 零售活动_捆绑销售  "
                sp_hd_name += " where (活动bkid in (" & bkid_sql & ") or 活动bkid = -1)"
                Strsql = Strsql & " and  活动名称 in (" & sp_hd_name & ") "
            End If
            Strsql = Strsql & " order by 参加顺序,id"

            CNmain.RunSql(Strsql, rec)

            If Not rec.HasRows Then Return Nothing
            Do While rec.Read()
                onehdtime = HDtime_read(LSHD.DPZK, rec("活动名称"))
                If Not check_now_flag_CHECK(check_now_flag, onehdtime) Then Continue Do
                n += 1
                ReDim Preserve Ret_HD(n)
                Ret_HD(n).hdtime = onehdtime
                Ret_HD(n).mc = rec("活动名称")
                Ret_HD(n).bz = rec("活动详情")
                Ret_HD(n).HdStoreName = rec("活动范围")
                Ret_HD(n).HDYQ = rec("活动要求")

                Ret_HD(n).HDspzl = rec("活动数量")

                Ret_HD(n).OnlyHY_Flagaa = rec("满足金额")
                Ret_HD(n).Stop_Flag = OC_DbFiledVal_Ret_IntegetVal(rec("停止"))

                ' Without item loading, HD_have_read is set for every kept promotion so the result
                ' is not discarded.
                If Load_spmx_flag = False Then
                    HD_have_read = True
                Else
                    Strsql = "select * from 零售活动_捆绑销售 where 活动名称='" & Sql_Text_Val(rec("活动名称").ToString) & "' "

                    ' The same restriction applies to which item rows are loaded, so CheckHD_DPZK
                    ' only sees items relevant to the grid plus the 活动bkid = -1 rows.
                    If bkid_sql <> "" Then
                        Strsql = Strsql & " and (活动bkid in (" & bkid_sql & ") or 活动bkid = -1)"
                    End If

                    If Not IsNothing(rec_bk) Then rec_bk.Close()
                    CNmain.RunSql(Strsql, rec_bk)
                    If Not rec_bk.HasRows Then
                        Ret_HD(n).HDbkid = Nothing
                        Ret_HD(n).HDspzk = Nothing
                    Else
                        i_ret = -1
                        Do While rec_bk.Read()
                            HD_have_read = True
                            i_ret += 1
                            ReDim Preserve Ret_HD(n).HDbkid(i_ret)
                            ReDim Preserve Ret_HD(n).HDspzk(i_ret)
                            ReDim Preserve Ret_HD(n).HDsplb(i_ret)
                            Ret_HD(n).HDbkid(i_ret) = rec_bk("活动bkid")
                            Ret_HD(n).HDspzk(i_ret) = rec_bk("活动折扣")
                            Ret_HD(n).HDsplb(i_ret) = OC_DbFiledVal_Ret_StrVal(rec_bk("类别"))
                        Loop
                    End If
                End If
            Loop
            If HD_have_read = False Then
                Ret_HD = Nothing
            End If
            Return Ret_HD
        Catch ex As Exception
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
            If Not IsNothing(rec_bk) Then rec_bk.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes a DPZK promotion with HDspzl in 活动数量 and one item row per HDbkid entry, each with
    ''' quantity 1, its discount and its category. HDspzk and HDsplb must be at least as long as
    ''' HDbkid.
    ''' </summary>
    Public Function HD_DPZK_Add(ByVal HD_DPZK As _HD_DPZK) As Boolean
        Try
            Dim LS_HD_Table As New _LS_HD_Table
            Dim LS_HD_KBXS_Table As _LS_HD_KBXS_Table

            LS_HD_Table.HDType = LSHD.DPZK
            LS_HD_Table.mc = HD_DPZK.mc
            LS_HD_Table.bz = HD_DPZK.bz
            LS_HD_Table.hdtime = HD_DPZK.hdtime
            LS_HD_Table.HdStoreName = HD_DPZK.HdStoreName
            LS_HD_Table.HDYQ = HD_DPZK.HDYQ
            LS_HD_Table.Salebkid = 0
            LS_HD_Table.Salespsl = 0

            LS_HD_Table.HDbkid = 0
            LS_HD_Table.HDspsl = HD_DPZK.HDspzl
            LS_HD_Table.Splb = ""
            LS_HD_Table.HdJe = 0
            LS_HD_Table.SaleJe = HD_DPZK.OnlyHY_Flagaa
            LS_HD_Table.Stop_Flag = HD_DPZK.Stop_Flag
            If IsNothing(HD_DPZK.HDbkid) Then
                LS_HD_KBXS_Table = Nothing
            Else
                LS_HD_KBXS_Table.mc = LS_HD_Table.mc
                ReDim LS_HD_KBXS_Table.HDbkid(HD_DPZK.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspsl(HD_DPZK.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDspzk(HD_DPZK.HDbkid.GetUpperBound(0))
                ReDim LS_HD_KBXS_Table.HDsplb(HD_DPZK.HDbkid.GetUpperBound(0))
                For i = 0 To HD_DPZK.HDbkid.GetUpperBound(0)
                    LS_HD_KBXS_Table.HDbkid(i) = HD_DPZK.HDbkid(i)
                    LS_HD_KBXS_Table.HDspsl(i) = 1
                    LS_HD_KBXS_Table.HDspzk(i) = HD_DPZK.HDspzk(i)
                    LS_HD_KBXS_Table.HDsplb(i) = HD_DPZK.HDsplb(i)
                Next
            End If

            Return HD_add(LS_HD_Table, LS_HD_KBXS_Table)
        Catch ex As Exception
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        Finally
        End Try
    End Function
#End Region


#Region "零售活动--参加顺序调整"
    ''' <summary>
    ''' Returns one more than the highest 参加顺序 in 零售活动, so a maximum of 7 gives 8. A maximum of 0 or
    ''' below, or no rows, gives 1. On error it shows a message and returns 1.
    ''' </summary>
    Private Function Get_max_sort_no()
        Dim ret As Integer = 1
        Dim rec As OleDbDataReader = Nothing
        Dim sqlstr As String = ""
        sqlstr = "select max(参加顺序) as maxno from 零售活动 "
        Try
            CNmain.RunSql(sqlstr, rec)
            If rec.HasRows Then
                rec.Read()
                ret = OC_DbFiledVal_Ret_LongVal(rec("maxno"))
                If ret <= 0 Then
                    ret = 1
                Else
                    ret = ret + 1
                End If
            Else
                ret = 1
            End If
            If ret <= 0 Then ret = 1
            Return ret
        Catch ex As Exception
            MessageBox.Show("读取当前最新活动参加顺序失败!" & vbCrLf & ex.Message)
            Return 1
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Renumbers 参加顺序 for all promotions of every type as 1, 2, 3… in the current order, with ties
    ''' broken by id. Orders 2, 2, 5 on ids 4, 9, 1 become 1, 2, 3. The swaps below rely on these
    ''' values being unique.
    ''' </summary>
    Public Function HD_Sort_re_creat() As Boolean
        Dim n As Integer = 0
        Dim rec As OleDbDataReader = Nothing
        Dim sqlstr As String
        Try
            sqlstr = "select id, 参加顺序 from 零售活动 order by 参加顺序,id"
            If Not IsNothing(rec) Then rec.Close()
            CNmain.RunSql(sqlstr, rec)
            Do While rec.Read()
                n += 1
                ' Each update runs while the reader over the same table is still open.
                sqlstr = "update 零售活动 set 参加顺序 =" & n & " where id=" & rec("id")
                CNmain.RunSql(sqlstr)
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("将所有活动从1 开始重新写入 参加顺序 值失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the id and 参加顺序 of the promotion with this type and name through ByRef. Both stay -1
    ''' with a False result when no row exists; errors show a message.
    ''' </summary>
    Public Function HD_Get_sortNo_AND_Id(ByVal hdtype As String, ByVal hdmc As String, ByRef Ret_Sort_NO As Long, ByRef Ret_Id As Long) As Boolean
        Ret_Sort_NO = -1
        Ret_Id = -1
        Dim n As Integer = 1
        Dim rec As OleDbDataReader = Nothing
        Dim sqlstr As String = ""
        Dim ret_id_ As Long = 0

        Dim getid_ As Long = 0
        Dim sort_no_ As Long = 0

        Try
            sqlstr = "select id, 参加顺序 from 零售活动 where 活动类型='" & Sql_Text_Val(hdtype) & "' and 活动名称='" & Sql_Text_Val(hdmc) & "'"
            If Not IsNothing(rec) Then rec.Close()
            CNmain.RunSql(sqlstr, rec)
            If Not rec.HasRows Then Return False
            rec.Read()
            Ret_Id = OC_DbFiledVal_Ret_LongVal(rec("id"))
            Ret_Sort_NO = OC_DbFiledVal_Ret_LongVal(rec("参加顺序"))

            Return True
        Catch ex As Exception
            MessageBox.Show("读取当前活动参加顺序和ID失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function

    ''' <summary>
    ''' Moves a promotion one place earlier among promotions of its own type. It renumbers first,
    ''' then swaps 参加顺序 with the nearest earlier promotion of that type. Being first already returns
    ''' True with no change.
    ''' </summary>
    Public Function HD_Sort_up_1(ByVal hdtype As String, ByVal hdmc As String) As Boolean
        Call HD_Sort_re_creat()
        Dim n As Integer = 1
        Dim rec As OleDbDataReader = Nothing
        Dim sqlstr As String = ""
        Dim ret_id_ As Long = 0
        Dim sort_no_now As Long = 0
        Dim getid_ As Long = 0
        Dim getid_sort_no As Long = 0
        Dim update_sort_no1_str As String = ""
        Try
            If HD_Get_sortNo_AND_Id(hdtype, hdmc, sort_no_now, ret_id_) = False Then
                MessageBox.Show("活动读取失败!")
                Return False
            End If
            ' Only the same type is searched, so with A at 3, another type at 4 and B at 5, moving
            ' B up swaps it with A, giving B 3 and A 5.
            sqlstr = "select top 1 id,参加顺序  from 零售活动 where 活动类型='" & Sql_Text_Val(hdtype) & "' and 参加顺序 < " & sort_no_now & " order by 参加顺序 desc ,id desc "
            If Not IsNothing(rec) Then rec.Close()
            CNmain.RunSql(sqlstr, rec)
            If Not rec.HasRows Then Return True
            rec.Read()
            getid_ = OC_DbFiledVal_Ret_LongVal(rec("id"))
            getid_sort_no = OC_DbFiledVal_Ret_LongVal(rec("参加顺序"))

            ' After renumbering all values are distinct, so exchanging the two values keeps them
            ' distinct.
            update_sort_no1_str = "update 零售活动 set 参加顺序 =" & getid_sort_no & " where id=" & ret_id_
            CNmain.RunSql(update_sort_no1_str)
            update_sort_no1_str = "update 零售活动 set 参加顺序 =" & sort_no_now & " where id=" & getid_
            CNmain.RunSql(update_sort_no1_str)
            Return True
        Catch ex As Exception
            MessageBox.Show("当前活动参加顺序调整失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try

    End Function
    ''' <summary>
    ''' Mirror of HD_Sort_up_1: swaps with the nearest later promotion of the same type, or returns
    ''' True unchanged when there is none.
    ''' </summary>
    Public Function HD_Sort_down_1(ByVal hdtype As String, ByVal hdmc As String) As Boolean
        Call HD_Sort_re_creat()
        Dim n As Integer = 1
        Dim rec As OleDbDataReader = Nothing
        Dim sqlstr As String = ""
        Dim ret_id_ As Long = 0
        Dim sort_no_now As Long = 0
        Dim getid_ As Long = 0
        Dim getid_sort_no As Long = 0
        Dim update_sort_no1_str As String = ""
        Try
            If HD_Get_sortNo_AND_Id(hdtype, hdmc, sort_no_now, ret_id_) = False Then
                MessageBox.Show("活动读取失败!")
                Return False
            End If

            sqlstr = "select  top 1 id ,参加顺序  from 零售活动 where 活动类型='" & Sql_Text_Val(hdtype) & "' and 参加顺序 > " & sort_no_now & " order by 参加顺序   ,id   "
            If Not IsNothing(rec) Then rec.Close()
            CNmain.RunSql(sqlstr, rec)
            If Not rec.HasRows Then Return True
            rec.Read()
            getid_ = OC_DbFiledVal_Ret_LongVal(rec("id"))
            getid_sort_no = OC_DbFiledVal_Ret_LongVal(rec("参加顺序"))

            update_sort_no1_str = "update 零售活动 set 参加顺序 =" & getid_sort_no & " where id=" & ret_id_
            CNmain.RunSql(update_sort_no1_str)
            update_sort_no1_str = "update 零售活动 set 参加顺序 =" & sort_no_now & " where id=" & getid_
            CNmain.RunSql(update_sort_no1_str)
            Return True

        Catch ex As Exception
            MessageBox.Show("当前活动参加顺序调整失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Puts the promotion first overall. Setting its order to -1 and renumbering gives it 1 and
    ''' shifts every promotion before it down by one.
    ''' </summary>
    Public Function HD_Sort_first(ByVal hdtype As String, ByVal hdmc As String) As Boolean
        Call HD_Sort_re_creat()
        Dim n As Integer = 1
        Dim rec As OleDbDataReader = Nothing
        Dim ret_id_ As Long = 0
        Dim sort_no_now As Long = 0
        Dim update_sort_no1_str As String = "s"

        Try
            If HD_Get_sortNo_AND_Id(hdtype, hdmc, sort_no_now, ret_id_) = False Then
                MessageBox.Show("活动读取失败!")
                Return False
            End If
            update_sort_no1_str = "update 零售活动 set 参加顺序 =-1 where id=" & ret_id_
            CNmain.RunSql(update_sort_no1_str)
            Call HD_Sort_re_creat()

            Return True
        Catch ex As Exception
            MessageBox.Show("当前活动参加顺序调整失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Puts the promotion last overall. After renumbering no other value is above the row count, so
    ''' a row count below 9999999 leaves it last, and the second renumbering closes the gap.
    ''' </summary>
    Public Function HD_Sort_end(ByVal hdtype As String, ByVal hdmc As String) As Boolean
        Call HD_Sort_re_creat()
        Dim n As Integer = 1
        Dim rec As OleDbDataReader = Nothing
        Dim ret_id_ As Long = 0
        Dim sort_no_now As Long = 0
        Dim update_sort_no1_str As String = "s"

        Try
            If HD_Get_sortNo_AND_Id(hdtype, hdmc, sort_no_now, ret_id_) = False Then
                MessageBox.Show("活动读取失败!")
                Return False
            End If
            update_sort_no1_str = "update 零售活动 set 参加顺序 =9999999 where id=" & ret_id_
            CNmain.RunSql(update_sort_no1_str)
            Call HD_Sort_re_creat()

            Return True
        Catch ex As Exception
            MessageBox.Show("当前活动参加顺序调整失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
#End Region

    ''' <summary>
    ''' One 零售活动 row as written by HD_add, in the insert's column order. The per-kind Add methods
    ''' reuse these fields for different meanings, and their Read_ALL counterparts must read them
    ''' back the same way.
    ''' </summary>
    Public Structure _LS_HD_Table
        Dim HDType As String
        Dim mc As String
        Dim bz As String
        Dim hdtime As _HD_time
        Dim HdStoreName As String
        Dim HDYQ As Long
        Dim SaleJe As Decimal
        Dim Salebkid As Long
        Dim Salespsl As Decimal
        Dim HdJe As Decimal   '活动 金额
        Dim Hdzk As Decimal  '活动 折扣
        Dim HDbkid As Long
        Dim HDspsl As Decimal
        Dim Splb As String
        Dim Stop_Flag As Boolean

    End Structure
    ''' <summary>
    ''' Item rows for 零售活动_捆绑销售. Each index i gives one row, so HDspsl, HDspzk and HDsplb need at
    ''' least as many entries as HDbkid.
    ''' </summary>
    Public Structure _LS_HD_KBXS_Table
        Dim mc As String
        Dim HDbkid() As Long
        Dim HDspsl() As Decimal
        Dim HDspzk() As Decimal
        Dim HDsplb() As String
    End Structure
    ''' <summary>
    ''' Inserts a promotion, its item rows and its schedule. The name is trimmed and must be
    ''' non-empty and unused. Any failure after BeginTransaction leads to Rollback, and success to
    ''' Commit. Validation failures show a message and return False before any transaction starts.
    ''' </summary>
    Private Function HD_add(ByVal LS_HD_Table As _LS_HD_Table, ByVal LS_HD_KBXS_Table As _LS_HD_KBXS_Table) As Boolean
        LS_HD_Table.mc = LS_HD_Table.mc.Trim
        If LS_HD_Table.mc = "" Then
            MessageBox.Show("活动名称不能为空，增加失败！")
            Return False
        End If
        ' Names must be unique across all types, because item rows and schedules are keyed by
        ' name.
        If Check_hdmc_Exist(LS_HD_Table.mc) Then
            MessageBox.Show("此活动名称已经在活动有使用了，不可以再次使用！")
            Return False
        End If


        Try

            CNmain.BeginTransaction()
            Strsql = "insert into 零售活动 (参加顺序,活动类型,活动名称,活动详情,起始时间,终止时间,活动范围,活动要求,满足金额,满足bkid,满足数量,活动金额,活动折扣,活动bkid,活动数量,商品类别,停止) "
            Strsql = Strsql & " values ("

            ' A new promotion gets 参加顺序 one above the current maximum, so it is tried after every
            ' existing one.
            Strsql = Strsql & "" & Get_max_sort_no()
            Strsql = Strsql & ",'" & Sql_Text_Val(LS_HD_Table.HDType) & "'"
            Strsql = Strsql & ",'" & Sql_Text_Val(LS_HD_Table.mc) & "'"
            Strsql = Strsql & ",'" & Sql_Text_Val(LS_HD_Table.bz) & "'"
            ' 起始时间 and 终止时间 both record the moment of insertion; the schedule that decides whether
            ' a promotion is in force lives in hdtime.
            Strsql = Strsql & ",'" & Now.ToString(OC_format_DateTime) & "'"
            Strsql = Strsql & ",'" & Now.ToString(OC_format_DateTime) & "'"
            Strsql = Strsql & ",'" & Sql_Text_Val(LS_HD_Table.HdStoreName) & "'"
            Strsql = Strsql & "," & LS_HD_Table.HDYQ
            Strsql = Strsql & "," & LS_HD_Table.SaleJe
            Strsql = Strsql & "," & LS_HD_Table.Salebkid
            Strsql = Strsql & "," & LS_HD_Table.Salespsl

            Strsql = Strsql & "," & LS_HD_Table.HdJe
            Strsql = Strsql & "," & LS_HD_Table.Hdzk

            Strsql = Strsql & "," & LS_HD_Table.HDbkid
            Strsql = Strsql & "," & LS_HD_Table.HDspsl
            Strsql = Strsql & ",'" & Sql_Text_Val(LS_HD_Table.Splb) & "'"
            ' A Boolean concatenated into SQL text becomes True or False.
            Strsql = Strsql & "," & LS_HD_Table.Stop_Flag
            Strsql = Strsql & " )"

            CNmain.RunSql(Strsql)

            ' A structure value is never Nothing, so it is the HDbkid check that skips item rows
            ' when there are none.
            If Not IsNothing(LS_HD_KBXS_Table) Then
                If Not IsNothing(LS_HD_KBXS_Table.HDbkid) Then
                    For i = 0 To LS_HD_KBXS_Table.HDbkid.GetUpperBound(0)
                        Strsql = "insert into 零售活动_捆绑销售 (活动名称,活动bkid,活动数量,活动折扣,类别) "
                        Strsql = Strsql & " values ("
                        Strsql = Strsql & "'" & Sql_Text_Val(LS_HD_KBXS_Table.mc) & "'"
                        Strsql = Strsql & "," & LS_HD_KBXS_Table.HDbkid(i)
                        Strsql = Strsql & "," & LS_HD_KBXS_Table.HDspsl(i)
                        Strsql = Strsql & "," & LS_HD_KBXS_Table.HDspzk(i)
                        Strsql = Strsql & ",'" & Sql_Text_Val(LS_HD_KBXS_Table.HDsplb(i)) & "'"
                        Strsql = Strsql & " )"
                        CNmain.RunSql(Strsql)
                    Next
                End If
            End If
            ' HDtime_read looks the schedule up by type and name, so hdtime.hdtype and hdtime.mc
            ' must equal this promotion's type and name. HDtime_save shows its own message and
            ' returns False rather than throwing, so a failed schedule write is rolled back
            ' here.
            If Not HDtime_save(LS_HD_Table.hdtime) Then
                CNmain.Rollback()
                Return False
            End If
            CNmain.Commit()
            Return True

        Catch ex As Exception
            ' Rollback here covers failures in the inserts, while a failed schedule save is rolled
            ' back by the check just above.
            CNmain.Rollback()
            MessageBox.Show("增加活动失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' True when any 零售活动 row has this 活动名称, of any type. A query error shows a message and returns
    ''' False.
    ''' </summary>
    Public Function Check_hdmc_Exist(ByVal mc As String) As Boolean
        Dim rec As OleDbDataReader = Nothing
        Strsql = "select * from 零售活动 where   活动名称='" & Sql_Text_Val(mc) & "'"
        Try
            CNmain.RunSql(Strsql, rec)
            Check_hdmc_Exist = rec.HasRows
        Catch ex As Exception
            MessageBox.Show("检测活动名称是否存在的操作失败！" & vbCrLf & ex.Message)
            Check_hdmc_Exist = False
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the 活动类型 of the first row with this name, or an empty string when none exists or the
    ''' query fails.
    ''' </summary>
    Public Function Get_hdtype_from_hdmc(ByVal mc As String) As String
        Dim rec As OleDbDataReader = Nothing
        Strsql = "select 活动类型 from 零售活动 where   活动名称='" & Sql_Text_Val(mc) & "'"
        Try
            CNmain.RunSql(Strsql, rec)
            If Not rec.HasRows Then
                Return ""
            Else
                rec.Read()
                Return rec("活动类型").ToString
            End If

        Catch ex As Exception
            MessageBox.Show("根据活动名称，返回活动类型失败！" & vbCrLf & ex.Message)
            Return ""
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function


    ''' <summary>
    ''' Deletes by name alone: the main rows, the item rows and the schedule, in three separate
    ''' statements. The first failing statement ends the method with a message and False, skipping
    ''' the deletes after it.
    ''' </summary>
    Public Function Del_hdmc(ByVal mc As String) As Boolean
        Try
            Strsql = "delete * from 零售活动 where   活动名称='" & Sql_Text_Val(mc) & "'"
            CNmain.RunSql(Strsql)
            Strsql = "delete * from 零售活动_捆绑销售 where   活动名称='" & Sql_Text_Val(mc) & "'"
            CNmain.RunSql(Strsql)
            Call HDtime_del(mc)
            Return True
        Catch ex As Exception
            MessageBox.Show("删除活动名称失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Gives the label for hdyq values 0, 1 and 2, the values of _HD_Yq, and an empty string for
    ''' anything else.
    ''' </summary>
    Public Function Get_HdYq_Text(ByVal hdyq As Integer) As String
        Select Case hdyq
            Case 0
                Return "无限制"
            Case 1
                Return "不能与相同类型的活动同时参加"
            Case 2
                Return "不能与任何活动同时参加"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Lists names of running promotions of one type for the current store whose schedule is in
    ''' force now, in the order the database returns them. It returns Nothing when no row matches,
    ''' when none passes, or on error.
    ''' </summary>
    Public Function Get_ALL_HDMc(ByVal hdtype As String) As String()
        Dim rec As OleDbDataReader = Nothing
        Dim ret() As String
        Dim n As Integer
        Dim sql As String
        Dim onehdtime As _HD_time

        Try
            sql = ""
            sql = "select * from 零售活动 where 活动类型='" & Sql_Text_Val(hdtype) & "'  "
            sql += " and (活动范围 like '%所有门店%' or 活动范围 like '%" & Sql_Text_Val(OC_Curr_StoreName) & "%')"
            sql += " and 停止 =false"
            CNmain.RunSql(sql, rec)
            If Not rec.HasRows Then Return Nothing
            ret = Nothing
            n = -1
            Do While rec.Read()
                onehdtime = HDtime_read(rec("活动类型"), rec("活动名称"))
                If Not check_now_flag_CHECK(True, onehdtime) Then Continue Do

                n += 1
                ReDim Preserve ret(n)
                ret(n) = rec("活动名称").ToString
            Loop
            Return ret
        Catch ex As Exception
            MessageBox.Show("读取活动清单失败" & vbCrLf & ex.Message)
            Return Nothing
        Finally
            If Not IsNothing(rec) Then rec.Close()
        End Try
    End Function
    ''' <summary>
    ''' True when the list contains 所有商品 anywhere, or contains the category between colons.
    ''' ":食品:饮料:" accepts 饮料 but not 饮. An empty category fails unless the list contains 所有商品.
    ''' </summary>
    Public Function Check_Splb(ByVal ALL_Use_Lb As String, ByVal Check_Lb As String) As Boolean
        If ALL_Use_Lb.IndexOf("所有商品") >= 0 Then Return True
        If Check_Lb = "" Then Return False
        If ALL_Use_Lb.IndexOf(":" & Check_Lb & ":") >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' 检查商品清单中的活动，是否可以使用只限会员的优惠
    ''' </summary>
    Public Function Check_Qt_Save_QTHD_Only_HY(ByRef FQt As frmqt) As Boolean
        ' Runs only when no member number is shown in lbhykh. Every distinct promotion on the grid
        ' is looked up, and False is returned with a message naming the first one limited to
        ' members.
        If FQt.lbhykh.Text <> "" Then Return True '如果已经是会员就不再检查
        Dim n As Integer = -1
        Dim HDmc_str() As String = Nothing
        Dim HDtype_str() As String = Nothing
        For k = 0 To FQt.DGV.Rows.Count - 1
            Dim hd_type As String = FQt.DGV.Rows(k).Cells("活动类型").Value.ToString
            Dim hdmc As String = FQt.DGV.Rows(k).Cells("活动名称").Value.ToString
            ' When Check_arr_samp_strval reports the name as not yet collected, the name and the
            ' type of the row it came from are appended.
            If Not Check_arr_samp_strval(HDmc_str, hdmc) Then
                n += 1
                ReDim Preserve HDtype_str(n)
                ReDim Preserve HDmc_str(n)
                HDtype_str(n) = hd_type
                HDmc_str(n) = hdmc
            End If
        Next
        Dim j As Integer
        For j = 0 To HDmc_str.GetUpperBound(0)
            ' n is reused as the index of the name being checked, so the message after the GoTo
            ' can show it.
            n = j
            Select Case HDtype_str(j)
                Case LSHD.DPZK
                    ' Promotions are read by name with no time check and including stopped ones,
                    ' so a promotion that has since ended or stopped is still examined through its
                    ' first result.
                    Dim DPZA() As _HD_DPZK = HD_DPZK_Read_ALL(HDmc_str(j), "", "", False, True, False)
                    If FQt.lbhykh.Text = "" And DPZA(0).OnlyHY_Flagaa = 1 Then '只会员才可以使用
                        GoTo Prompt_Not_OK
                    End If
                    If FQt.lbhykh.Text <> "" And DPZA(0).OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                        GoTo Prompt_HY_Not_OK
                    End If
                Case LSHD.GDZHXS
                    Dim gdzhxs() As _HD_GDZHXS = HD_GDZHXS_Read_ALL(HDmc_str(j), "", False, True)
                    If FQt.lbhykh.Text = "" And gdzhxs(0).OnlyHY_Flagaa = 1 Then '只会员才可以使用
                        GoTo Prompt_Not_OK
                    End If
                    If FQt.lbhykh.Text <> "" And gdzhxs(0).OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                        GoTo Prompt_HY_Not_OK
                    End If
                Case LSHD.GSPZSP
                    Dim gsp() As _HD_GSPZSP = HD_GSPZSP_Read_ALL(HDmc_str(j), "", "", False, True)
                    If FQt.lbhykh.Text = "" And gsp(0).OnlyHY_Flagaa = 1 Then '只会员才可以使用
                        GoTo Prompt_Not_OK
                    End If
                    If FQt.lbhykh.Text <> "" And gsp(0).OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                        GoTo Prompt_HY_Not_OK
                    End If
                Case LSHD.KBXS
                    Dim kc() As _HD_KBXS = HD_KBXS_Read_ALL(HDmc_str(j), "", "", False, True)
                    If FQt.lbhykh.Text = "" And kc(0).OnlyHY_Flagaa = 1 Then '只会员才可以使用
                        GoTo Prompt_Not_OK
                    End If
                    If FQt.lbhykh.Text <> "" And kc(0).OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                        GoTo Prompt_HY_Not_OK
                    End If
                Case LSHD.RXSPZH
                    Dim RXSPZH() As _HD_RXSPZH = HD_RXSPZH_Read_ALL(HDmc_str(j), "", "", False, True)
                    If FQt.lbhykh.Text = "" And RXSPZH(0).OnlyHY_Flagaa = 1 Then '只会员才可以使用
                        GoTo Prompt_Not_OK
                    End If
                    If FQt.lbhykh.Text <> "" And RXSPZH(0).OnlyHY_Flagaa = 2 Then '只非会员才可以使用
                        GoTo Prompt_HY_Not_OK
                    End If

                Case ""

            End Select
        Next
        ' Return True sits before the labels, so they are reached only through GoTo.
        Return True
Prompt_Not_OK:
        MessageBox.Show("活动名称:" & HDmc_str(n) & "  要求会员才可以参加!" & vbCrLf & vbCrLf & "请删除此活动的商品,重新录入!")
        Return False
Prompt_HY_Not_OK:
        MessageBox.Show("活动名称:" & HDmc_str(n) & "  会员不可以参加!" & vbCrLf & vbCrLf & "请删除此活动的商品,重新录入!")
        Return False
    End Function

    ''' <summary>
    ''' Values 0, 1 and 2, matching the labels of Get_HdYq_Text and the hdyq cases in
    ''' check_hdtype_samp and Check_HD_HdType_Hdyq_Time_StoreName_Allow_Flag.
    ''' </summary>
    Public Enum _HD_Yq
        NoYq = 0 '不限制
        NoSampTypeHd '不可以和同类型的活动同时使用
        NoAllHd '不可以和任何活动同时使用
    End Enum

    ''' <summary>
    ''' Sets 停止 for the promotion with this type and name. The Boolean is concatenated as True or
    ''' False, and errors show a message and return False.
    ''' </summary>
    Public Function HD_Chg_Stop_Flag(ByVal hdtype As String, ByVal hdname As String, ByVal Stop_Flag As Boolean) As Boolean
        Dim sqlstr As String
        Try
            sqlstr = "update 零售活动 set 停止=" & Stop_Flag & " where 活动类型='" & Sql_Text_Val(hdtype) & "' and 活动名称='" & Sql_Text_Val(hdname) & "'"
            CNmain.RunSql(sqlstr)
            Return True
        Catch ex As Exception
            MessageBox.Show("更新活动停止启用状态失败!" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
End Module
End Namespace
