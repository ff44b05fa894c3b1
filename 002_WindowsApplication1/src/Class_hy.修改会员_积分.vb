Option Compare Text
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Newtonsoft
Imports WindowsApplication1.MyProg



Partial Public Class Class_hy
    '声明数据连接

    Public Function HY_Chg(ByVal Sou_hykh As String) As Boolean
        If Sou_hykh = "" Then Return False
        If Check_info() = False Then Return False
        ' Only a change of card number triggers the clash check. Under Option Compare Text this
        ' comparison ignores case, so changing "a1" to "A1" counts as no change.
        If Sou_hykh.ToUpper <> Hyxx.Hykh.ToUpper Then
            '如果新增的会员卡号已存在
            If is_Exist_hykh(Hyxx.Hykh) = True Then
                MessageBox.Show("会员卡号:" & Hyxx.Hykh & " 已存在，增加失败！")
                Return False
            End If
        End If
        ' The old row must still exist, because every update below finds the member by Sou_hykh.
        If is_Exist_hykh(Sou_hykh) = False Then
            MessageBox.Show(Sou_hykh & " 不存在（可能已被其它用户删除或修改，操作不成功！")
            Return False
        End If

        Dim oleRead As OleDbDataReader = Nothing
        ' Everything up to Commit runs in one transaction, including the renames in Hy_Chg_Hykh.
        ' An exception anywhere rolls all of it back.
        CNmain.BeginTransaction()
        Try


            Hyxx.Bz = OC_Str_Rules_BZ_to_zy(Hyxx.Bz)
            ' The change time is taken from the clock here and written to 最后变更日期 further down.
            Hyxx.Chg_Rq = Now.ToString(OC_format_DateTime)
            SqlStr = "update [会员信息] set "
            '这里不能更改 卡内余额，卡内余额只用系统进行更新：
            SqlStr += "会员卡号='" & Replace(Hyxx.Hykh, "'", "''") & "'"
            SqlStr += " , 姓名='" & Replace(Hyxx.Xm, "'", "''") & "'"
            SqlStr += " , 拼音字母='" & Replace(Get_Py(Hyxx.Xm), "'", "''") & "'"
            SqlStr += " , 证件号='" & Replace(Hyxx.Zjh, "'", "''") & "'"
            SqlStr += " , 联系电话='" & Replace(Hyxx.Dh, "'", "''") & "'"
            SqlStr += " , 手机='" & Replace(Hyxx.Sj, "'", "''") & "'"
            SqlStr += " , email='" & Replace(Hyxx.Email, "'", "''") & "'"
            SqlStr += " , 微信会员='" & Hyxx.wxhy & "'"
            SqlStr += " , 微信openid='" & Hyxx.wxopenid & "'"
            SqlStr += " , 微信session_key='" & Hyxx.wxsession_key & "'"
            SqlStr += " , fwh_openid='" & Hyxx.fwh_openid & "'"
            SqlStr += " , 门店名称='" & Hyxx.StoreName & "'"
            SqlStr += " , qq='" & Replace(Hyxx.Qq, "'", "''") & "'"
            SqlStr += " , 出生日期='" & Hyxx.Sr_Disp & "'"
            ' The birth year, month and day are written unquoted as numbers. HY_check_SR later
            ' reads 出生日期月 and 出生日期日 from these columns.
            SqlStr += " , 出生日期年=" & Hyxx.Sr_Year & ""
            SqlStr += " , 出生日期月=" & Hyxx.Sr_Month & ""
            SqlStr += " , 出生日期日=" & Hyxx.Sr_Day & ""
            SqlStr += " , 联系地址='" & Replace(Hyxx.Dz, "'", "''") & "'"
            SqlStr += " , 会员类别='" & Hyxx.Lb & "'"
            SqlStr += " , 允许透支消费上限=" & Hyxx.JE_Allow_TzXf_Sx & ""
            SqlStr += " , 消费验证方式='" & Hyxx.Pass_Check_Mode & "'"
            SqlStr += " , 卡密码='" & Replace(Hyxx.Pass, "'", "''") & "'"
            SqlStr += " , 不享受优惠=" & Hyxx.Noyh_Flag & ""
            SqlStr += " , 折扣=" & Hyxx.Zk & ""
            SqlStr += " , 最后变更日期='" & Hyxx.Chg_Rq.ToString(OC_format_DateTime) & "'"
            SqlStr += " , 备注='" & Hyxx.Bz & "'"
            ' When NoChg_flag is True, the stored creation date and the spending statistics are
            ' left untouched. Those columns are otherwise advanced per sale by Hy_Ls_Set_Val.
            If Hyxx.NoChg_flag = False Then
                SqlStr += " , 建卡日期='" & Hyxx.Creat_Rq.ToString(OC_format_DateTime) & "'"
                SqlStr += " , 最新消费日期='" & Hyxx.NewSale_Rq & "'"
                SqlStr += " , 消费累计金额=" & Hyxx.SaleTotalJe & ""
                SqlStr += " , 最高消费金额=" & Hyxx.MaxJe & ""
                SqlStr += " , 消费次数=" & Hyxx.Xfcs_AlreadyUse & ""
            End If
            SqlStr += " , 设有消费次数=" & Hyxx.Xfcs_Flag & ""
            SqlStr += " , 允许消费次数=" & Hyxx.Xfcs & ""
            SqlStr += " , 零售结算限制支付=" & Hyxx.Lsjs_xzzf_flag & ""
            SqlStr += " , 零售结算限制支付百分比=" & Hyxx.Lsjs_xzzf_bfb & ""

            SqlStr += " , 设有消费时间=" & Hyxx.Xfsj_Flag & ""
            SqlStr += " , 起始消费时间='" & Hyxx.Xfsj_Start.ToString(OC_format_DateTime) & "'"
            SqlStr += " , 终止消费时间='" & Hyxx.Xfsj_End.ToString(OC_format_DateTime) & "'"
            SqlStr += " , 停用=" & Hyxx.Stop_Flag & ""
            SqlStr += " , 限购商品=" & Hyxx.Xgsp_Flag & ""
            SqlStr += " , 推荐人='" & Replace(Hyxx.Tjr, "'", "''") & "'"
            SqlStr += " , 学校='" & Replace(Hyxx.Xx, "'", "''") & "'"
            SqlStr += " , 年级='" & Replace(Hyxx.Nj, "'", "''") & "'"
            SqlStr += " , 班级='" & Replace(Hyxx.Bj, "'", "''") & "'"
            ' Any value other than 农历, including an empty one, is stored as 阳历. HY_check_SR
            ' applies the same rule when it reads the value back.
            If Hyxx.rqlx <> "农历" Then Hyxx.rqlx = "阳历"
            SqlStr += " , 日期类型='" & Hyxx.rqlx & "'"

            ' The filter uses the old number because this same statement may change 会员卡号 to
            ' Hyxx.Hykh.
            SqlStr += " where [会员卡号]='" & Sou_hykh & "'"
            CNmain.RunSql(SqlStr.ToString)

            ' The restricted goods are replaced wholesale. Rows are deleted under the old number
            ' and reinserted under Hyxx.Hykh, so after a rename they already carry the new number.
            ' If Xgsp_bkid is Nothing, the member ends up with none.
            SqlStr = "delete * from 会员限购商品 where [会员卡号]='" & Sou_hykh & "'"
            CNmain.RunSql(SqlStr.ToString)
            If Not IsNothing(Hyxx.Xgsp_bkid) Then
                ' One insert runs per bkid, from index 0 to the array's upper bound.
                For i As Integer = 0 To Hyxx.Xgsp_bkid.GetUpperBound(0)
                    SqlStr = "insert into [会员限购商品] (会员卡号,bkid"
                    SqlStr += ") Values ("
                    SqlStr += "'" & Hyxx.Hykh & "'"
                    SqlStr += "," & Hyxx.Xgsp_bkid(i) & ""
                    SqlStr += ")"
                    CNmain.RunSql(SqlStr.ToString)
                Next
            End If

            SqlStr = "delete * from 会员限购品类 where [会员卡号]='" & Sou_hykh & "'"
            CNmain.RunSql(SqlStr.ToString)
            ' An empty category string leaves the member with no restricted category, because the
            ' delete above has already run.
            If Hyxx.Xgsp_splb <> "" Then
                SqlStr = "insert into [会员限购品类] (会员卡号,商品类别"
                SqlStr += ") Values ("
                SqlStr += "'" & Hyxx.Hykh & "'"
                SqlStr += ",'" & Hyxx.Xgsp_splb & "'"
                SqlStr += ")"
                CNmain.RunSql(SqlStr.ToString)
            End If

            ' Hy_Chg_Hykh catches its own errors, shows a message and returns False. Throwing here
            ' sends control to the Catch, which rolls back the whole edit and shows a second
            ' message.
            If Hy_Chg_Hykh(Sou_hykh, Hyxx.Hykh) = False Then Throw New Exception("会员卡号更改失败！")

            CNmain.Commit()
            Return True
        Catch ex As Exception
            CNmain.Rollback()
            MsgBox("会员更改失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(oleRead) Then oleRead.Close()
        End Try

    End Function
    Public Function Hy_Chg_Hykh(ByVal SouHykh As String, ByVal NewHykh As String) As Boolean
        ''更改原有表中的会员卡号
        Try
            ' Equal numbers need no renaming. With Option Compare Text, a change that only differs
            ' in case also returns here.
            If SouHykh = NewHykh Then Return True
            ' Table names fill slots 1 to N, which is 15 here. Slot 0 is left unused and the loop
            ' below starts at 1.
            Dim arry(100) As String
            Dim I As Integer
            ''会员积分
            N = 0
            N += 1 : arry(N) = "会员积分表"
            N += 1 : arry(N) = "会员充值记录表"
            N += 1 : arry(N) = "零售总表"
            N += 1 : arry(N) = "出入金记录"
            N += 1 : arry(N) = "会员限购商品"
            N += 1 : arry(N) = "会员限购品类"
            ''全部的会员信息都要替换
            N += 1 : arry(N) = "会员信息"

            ''微商城
            N += 1 : arry(N) = "微商城_订单总表"
            N += 1 : arry(N) = "微商城_客户收货地址"
            N += 1 : arry(N) = "微商城_购物车"
            N += 1 : arry(N) = "微商城_商品关注"
            N += 1 : arry(N) = "微商城_浏览痕迹"
            N += 1 : arry(N) = "微商城_评价表"
            N += 1 : arry(N) = "微商城_关键字明细"

            '会员年级升级记录表
            N += 1 : arry(N) = "会员年级升级记录表"

            ' Each listed table has its rows moved from the old number to the new one. When called
            ' from HY_Chg, 会员信息 has already been renamed by that method's update, so this pass
            ' finds no row there.
            For I = 1 To N
                SqlStr = "update [" & arry(I) & "] set [会员卡号]='" & NewHykh & "' where [会员卡号]='" & SouHykh & "'"
                CNmain.RunSql(SqlStr.ToString)
            Next
            '推荐人卡号
            SqlStr = "update 会员信息 set [推荐人]='" & NewHykh & "' where [推荐人]='" & SouHykh & "'"
            CNmain.RunSql(SqlStr.ToString)

            '''平台聊天
            '修改原来在 平台内的聊天记录表 sendid，recid 为平台号码的卡号，为最新的卡号
            SqlStr = "update 微商城_聊天id set [sendid]='" & NewHykh & "' where [sendid]='" & SouHykh & "'"
            CNmain.RunSql(SqlStr.ToString)
            SqlStr = "update 微商城_聊天id set [recid]='" & NewHykh & "' where [recid]='" & SouHykh & "'"
            CNmain.RunSql(SqlStr.ToString)

            SqlStr = "update 微商城_聊天内容表 set [sendid]='" & NewHykh & "' where [sendid]='" & SouHykh & "'"
            CNmain.RunSql(SqlStr.ToString)
            SqlStr = "update 微商城_聊天内容表 set [recid]='" & NewHykh & "' where [recid]='" & SouHykh & "'"
            CNmain.RunSql(SqlStr.ToString)

            SqlStr = "update 微商城_消息中心 set [sendid]='" & NewHykh & "' where [sendid]='" & SouHykh & "'"
            CNmain.RunSql(SqlStr.ToString)
            SqlStr = "update 微商城_消息中心 set [recid]='" & NewHykh & "' where [recid]='" & SouHykh & "'"
            CNmain.RunSql(SqlStr.ToString)

            Return True
        Catch ex As Exception
            MessageBox.Show("会员卡号更改失败！" & vbCrLf & "原卡号：" & SouHykh & vbCrLf & "新卡号：" & NewHykh & vbCrLf & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Adds Jf points to the member's 积分点数, possibly doubled. It then writes a history row to 会员积分表
    ''' and can send a notification. Pass a negative Jf to deduct points.
    ''' </summary>
    Public Function Jf_Add_Dec(ByVal hykh As String _
                               , ByVal Jf As Decimal _
                               , ByVal Rq As DateTime _
                               , ByVal Ywlx As String _
                               , ByVal Bz As String _
                               , Optional ByVal send_modelmessage_flag As Boolean = True) As Boolean

        Dim aff As Integer          '
        Dim flag_sr_double As Boolean = False   '生日双倍积分标记

        Try
            flag_sr_double = False
            ''生日双倍积分
            If Ywlx <> HY_wxxcx.mdl_wxxcx_hy_para.wscname Then
                ' Birthday doubling applies only when all of these hold: the points are positive,
                ' they come from a retail sale (LsAddJf), the birthday setting is nonzero, and
                ' Ywlx is not the mini-program name.
                If Jf > 0 And LOA_Int_Hy_SR_DoubleJF <> 0 And Ywlx = Jf_Add_Dec_Ywlx.LsAddJf Then
                    If HY_check_SR(hykh, Rq) Then
                        ' For example, 15 points become 30, and the 【生日双倍积分】 tag is appended to
                        ' the remark.
                        Jf = Jf * 2
                        Bz = Bz & "【生日双倍积分】"
                        flag_sr_double = True
                    End If
                End If
            End If

            Dim flag_weekno_double As Boolean = False, wno As Integer '星期1 到星期7 对应 1 到 7
            Dim mno As Integer '1-31号
            flag_weekno_double = False
            ' The weekly or monthly doubling is skipped once the birthday doubling has applied, so
            ' points are doubled at most once: 10 becomes 20, never 40.
            If flag_sr_double = False Then
                If LOA_Int_hy_jffb_flag = 1 Then

                    If LOA_Str_hy_jffb_mode = "week" Then

                        ' Stepping back one day with Sunday as the first day numbers Monday as 1
                        ' through Sunday as 7. On a Monday, yesterday is Sunday, which gives 1. On
                        ' a Sunday, yesterday is Saturday, which gives 7.
                        wno = Weekday(Now.AddDays(-1), FirstDayOfWeek.Sunday)

                        If LOA_Int_hy_jffb_mode_num = wno Then
                            Jf = Jf * 2
                            Bz = Bz & "【周" & wno.ToString & " 双倍积分】"
                            flag_weekno_double = True
                        End If
                    Else

                        ' In month mode the setting is a day of the month, tested against today's
                        ' date rather than against Rq. A setting of 31 matches only in 31-day
                        ' months.
                        mno = Now.Day

                        If LOA_Int_hy_jffb_mode_num = mno Then
                            Jf = Jf * 2
                            Bz = Bz & "【每月的" & mno.ToString & "日 双倍积分】"
                            flag_weekno_double = True
                        End If
                    End If

                End If
            End If

            ''累计积分不包含使用积分
            SqlStr = "update [会员信息] set 积分点数=积分点数 + " & Jf
            ' Bz is compared after any doubling tag has been appended. 累计积分 grows only for LsAddJf
            ' and AddJf. A deduction such as UseJf lowers 积分点数 but leaves 累计积分, which
            ' Hy_Lb_Up_ljjf uses for upgrades.
            If Bz <> "会员导入" Then

                Select Case Ywlx
                    Case Jf_Add_Dec_Ywlx.LsAddJf, Jf_Add_Dec_Ywlx.AddJf '累加    不包括   使用积分
                        SqlStr = SqlStr _
                            & " , 累计积分=累计积分 + " & Jf     '累计
                End Select
            End If
            SqlStr = SqlStr & " where [会员卡号]='" & hykh & "'"
            CNmain.RunSql(SqlStr.ToString, aff)

            ' The history row stores Jf after any doubling and Bz with its tags. The birthday test
            ' uses Rq, while the week and month tests use the current clock.
            SqlStr = "insert into [会员积分表] (会员卡号,积分变化,日期,业务,门店名称,机器编号,备注) " _
                & " values ('" & hykh & "'," & Jf & ",'" _
                & Rq.ToString(OC_format_DateTime) & "','" _
                & Ywlx & "','" _
                & OC_Curr_StoreName & "','" _
                & OC_Curr_jqbh & "','" _
                & Bz & "')"
            CNmain.RunSql(SqlStr.ToString)

            ' Int rounds down before the points are formatted for the message. For example, 12.7
            ' becomes 12 and -2.5 becomes -3.
            If send_modelmessage_flag = True Then
                HY_fwh.mdl_fwh.modelmessage_hyjfchg(hykh _
                                                        , OC_Curr_StoreName _
                                                        , Ywlx _
                                                        , OC_DbFiledVal_Ret_LongVal(Int(Jf).ToString(OC_format_Num)))
            End If


            Return True
        Catch ex As Exception
            MsgBox("更新会员积分失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks whether rq falls on the member's stored birth month and day. The year is ignored.
    ''' </summary>
    Public Function HY_check_SR(ByVal hykh As String, ByVal rq As Date) As Boolean
        'dd返回的是月份（日期值）！！！
        '不足两位，补0
        Try
            Dim mm, dd As Integer
            Dim sr_m, sr_d As Integer
            Dim rqlx As String


            Dim ss As String
            ' Format "dd" gives the day, so mm holds the day, and "MM" puts the month into dd. For
            ' example, day 15 of month 3 gives mm = 15 and dd = 3.
            ss = Format(rq, "dd")
            mm = ss


            ss = Format(rq, "MM")
            dd = ss

            rqlx = HY_Read_Val(hykh, "日期类型")
            If rqlx <> "农历" Then rqlx = "阳历"

            ' The stored month and day are read through HY_Read_Val and converted implicitly to
            ' Integer.
            sr_m = HY_Read_Val(hykh, "出生日期月")
            sr_d = HY_Read_Val(hykh, "出生日期日")
            '用会员卡内的 月 日 对比 rq
            If rqlx = "农历" Then
                ''' 会员生日为农历，转换为阳历的时候也是月日相同
                Dim mm_y, dd_y As Integer
                mm_y = 0
                dd_y = 0
                ' get_yl_from_yl fills mm_y and dd_y by reference from rq. Starting them at 0
                ' means that if they are not filled, they match only a stored month and day of 0.
                Call get_yl_from_yl(rq, mm_y, dd_y)
                If mm_y = sr_m And dd_y = sr_d Then
                    Return True
                Else
                    Return False
                End If
            Else
                ' Because of the swap above, the stored month is compared with dd (the month) and
                ' the stored day with mm (the day).
                If sr_m = dd And sr_d = mm Then '相反的
                    Return True
                Else
                    Return False
                End If
            End If


        Catch ex As Exception
            MessageBox.Show("检测会员生日失败!" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the point history from the current balances rather than from past transactions.
    ''' </summary>
    Public Function Sys_re_Creat_JF() As Boolean
        '系统重建 会员积分
        Dim oleRead As OleDbDataReader = Nothing
        Try
            '先删除会员积分表中所有数据
            CNmain.RunSql("delete * from 会员积分表 ")

            '读取会员信息表中 所有 的 会员积分不为0的 会员
            SqlStr = "select 会员卡号,积分点数  from 会员信息 where 积分点数<>0"
            CNmain.RunSql(SqlStr.ToString, oleRead)
            ' One AddJf row is written per member with nonzero points, and its change equals the
            ' current 積分点数. Each member's history therefore sums to the balance. Members at zero
            ' get no row.
            Do While oleRead.Read
                '写入数据
                SqlStr = "insert into [会员积分表] (会员卡号,积分变化,日期,业务,门店名称,机器编号,备注) " _
                    & " values ('" & oleRead("会员卡号") & "'," & oleRead("积分点数") & ",'" _
                    & Now.ToString(OC_format_DateTime) & "','" _
                    & Jf_Add_Dec_Ywlx.AddJf & "','" _
                    & OC_Curr_StoreName & "','" _
                    & OC_Curr_jqbh & "','" _
                    & "系统重建')"
                CNmain.RunSql(SqlStr.ToString)

            Loop

            Return True
        Catch ex As Exception
            MsgBox("系统重建-会员积分失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(oleRead) Then oleRead.Close()
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the top-up history from the current balance and the retail debt.
    ''' </summary>
    Public Function Sys_re_Creat_knye() As Boolean
        '系统重建 卡内余额 
        Dim oleRead As OleDbDataReader = Nothing
        Try
            '先删除会员充值记录表中所有数据  
            CNmain.RunSql("delete * from 会员充值记录表 ")
            ''读取会员信息表中 卡内余额或零售未付欠款不为0的 会员
            SqlStr = "select 会员卡号,卡内余额,零售未付欠款  from 会员信息 where 卡内余额<>0 or 零售未付欠款<>0"
            CNmain.RunSql(SqlStr.ToString, oleRead)
            Do While oleRead.Read
                ''会员充值以内为卡内余额 
                HYCZD.djbh = ""
                HYCZD.rq = Now
                HYCZD.hykh = oleRead("会员卡号")
                ' The recorded amount is the balance minus the unpaid debt. For example, 80 and 30
                ' give 50. It is negative when the debt exceeds the balance.
                HYCZD.Czje = oleRead("卡内余额") - oleRead("零售未付欠款")
                HYCZD.Zsje = 0
                HYCZD.ye = 0
                HYCZD.jsr = OC_Curr_Gh
                HYCZD.zdr = OC_Curr_Gh
                HYCZD.bz = "系统重建"
                HYCZD.StoreName = OC_Curr_StoreName
                HYCZD.Jqbh = OC_Curr_jqbh
                ' Knye_Chg_Flag is False, so 卡内余额 is not added to again. Crjjr_Add_Flag is True,
                ' so an 出入金 record is still written. HYCZD is shared state and is overwritten for
                ' each row.
                Call Hy_CZ(HYCZD, False, True)

            Loop
            Return True
        Catch ex As Exception
            MsgBox("系统重建-会员卡内余额失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            If Not IsNothing(oleRead) Then oleRead.Close()
        End Try

    End Function

    Public Function JF_TO_CZ(ByVal hykh As String) As Boolean
        Try
            Dim jf As Decimal
            Dim czje As Decimal

            ' Offline mode, an empty card, or either setting switched off returns True. Converting
            ' nothing counts as success.
            If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = True Then Return True '断网情况特殊处理
            If hykh = "" Then Return True

            '换算标记
            If LOA_Int_JF_cz_use = 0 Then Return True
            '积分标记
            If LOA_Int_hyjf_use = 0 Then Return True

            '积分
            jf = HY_Read_jf_kyuse(hykh)
            ' Zero or negative available points leave nothing to convert.
            If jf <= 0 Then Return True

            '计算可以换算的金额
            Dim s As Single = jf / LOA_Sng_JF_cz_jebl
            czje = s.ToString(LOA_Str_dj_xsd)
            '扣掉积分
            If Jf_Add_Dec(hykh, jf * -1, Now, Jf_Add_Dec_Ywlx.UseJf, "积分换算充值金额:" & czje.ToString(LOA_Str_dj_xsd), True) = False Then Return False

            HYCZD.djbh = ""
            HYCZD.rq = Now
            HYCZD.hykh = hykh
            HYCZD.Czje = czje
            HYCZD.Zsje = 0
            HYCZD.ye = 0
            HYCZD.jsr = OC_Curr_Gh
            HYCZD.zdr = OC_Curr_Gh
            HYCZD.bz = "积分换算充值金额"
            HYCZD.StoreName = OC_Curr_StoreName
            HYCZD.Jqbh = OC_Curr_jqbh
            ' Both flags are True, so Hy_CZ raises 卡内余额 by czje and writes the 出入金 record. An
            ' empty document number from Hy_CZ signals failure.
            If Hy_CZ(HYCZD, True, True) = "" Then Return False
            Return True
        Catch ex As Exception
            MessageBox.Show("会员积分 换算为 卡内余额 ，操作失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
End Class
