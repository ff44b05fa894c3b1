' Extends Class_hy with member records, referral point rebates, recharge promotion lookup, lunar
' date conversion and yearly grade promotion. CMP_TJR_JfFl climbs up to two referrer levels
' through Get_hy_tjr. The two Czhd functions match a recharge amount against the promotions active
' now. Hy_nj_up_start (automatic, once a year) and hy_nj_up_proc (manual) both map grades through
' Hy_nj_from_currnj_cmp_newnj over SysVal_nj_list. They write a history row through
' Hy_nj_write_hy_up_rec before updating 会员信息. Option Compare Text makes every string "=" in this
' file case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg

Partial Public Class Class_hy
    ''' <summary>
    ''' Point changes grouped by kind, each held as a string.
    ''' </summary>
    Public Structure _Jf_Add_Dec_Ywlx '积分变化
        Dim AddJf As String
        Dim CancelUseJf As String
        Dim UseJf As String
        Dim LsAddJf As String
    End Structure
    ''' <summary>
    ''' Header of a member recharge document: recharge amount Czje, bonus amount Zsje and resulting
    ''' balance ye, plus the store, machine and settlement method.
    ''' </summary>
    Public Structure _DJStruct_HYCZD
        Dim djbh As String
        Dim hykh As String
        Dim bz As String
        Dim rq As Date
        Dim Czje As Decimal
        Dim Zsje As Decimal
        Dim ye As Decimal
        Dim jsr As String
        Dim zdr As String
        Dim StoreName As String
        Dim Jqbh As String
        Dim Jsfs As String
    End Structure
    Structure _Hy_Pass_Check_Mode
        Dim Pass As String '密码
        Dim Dx As String '短信
    End Structure
    ''' <summary>
    ''' In-memory copy of one member record with contact, balance, credit, discount,
    ''' purchase-restriction and school fields.
    ''' </summary>
    Structure _HY
        Dim Hykh As String '会员卡号
        Dim Xm As String '姓名
        Dim Xm_Py As String '姓名拼音
        Dim Zjh As String '证件号
        Dim Dh As String '电话
        Dim Sj As String '手机
        Dim Email As String 'email
        Dim wxhy As String '微信会员
        Dim wxopenid As String
        Dim wxsession_key As String
        Dim fwh_openid As String
        Dim StoreName As String '所属机构
        Dim Qq As String 'qq号码
        Dim Sr_Disp As String '生日
        Dim Sr_Year As Integer '生日 - 年
        Dim Sr_Month As Integer  '生日-月
        Dim Sr_Day As Integer  '生日-日
        Dim Dz As String '地址
        Dim Bz As String '备注
        Dim Lb As String '类别
        Dim Knye As Decimal '可用余额
        Dim JE_LsWfQk As Decimal '累计未付欠款
        Dim JE_SjYe As Decimal '总资金
        Dim JE_Allow_TzXf_Sx As Decimal '允许透支额度
        Dim JE_SyKyed As Decimal '剩余可用额度
        Dim Pass_Check_Mode As String '密码检测方式

        Dim Pass As String '密码
        Dim Noyh_Flag As Boolean '不参与优惠
        Dim Zk As Decimal '折扣
        Dim Creat_Rq As Date '建卡日期
        Dim Chg_Rq As Date '更改日期
        Dim NewSale_Rq As String '最新消费日期
        Dim SaleTotalJe As Decimal '消费总金额
        Dim MaxJe As Decimal '消费最大金额
        Dim Xfcs_Flag As Boolean '是否设置了会员消费默认打折
        Dim Xfcs As Integer '默认打折-总消费-次数
        Dim Xfcs_AlreadyUse As Integer '默认打折-已经消费-次数
        Dim Jfds As Decimal '积分的点数

        Dim Lsjs_xzzf_flag As Boolean
        Dim Lsjs_xzzf_bfb As Decimal

        Dim Xfsj_Flag As Boolean '限制消费
        Dim Xfsj_Start As Date '消费时间-开始
        Dim Xfsj_End As Date '消费时间-结束
        Dim Stop_Flag As Boolean '停卡 '2016-5-20之前都是NoChg_flag在代表停用
        Dim NoChg_flag As Boolean
        Dim Xgsp_Flag As Boolean
        ''' <summary>
        ''' Array fields start as Nothing, and copying the structure copies only the array
        ''' reference, so copies share the same ID list.
        ''' </summary>
        Dim Xgsp_bkid() As Long '只购买商品条码ID
        Dim Xgsp_splb As String '只购买商品类别
        Dim Tjr As String '推荐人
        Dim Xx As String '兴趣
        Dim Nj As String '年级
        Dim Bj As String '班级
        Dim rqlx As String
        Dim Ljjf As Decimal
    End Structure
    ''' <summary>
    ''' Fills Ret_hykh/Ret_jf with the direct referrer and, when configured, the referrer's
    ''' referrer, each getting Sale_JF times its level rate. Example: Sale_JF 125, level_1 0.1,
    ''' level_2 0.05 in 单次消费 mode gives 12 and 6. False means no rebate; True means one or two
    ''' entries.
    ''' </summary>
    Public Function CMP_TJR_JfFl(ByVal hykh As String, ByVal Sale_JF As Decimal, ByRef Ret_hykh() As String, ByRef Ret_jf() As Decimal) As Boolean
        ' Cleared first so that a False return always comes with Nothing arrays, except when an
        ' exception interrupts after filling them.
        Ret_hykh = Nothing
        Ret_jf = Nothing
        Try
            If LOA_Int_Hy_JfFL_use = 0 Then
                Return False
            End If
            If LOA_Sng_Hy_JfFL_level_1 <= 0 Then
                Return False
            End If
            '获取推荐人
            Dim tjr As String
            Dim tjr_2 As String
            Dim tjr_fj As Decimal
            tjr = Get_hy_tjr(hykh)
            If tjr = "" Then
                Return False
            End If
            ReDim Preserve Ret_hykh(0)
            Ret_hykh(0) = tjr
            ReDim Preserve Ret_jf(0)
            ' Fix truncates toward zero, so 12.5 becomes 12 and -12.5 becomes -12; other point
            ' modes keep the fraction.
            Ret_jf(0) = Sale_JF * LOA_Sng_Hy_JfFL_level_1
            '单次消费-处理
            If LOA_Str_hy_jffs = "单次消费" Then
                Ret_jf(0) = Fix(Ret_jf(0))
            End If
            ' A non-positive second-level rate stops after one entry but still reports success.
            If LOA_Sng_Hy_JfFL_level_2 <= 0 Then
                Return True
            End If
            ' Second level is the referrer of the first referrer, found with the same lookup; a
            ' missing one also ends with a single entry.
            tjr_2 = Get_hy_tjr(tjr)
            If tjr_2 = "" Then
                Return True
            End If
            ReDim Preserve Ret_hykh(1)
            Ret_hykh(1) = tjr_2
            ReDim Preserve Ret_jf(1)
            Ret_jf(1) = Sale_JF * LOA_Sng_Hy_JfFL_level_2
            '单次消费-处理
            If LOA_Str_hy_jffs = "单次消费" Then
                Ret_jf(1) = Fix(Ret_jf(1))
            End If
            Return True
        Catch ex As Exception
            ' The error is shown to the user, and False is returned so the caller grants no
            ' rebate.
            MsgBox("计算会员推荐人积分失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + vbCritical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the 推荐人 value of the first row for the card, or "" when the card is absent or the
    ''' query fails. Single quotes are doubled before embedding.
    ''' </summary>
    Private Function Get_hy_tjr(ByVal hykh As String) As String
        Dim RecordReadObj As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 推荐人 from [会员信息] "
            SqlStr = SqlStr & " where 会员卡号 ='" & Replace(hykh, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, RecordReadObj)
            If Not RecordReadObj.HasRows Then
                Return ""
            End If
            RecordReadObj.Read()
            Return OC_DbFiledVal_Ret_StrVal(RecordReadObj.Item("推荐人"))
        Catch ex As Exception
            MsgBox("获取会员推荐人失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Return ""
        Finally
            If Not IsNothing(RecordReadObj) Then
                ' The reader is closed on every path, including the early empty return and the
                ' error path.
                RecordReadObj.Close()
            End If
        End Try
    End Function
 
    ''' <summary>
    ''' Picks one active promotion for a recharge amount. Rows come ordered by bonus descending, so
    ''' the first whose threshold the amount reaches is the qualifying one with the largest bonus. A
    ''' non-positive amount is matched by its absolute value, and the returned amounts are negated.
    ''' </summary>
    Public Function Czhd_get_hdmc(czje As Decimal, ByRef Ret_HDmc As String, ByRef Ret_HDczje As Decimal, ByRef Ret_HDzsje As Decimal) As Boolean
        Ret_HDmc = ""
        Ret_HDczje = Nothing
        Ret_HDzsje = Nothing
        Dim curr_czje As Decimal
        Dim curr_czhdmc As String
        Dim curr_czje_r As String
        Dim curr_zsje_r As String
        curr_czje = czje
        ' Refunds are matched by magnitude. Example: -300 against promotions (500/80, 200/30,
        ' 100/10) skips 500, matches 200 and returns -200 and -30.
        If czje <= 0 Then
            czje = czje * -1
        End If
        '开始判断
        Dim row_count As Integer
        Dim RecordReadObj As OleDb.OleDbDataReader = Nothing
        Try
            ' Active means start time <= now <= end time, compared as text in OC_format_DateTime,
            ' so stored values must use the same format.
            SqlStr = "select 活动名称,充值金额,赠送金额 from 会员充值活动表 " _
                      & " where 起始时间 <= '" & Now.ToString(OC_format_DateTime) & "' and 终止时间 >='" & Now.ToString(OC_format_DateTime) & "'"
            SqlStr = SqlStr & "order by 赠送金额 desc"
            CNmain.RunSql(SqlStr.ToString, RecordReadObj)
            If Not RecordReadObj.HasRows Then
                Return False
            End If
            Do While RecordReadObj.Read
                curr_czhdmc = OC_DbFiledVal_Ret_StrVal(RecordReadObj.Item("活动名称").ToString)
                curr_czje_r = OC_DbFiledVal_Ret_DecimalVal((RecordReadObj.Item("充值金额").ToString))
                curr_zsje_r = OC_DbFiledVal_Ret_DecimalVal((RecordReadObj.Item("赠送金额").ToString))
                If czje >= curr_czje_r Then
                    Ret_HDmc = curr_czhdmc
                    Ret_HDczje = curr_czje_r
                    Ret_HDzsje = curr_zsje_r
                    If curr_czje <= 0 Then
                        Ret_HDczje = Ret_HDczje * -1
                        Ret_HDzsje = Ret_HDzsje * -1
                    End If
                    Return True
                End If
            Loop
            ' Promotions exist but the amount reaches none of their thresholds.
            Return False
        Catch ex As Exception
            MsgBox("返回 适用于充值金额 充值活动名称金额失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(RecordReadObj) Then
                RecordReadObj.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same matching as Czhd_get_hdmc but collects every qualifying promotion, keeping
    ''' bonus-descending order.
    ''' </summary>
    Public Function Czhd_get_hdmc_list(czje As Decimal, ByRef Ret_HDmc() As String, ByRef Ret_HDczje() As Decimal, ByRef Ret_HDzsje() As Decimal) As Boolean
        Ret_HDmc = Nothing
        Ret_HDczje = Nothing
        Ret_HDzsje = Nothing
        Dim curr_czje As Decimal
        Dim curr_czhdmc As String
        Dim curr_czje_r As String
        Dim curr_zsje_r As String
        Dim add_index As Integer = -1
        curr_czje = czje
        If czje <= 0 Then
            czje = czje * -1
        End If
        '开始判断
        Dim row_count As Integer
        Dim RecordReadObj As OleDb.OleDbDataReader = Nothing
        Try
            SqlStr = "select 活动名称,充值金额,赠送金额 from 会员充值活动表 " _
                      & " where 起始时间 <= '" & Now.ToString(OC_format_DateTime) & "' and 终止时间 >='" & Now.ToString(OC_format_DateTime) & "'"
            SqlStr = SqlStr & "order by 赠送金额 desc"
            CNmain.RunSql(SqlStr.ToString, RecordReadObj)
            If Not RecordReadObj.HasRows Then
                Return False
            End If
            Do While RecordReadObj.Read
                curr_czhdmc = OC_DbFiledVal_Ret_StrVal(RecordReadObj.Item("活动名称").ToString)
                curr_czje_r = OC_DbFiledVal_Ret_DecimalVal((RecordReadObj.Item("充值金额").ToString))
                curr_zsje_r = OC_DbFiledVal_Ret_DecimalVal((RecordReadObj.Item("赠送金额").ToString))
                ' Each match grows all three arrays together, so equal indexes always describe the
                ' same promotion.
                If czje >= curr_czje_r Then
                    add_index += 1
                    ReDim Preserve Ret_HDmc(add_index)
                    ReDim Preserve Ret_HDczje(add_index)
                    ReDim Preserve Ret_HDzsje(add_index)
                    Ret_HDmc(add_index) = curr_czhdmc
                    Ret_HDczje(add_index) = curr_czje_r
                    Ret_HDzsje(add_index) = curr_zsje_r
                    If curr_czje <= 0 Then
                        Ret_HDczje(add_index) = Ret_HDczje(add_index) * -1
                        Ret_HDzsje(add_index) = Ret_HDzsje(add_index) * -1
                    End If
                End If
            Loop
            ' True is returned even when no promotion qualified, in which case the arrays stay
            ' Nothing; callers must check them before indexing.
            Return True
        Catch ex As Exception
            MsgBox("返回 适用于充值金额 所有充值活动名称失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(RecordReadObj) Then
                RecordReadObj.Close()
            End If
        End Try
    End Function
#Disable Warning BC42105 ' 函数返回值并非始终由函数返回
#Disable Warning BC42105 ' 函数返回值并非始终由函数返回
    ''' <summary>
    ''' Converts a Gregorian date to a lunar month and day. In a leap year ChineseLunisolarCalendar
    ''' numbers months 1 to 13, and GetLeapMonth gives the index of the inserted month. Example: a
    ''' leap fourth month gives leap 5, so index 5 returns 4, index 6 returns 5 and index 3 returns
    ''' 3. A leap month and its ordinary month therefore return the same number.
    ''' </summary>
    Public Sub get_yl_from_yl(cur_date As Date, ByRef yl_month As Integer, ByRef yl_day As Integer)
        ' Dates outside this calendar's supported range make the Get calls throw, and this method
        ' does not catch.
        Dim chineseYear As New System.Globalization.ChineseLunisolarCalendar()
        '闰月！！
        Dim curYear As Integer = chineseYear.GetYear(cur_date)      ' 当前农历年
        Dim curMonth As Integer = chineseYear.GetMonth(cur_date)    ' 当前农历月
        Dim curDay As Integer = chineseYear.GetDayOfMonth(cur_date) ' 当前农历日
        Dim leap = chineseYear.GetLeapMonth(curYear)   ' 闰几月
        'leapmonth还可以用来判断闰月。检查到当前月份比
        '闰月的月份大，就说明这个月已经是第二次出现了，月份要相应的减一。
        If leap > 0 Then
            If curMonth = leap Then '闰月
                ' The console lines are only diagnostic output; callers get their result from
                ' yl_month and yl_day.
                Console.WriteLine("今年的阴历日期：{0}年闰{1}月{2}日。", curYear, curMonth - 1, curDay)
                yl_month = curMonth - 1
                yl_day = curDay
            ElseIf curMonth > leap Then
                Console.WriteLine("今年的阴历日期：{0}年{1}月{2}日。", curYear, curMonth - 1, curDay)
                yl_month = curMonth - 1
                yl_day = curDay
            Else
                Console.WriteLine("今年的阴历日期：{0}年{1}月{2}日。", curYear, curMonth, curDay)
                yl_month = curMonth
                yl_day = curDay
            End If
        Else
            Console.WriteLine("今年的阴历日期：{0}年{1}月{2}日。", curYear, curMonth, curDay)
            yl_month = curMonth
            yl_day = curDay
            Console.WriteLine("今天的公历日期：" + cur_date.ToString("yyyy-MM-dd"))
        End If
    End Sub
    ''' <summary>
    ''' Automatic yearly grade promotion. Settings are reloaded, the run is skipped when disabled or
    ''' already done in the current server year, and qualifying members are moved up one grade each.
    ''' Returns False only when an exception occurs.
    ''' </summary>
    Public Function Hy_nj_up_start() As Boolean
        Dim RecordReadObj As OleDb.OleDbDataReader = Nothing
        Dim SqlStr As String = ""
        Dim sj_row_count As Integer = -1
        Dim sj_hy_kh() As String = Nothing
        Dim sj_hy_kh_nj() As String = Nothing
        Dim result_nj As String
        Try
            ' Reloads the LOA_ settings so the enable flag and last-run date reflect the stored
            ' values rather than stale memory.
            Call Read_sysinfo()
            If LOA_Int_hy_nj_up_flag = 0 Then
                Return True
            End If
            Dim cur_server_datetime As Date
            Dim last_up_date As Date
            Dim last_up_year As Integer
            cur_server_datetime = Class_ocean.return_server_datetime()
            ' An unset or unparsable last-run date falls back to year 1900, so the first run
            ' always proceeds.
            If Not IsDate(LOA_Str_hy_nj_up_Last_date) Then
                LOA_Str_hy_nj_up_Last_date = "1900-01-01"
            End If
            last_up_date = OC_DbFiledVal_Ret_DateVal(LOA_Str_hy_nj_up_Last_date)
            last_up_year = last_up_date.Year
            ' Server time decides the year, so client clock differences cannot trigger a second
            ' run in the same year.
            If last_up_year >= cur_server_datetime.Year Then
                Return True
            End If
            SqlStr = "select 会员卡号,年级,建卡日期 from 会员信息 where 年级<>''"
            CNmain.RunSql(SqlStr, RecordReadObj)
            Dim cur_hykh As String
            Dim cur_nj As String
            Dim curr_jk_date As Date
            Dim curr_hy_last_up_date As Date
            Dim hy_sj_flag As Boolean
            Do While RecordReadObj.Read
                cur_hykh = OC_DbFiledVal_Ret_StrVal(RecordReadObj.Item("会员卡号"))
                cur_nj = OC_DbFiledVal_Ret_StrVal(RecordReadObj.Item("年级"))
                curr_jk_date = OC_DbFiledVal_Ret_DateVal(RecordReadObj.Item("建卡日期"))
                ' A member with no history row gets DateTime.MinValue, year 1, which is below the
                ' current year and so qualifies. A row written earlier this year, automatic or
                ' manual, blocks it.
                curr_hy_last_up_date = Hy_nj_get_hy_lastnew_up_sj(cur_hykh)
                hy_sj_flag = False
                If IsNothing(curr_hy_last_up_date) Then
                    ' Month*100+day gives comparable numbers. Example: card created March 5 gives
                    ' 305, configured June 1 gives 601, and 305 < 601 qualifies.
                    If curr_jk_date.Month * 100 + curr_jk_date.Day < LOA_Int_hy_nj_up_month * 100 + LOA_Int_hy_nj_up_day Then
                        hy_sj_flag = True
                    End If
                Else
                    If curr_hy_last_up_date.Year < cur_server_datetime.Year Then
                        hy_sj_flag = True
                    End If
                End If
                ' Candidates are gathered first; grades and history are written only after the
                ' scan of 会员信息 finishes.
                If hy_sj_flag Then
                    sj_row_count += 1
                    ReDim Preserve sj_hy_kh(sj_row_count)
                    sj_hy_kh(sj_row_count) = cur_hykh
                    ReDim Preserve sj_hy_kh_nj(sj_row_count)
                    sj_hy_kh_nj(sj_row_count) = cur_nj
                End If
            Loop
            If sj_row_count > -1 Then
                For ik As Integer = 0 To sj_row_count
                    result_nj = Hy_nj_from_currnj_cmp_newnj(sj_hy_kh_nj(ik), True)
                    ' Top grade or a grade missing from the list yields "", and that member is
                    ' left unchanged.
                    If result_nj = "" Then
                        Continue For
                    End If
                    ' The history row is written before the grade update. If the update then
                    ' fails, the history row remains and the method returns False.
                    Call Hy_nj_write_hy_up_rec(sj_hy_kh(ik), cur_server_datetime, sj_hy_kh_nj(ik), result_nj, "会员年级自动更新升级")
                    SqlStr = "update 会员信息 set 年级='" & Replace(result_nj, "'", "''") & "' where 会员卡号='" & Replace(sj_hy_kh(ik), "'", "''") & "'"
                    CNmain.RunSql(SqlStr)
                Next
                ' The run date is saved only when at least one member qualified. Otherwise the
                ' stored date stays unchanged, and the scan repeats on the next start in the same
                ' year.
                LOA_Str_hy_nj_up_Last_date = cur_server_datetime.ToString(OC_format_Date)
                Call write_sysinfo_simp_para("LOA_Str_hy_nj_up_Last_date", LOA_Str_hy_nj_up_Last_date)
                Call Sysrec_Add(Now, OC_Curr_Gh, "会员年级自动更新升级" & "--服务器时间:" & cur_server_datetime.ToString(OC_format_DateTime))

            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("会员的年级升级失败!" & ex.Message)
            Return False
        Finally
            If Not IsNothing(RecordReadObj) Then
                RecordReadObj.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Manual grade change for the given cards, up when nj_up_down_flag is True and down otherwise,
    ''' with oper_bz stored in each history row.
    ''' </summary>
    Public Function hy_nj_up_proc(hykh() As String, nj_up_down_flag As Boolean, oper_bz As String) As Boolean
        '参数:hykh 为会员卡号,
        '参数:nj_up_down_flag 为 FALSE 为降级 TRUE为升级
        'oper_bz 操作人员的备注
        If IsNothing(hykh) Then '判断hykh是否为空
            hy_nj_up_proc = True
            Exit Function
        End If
        Dim SqlStr As String = ""
        Dim sj_row_count As Integer = -1
        Dim sj_hy_kh() As String = Nothing
        Dim sj_hy_kh_nj() As String = Nothing
        Dim result_nj As String
        Dim cur_nj As String
        Try
            '-----------------登记升级的会员
            For ik As Integer = 0 To hykh.GetUpperBound(0)
                cur_nj = HY_Read_nj(hykh(ik))
                sj_row_count += 1
                ReDim Preserve sj_hy_kh(sj_row_count)
                sj_hy_kh(sj_row_count) = hykh(ik)
                ReDim Preserve sj_hy_kh_nj(sj_row_count)
                sj_hy_kh_nj(sj_row_count) = cur_nj
            Next
            '---------------------------
            If sj_row_count > -1 Then
                For ik As Integer = 0 To sj_row_count
                    result_nj = Hy_nj_from_currnj_cmp_newnj(sj_hy_kh_nj(ik), nj_up_down_flag)
                    If result_nj = "" Then '达到上限
                        Continue For
                    End If
                    ' Uses local Now, unlike the automatic run's server time. An upward change
                    ' recorded this year still stops the automatic run from promoting the same
                    ' member again this year.
                    Call Hy_nj_write_hy_up_rec(sj_hy_kh(ik), Now, sj_hy_kh_nj(ik), result_nj, oper_bz)
                    SqlStr = "update 会员信息 set 年级='" & Replace(result_nj, "'", "''") & "' where 会员卡号='" & Replace(sj_hy_kh(ik), "'", "''") & "'"
                    CNmain.RunSql(SqlStr)
                Next
                ' One log entry per call, written even if every card was skipped at a grade
                ' boundary.
                If nj_up_down_flag Then
                    Call Sysrec_Add(Now, OC_Curr_Gh, "会员年级更新升级")
                Else
                    Call Sysrec_Add(Now, OC_Curr_Gh, "会员年级更新降级")
                End If

            End If
#Enable Warning BC42105 ' 函数返回值并非始终由函数返回
            Return True
        Catch ex As Exception
            MessageBox.Show("会员的年级更新失败!" & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the neighbouring entry of SysVal_nj_list, in configured order. Example: list 一年级,
    ''' 二年级, 三年级: 二年级 up gives 三年级, 三年级 up gives "", 一年级 down gives "". An unlisted grade gives ""
    ''' either way.
    ''' </summary>
    Public Function Hy_nj_from_currnj_cmp_newnj(curr_nj As String, nj_up_down_flag As Boolean) As String
        Dim loop_idx As Integer
        If nj_up_down_flag Then
            '----------------------升级-----------------
            For loop_idx = 0 To SysVal_nj_list.GetUpperBound(0)
                ' ToUpper plus Option Compare Text make the match case-insensitive, so stored
                ' grades may differ in letter case from the configured list.
                If SysVal_nj_list(loop_idx).ToUpper = curr_nj.ToUpper Then
                    If loop_idx < SysVal_nj_list.GetUpperBound(0) Then
                        Return SysVal_nj_list(loop_idx + 1)
                    Else
                        Return ""
                    End If
                End If
            Next
        Else
            '------------------------降级---------------
            For loop_idx = SysVal_nj_list.GetUpperBound(0) To 0 Step -1
                If SysVal_nj_list(loop_idx).ToUpper = curr_nj.ToUpper Then
                    If loop_idx > 0 Then
                        Return SysVal_nj_list(loop_idx - 1)
                    Else
                        Return ""
                    End If
                End If
            Next
        End If
        Return ""
    End Function
    Private Function Hy_nj_get_hy_lastnew_up_sj(hykh As String) As Date '读取会员最新一条的更新日期
        Dim RecordReadObj As OleDb.OleDbDataReader = Nothing
        Try
            ' Ordering by 更新时间 descending makes the first row the latest change for this card.
            CNmain.RunSql("select * from 会员年级升级记录表 where 会员卡号='" & Replace(hykh, "'", "''") & "' order by 更新时间 desc", RecordReadObj)
            If RecordReadObj.HasRows() Then
                RecordReadObj.Read()
                Return OC_DbFiledVal_Ret_DateVal(RecordReadObj.Item("更新时间"))
            End If
            ' MinValue stands for no history, and is also returned on error.
            Return DateTime.MinValue
        Catch ex As Exception
            MessageBox.Show("获取会员:" & hykh & ",会员年级升级记录表失败" & vbCrLf & ex.Message)
            Return DateTime.MinValue
        Finally
            If Not IsNothing(RecordReadObj) Then
                RecordReadObj.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Appends one history row, stamped with sj_dt in OC_format_DateTime. Every text value has its
    ''' quotes doubled.
    ''' </summary>
    Public Function Hy_nj_write_hy_up_rec(hykh As String, sj_dt As Date, sou_nj As String, new_nj As String, bz As String) As Boolean
        Dim SqlStr As String = ""
        Try
            SqlStr = "insert into 会员年级升级记录表(会员卡号,更新时间,原年级,新年级,备注) values('" & _
                    Replace(hykh, "'", "''") & "','" & _
                    sj_dt.ToString(OC_format_DateTime) & "','" & _
                    Replace(sou_nj, "'", "''") & "','" & _
                    Replace(new_nj, "'", "''") & "','" & _
                    Replace(bz, "'", "''") & "') "
            CNmain.RunSql(SqlStr)
            Return True
        Catch ex As Exception
            MessageBox.Show("添加一条:" & hykh & ",会员年级升级记录表失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' This overload, given a record id, deletes that history row instead of inserting. The numeric
    ''' id is embedded directly.
    ''' </summary>
    Public Function Hy_nj_write_hy_up_rec(id As Long) As Boolean
        Dim SqlStr As String = ""
        Try
            SqlStr = "delete * from  会员年级升级记录表 where id=" & id.ToString()
            CNmain.RunSql(SqlStr)
            Return True
        Catch ex As Exception
            MessageBox.Show("删除一条:会员年级升级记录表失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

End Class
