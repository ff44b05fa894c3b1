Option Compare Text

Imports System.Data.OleDb

Imports WindowsApplication1.MyProg
Partial Public Class Class_hy

    Public Function Is_Stop_Flag(ByVal Hykh As String) As Boolean

        Try
            ' Reads the card's 停用 value through HY_Read_Val and converts it to Boolean; any
            ' exception, including a failed conversion, makes the card count as not stopped.
            Is_Stop_Flag = HY_Read_Val(Hykh, "停用")
            Exit Function
        Catch ex As Exception
            Is_Stop_Flag = False
            Exit Function
        End Try
    End Function

    Public Function Is_Xgsp_Flag(ByVal Hykh As String) As Boolean

        Try
            ' Works the same way as Is_Stop_Flag but for the 限购商品 value: a read or conversion
            ' failure gives False, so the card is treated as having no purchase restriction.
            Is_Xgsp_Flag = HY_Read_Val(Hykh, "限购商品")
            Exit Function
        Catch ex As Exception
            Is_Xgsp_Flag = False
            Exit Function
        End Try
    End Function

    Public Function Check_Xgsp_spbh(ByVal Hykh As String, ByVal Bkid As Long) As Boolean
        Dim RtSql As String, RsM As OleDbDataReader, Str_ProCls As String, Str_Class As String
        RtSql = "" : RsM = Nothing

        ' Allows the product in two stages. First it checks for an explicit 会员限购商品 row for this
        ' card and Bkid, and a hit returns True at once. Otherwise it checks the product's
        ' category against the card's 会员限购品类 list. Any exception returns False.
        Try

            RtSql = "select bkid from 会员限购商品 where 会员卡号='" & Replace(Hykh, "'", "''") & "' and bkid = " & Bkid
            CNmain.RunSql(RtSql, RsM)
            If RsM.HasRows Then
                Check_Xgsp_spbh = True
                Exit Function
            End If

            '-------------------------------------------------------------------------------------------------------------------------

            RtSql = "select 商品类别 from 会员限购品类 where 会员卡号='" & Replace(Hykh, "'", "''") & "'"
            ' The product reader is closed before RsM is reused. This leaves only the category
            ' reader for Finally to close.
            If Not IsNothing(RsM) Then RsM.Close()
            CNmain.RunSql(RtSql, RsM)
            If RsM.HasRows = False Then Return False

            ' Only the first 会员限购品类 row for the card is used; HY_Add writes at most one such row
            ' per card.
            RsM.Read()
            Str_ProCls = OC_DbFiledVal_Ret_StrVal(RsM.Item("商品类别"))
            If Str_ProCls = "" Then
                Return False
            End If

            Dim ObjSp As New Class_SP
            Str_Class = ObjSp.Get_Sp_LB(Bkid)

            ' The stored categories form a colon-delimited string, so the match needs colons on
            ' both sides. For example, ":A01:B02:" matches class B02 but not class B0. An entry
            ' matches only if the stored text also starts and ends with a colon.
            If Str_ProCls.IndexOf(":" & Str_Class & ":") >= 0 Then
                Check_Xgsp_spbh = True
                Exit Function
            Else
                Check_Xgsp_spbh = False
                Exit Function
            End If
        Catch ex As Exception
            Check_Xgsp_spbh = False
        Finally
            If Not IsNothing(RsM) Then RsM.Close()
        End Try
    End Function

    Public Function Check_Hy_ZF_bfb(ByVal Hykh As String, ByVal lsd_jsje As Decimal, ByVal hyk_dec_je As Decimal, ByVal prompt_flag As Boolean) As Boolean
        Dim Str_msg As String
        Dim RtSql As String, RsM As OleDbDataReader
        Dim Zf_bfb As Decimal
        Dim Max_hyk_zf_je As Decimal

        ' A non-positive bill total or deduction is accepted without a database read.
        If lsd_jsje <= 0 Then Return True

        If hyk_dec_je <= 0 Then Return True

        Str_msg = "" : RtSql = "" : RsM = Nothing
        Try
            RtSql = "select 零售结算限制支付,零售结算限制支付百分比 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'"
            CNmain.RunSql(RtSql, RsM)

            If RsM.HasRows Then
                RsM.Read()
                ' When the card has no payment limit flag, any deduction up to the bill is
                ' accepted.
                If OC_DbFiledVal_Ret_BooleanVal(RsM.Item("零售结算限制支付")) Then
                    Zf_bfb = OC_DbFiledVal_Ret_DecimalVal(RsM.Item("零售结算限制支付百分比"))

                    ' Example: a limit of 30 on a bill of 200 gives 60, so a deduction of 75
                    ' returns False and a deduction of 60 returns True. Unlike Get_Hy_max_ZF_je,
                    ' this check does not truncate the limit.
                    Max_hyk_zf_je = Zf_bfb * lsd_jsje / 100
                    If hyk_dec_je > Max_hyk_zf_je Then
                        If prompt_flag Then
                            Str_msg = "会员：" & Hykh & " 超出扣款限额!"
                            Str_msg += vbCrLf & vbCrLf & "单笔扣款限额：" & Max_hyk_zf_je.ToString("0.00") & "  既【 " & Zf_bfb.ToString(OC_format_Num) & "% 】"
                            Str_msg = Str_msg & vbCrLf & vbCrLf & "当前扣款金额：" & hyk_dec_je.ToString
                            MessageBox.Show(Str_msg)
                        End If
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                ' A card number with no 会员信息 row fails the check. Get_Hy_max_ZF_je instead allows
                ' the whole bill in this case.
                If prompt_flag Then
                    Str_msg = "会员:" & Hykh & " 读取失败!"
                    MessageBox.Show(Str_msg)
                End If
                Return False
            End If
        Catch ex As Exception
            ' The error message appears whatever prompt_flag says, and the deduction is refused.
            MessageBox.Show("检查会员卡支付金额的扣款比例失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(RsM) Then RsM.Close()
        End Try
    End Function

    Public Function Get_Hy_max_ZF_je(ByVal Hykh As String, ByVal lsd_jsje As Decimal, ByVal prompt_flag As Boolean) As Decimal
        Dim Str_msg As String
        Dim RtSql As String, RsM As OleDbDataReader
        Dim Zf_bfb As Decimal, Hyk_max_ZF_je As Decimal
        Dim Str_hy_xfsz_bfb_js_xsd As String

        ' A zero or negative bill is returned unchanged as the maximum.
        If lsd_jsje <= 0 Then Return lsd_jsje

        Str_msg = "" : RtSql = "" : RsM = Nothing

        Try
            RtSql = "select 零售结算限制支付,零售结算限制支付百分比 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'"
            CNmain.RunSql(RtSql, RsM)

            If RsM.HasRows Then
                RsM.Read()
                If OC_DbFiledVal_Ret_BooleanVal(RsM.Item("零售结算限制支付")) Then

                    Zf_bfb = OC_DbFiledVal_Ret_DecimalVal(RsM.Item("零售结算限制支付百分比"))
                    ' A 100 percent limit returns the bill exactly, skipping the truncation below.
                    If Zf_bfb = 100 Then Return lsd_jsje

                    Hyk_max_ZF_je = Zf_bfb * lsd_jsje / 100

                    ' The global decimal setting chooses how far the limit is cut down. "0.0"
                    ' keeps one decimal and "0.00" keeps two; any other value keeps whole units.
                    ' Because Int is used, the cut always goes down. Example: 33.33 percent of 200
                    ' is 66.66, which becomes 66.6 under "0.0" and 66 otherwise.
                    Str_hy_xfsz_bfb_js_xsd = LOA_Str_hy_xfsz_bfb_js_xsd
                    If Str_hy_xfsz_bfb_js_xsd = "0.0" Then
                        ' The divisor is the text "10.00", which converts back to the number 10
                        ' for the division.
                        Hyk_max_ZF_je = Int(Hyk_max_ZF_je * 10) / (10).ToString("0.00")
                    ElseIf Str_hy_xfsz_bfb_js_xsd = "0.00" Then
                        Hyk_max_ZF_je = Int(Hyk_max_ZF_je * 100) / (100).ToString("0.00")
                    Else
                        ' Whole-unit mode; the following assignment converts the text form back to
                        ' Decimal without changing the value.
                        Hyk_max_ZF_je = Int(Hyk_max_ZF_je)
                        Hyk_max_ZF_je = Hyk_max_ZF_je.ToString("0.00")
                    End If

                    Return Hyk_max_ZF_je
                Else
                    ' An unrestricted card, a missing card or an error all let the full bill be
                    ' paid from the card.
                    Return lsd_jsje
                End If
            Else
                Return lsd_jsje
            End If
        Catch ex As Exception
            MessageBox.Show("获取会员卡可最大零售单据支付金额失败!" & vbCrLf & ex.Message)
            Return lsd_jsje
        Finally
            If Not IsNothing(RsM) Then RsM.Close()
        End Try
    End Function

    Public Function Check_Hy_Use_Time(ByVal Hykh As String) As Boolean
        Dim RtSql As String, RsM As OleDbDataReader

        RtSql = "" : RsM = Nothing
        Try
            RtSql = "select 设有消费时间,起始消费时间,终止消费时间 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'"
            CNmain.RunSql(RtSql, RsM)

            If RsM.HasRows Then
                RsM.Read()
                If RsM.Item("设有消费时间") = True Then
                    ' Use is allowed only when start ≤ now ≤ end, compared to the second. Both
                    ' bounds are inclusive.
                    If DateDiff(DateInterval.Second, RsM.Item("起始消费时间"), Now) < 0 _
                    Or DateDiff(DateInterval.Second, RsM.Item("终止消费时间"), Now) > 0 Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                ' An unknown card, and any exception such as a null time value, blocks use.
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(RsM) Then RsM.Close()
        End Try
    End Function

    Public Function Check_Hy_Sale_Times(ByVal Hykh As String) As Boolean
        Dim RtSql As String, RsM As OleDbDataReader

        RtSql = "" : RsM = Nothing
        Try
            RtSql = "select 设有消费次数,允许消费次数,消费次数 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'"
            CNmain.RunSql(RtSql, RsM)
            If RsM.HasRows Then
                RsM.Read()
                If RsM.Item("设有消费次数") = True Then
                    ' The check fails only when the allowed count is below the used count, so
                    ' equal counts still pass. Example: with 5 allowed, 5 used returns True and 6
                    ' used returns False.
                    If RsM.Item("允许消费次数") < RsM.Item("消费次数") Then
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                ' An unknown card is refused, as is any read or conversion error.
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(RsM) Then RsM.Close()
        End Try
    End Function

    Public Function Check_Hy_Pass(ByVal Hykh As String, ByVal Input_Pass As String) As Boolean
        Dim RtSql As String, RsM As OleDbDataReader

        RtSql = "" : RsM = Nothing
        Try
            RtSql = "select 卡密码 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'"
            CNmain.RunSql(RtSql, RsM)
            If RsM.HasRows Then
                RsM.Read()
                ' The comparison ignores letter case because both sides are upper-cased. A DBNull
                ' stored password becomes an empty string. A Nothing input throws, and the
                ' exception path returns False.
                If RsM.Item("卡密码").ToString.ToUpper = Input_Pass.ToUpper Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(RsM) Then RsM.Close()
        End Try
    End Function

    ''' <summary>
    ''' Validates the shared Hyxx record and normalises it in place before HY_Add writes it. It
    ''' stops at the first failure with a message.
    ''' </summary>
    Private Function Check_info() As Boolean
        Dim X As Integer

        If Hyxx.Hykh = "" Then
            MsgBox("会员卡号不能为空，操作失败！", MsgBoxStyle.Information)
            Return False
        End If

        ' A referrer card number is optional, but if one is given it must already exist.
        If Hyxx.Tjr <> "" Then
            If Not is_Exist_hykh(Hyxx.Tjr) Then
                MessageBox.Show("推荐人卡号不存在,操作失败!")
                Return False
            End If
        End If

        '-------------------------------------------------------------------------------
        If IsNothing(Hyxx.Sr_Year) Then Hyxx.Sr_Year = 0
        ' Missing birth parts become 0, so Sr_Disp can be "0000-00-00". With 1990, 5 and 7 it is
        ' "1990-05-07".
        If IsNothing(Hyxx.Sr_Month) Then Hyxx.Sr_Month = 0
        If IsNothing(Hyxx.Sr_Day) Then Hyxx.Sr_Day = 0

        Hyxx.Sr_Disp = Hyxx.Sr_Year.ToString("0000") & "-" & Hyxx.Sr_Month.ToString("00") & "-" & Hyxx.Sr_Day.ToString("00")
        ' Date text that does not parse is replaced with the current time in the program's format.
        If Not IsDate(Hyxx.Creat_Rq) Then Hyxx.Creat_Rq = Now.ToString(OC_format_DateTime)
        If Not IsDate(Hyxx.Chg_Rq) Then Hyxx.Chg_Rq = Now.ToString(OC_format_DateTime)

        ' The discount is clamped to the range 0 to 1.
        If Hyxx.Zk < 0 Then Hyxx.Zk = 0
        If Hyxx.Zk > 1 Then Hyxx.Zk = 1

        If Not IsNothing(Hyxx.Xgsp_bkid) Then
            Dim XBj As New Class_SP
            ' Every restricted product id must exist; the first unknown id aborts the whole add.
            For X = 0 To Hyxx.Xgsp_bkid.GetUpperBound(0)
                If XBj.is_Exist_bkid(Hyxx.Xgsp_bkid(X)) = False Then
                    MessageBox.Show("限购商品:" & Hyxx.Xgsp_bkid(X) & "不存在，操作失败！")
                    Return False
                End If
            Next
        End If

        Return True
    End Function

    Public Function HY_Add(ByVal Add_Type As String) As Boolean
        Dim X As Integer

        ' Both import modes skip Check_info and all duplicate checks. Their Hyxx values therefore
        ' go to the insert without that normalisation.
        If Not (Add_Type = "导入会员" Or Add_Type = "旧版导入") Then
            If Check_info() = False Then
                Return False
            End If

            If is_Exist_hykh(Hyxx.Hykh) Then
                MsgBox("会员卡号:" & Hyxx.Hykh & " 已存在，增加失败！", MsgBoxStyle.Information)
                Return False
            End If

            ' A duplicate name only asks for confirmation, while a duplicate card number or mobile
            ' number blocks the add.
            If is_Exist_Xm(Hyxx.Xm) Then
                If MsgBox("姓名:" & Hyxx.Xm & " 已存在，您确认要增加这个会员吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If

            If is_Exist_Sj(Hyxx.Sj) Then
                MsgBox("手机:" & Hyxx.Sj & " 已存在，增加失败！", MsgBoxStyle.Information)
                Return False
            End If
        End If

        ' The member row and its restriction rows are written in one transaction, so a failure in
        ' any insert leaves none of them stored.
        CNmain.BeginTransaction()
        Try
            Hyxx.Chg_Rq = Now.ToString(OC_format_DateTime)
            ' The change date is always now. The creation date is kept from the data only for
            ' 旧版导入.
            If Add_Type <> "旧版导入" Then Hyxx.Creat_Rq = Now.ToString(OC_format_DateTime)

            Hyxx.Bz = OC_Str_Rules_BZ_to_zy(Hyxx.Bz)
            ' Any date type other than 农历 is stored as 阳历.
            If Hyxx.rqlx <> "农历" Then
                Hyxx.rqlx = "阳历"
            End If

            ' The column list must stay in the same order as the values appended below. Adding or
            ' moving a column means editing both places.
            SqlStr = "insert into [会员信息] (会员卡号,姓名,拼音字母,证件号,联系电话,手机,email,微信会员,微信openid,微信session_key,fwh_openid,门店名称,qq,出生日期,出生日期年"
            SqlStr += ",出生日期月,出生日期日,联系地址,备注,会员类别,卡内余额,零售未付欠款,允许透支消费上限"
            SqlStr += ",卡密码,不享受优惠,折扣,建卡日期,最后变更日期,最新消费日期,消费累计金额,最高消费金额,设有消费次数"
            SqlStr += ",允许消费次数,消费次数"
            SqlStr += ",积分点数,零售结算限制支付,零售结算限制支付百分比 ,设有消费时间,起始消费时间,终止消费时间,停用,限购商品,消费验证方式,推荐人,学校,年级,班级,日期类型,累计积分"
            SqlStr += ") Values ("

            SqlStr += "'" & Replace(Hyxx.Hykh, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.Xm, "'", "''") & "'"
            ' The pinyin initials are derived from the name here rather than taken from Hyxx.
            SqlStr += ",'" & Get_Py(Hyxx.Xm) & "'"
            SqlStr += ",'" & Replace(Hyxx.Zjh, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.Dh, "'", "''") & "'"

            SqlStr += ",'" & Replace(Hyxx.Sj, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.Email, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.wxhy, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.wxopenid, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.wxsession_key, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.fwh_openid, "'", "''") & "'"

            SqlStr += ",'" & Replace(Hyxx.StoreName, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.Qq, "'", "''") & "'"

            SqlStr += ",'" & Hyxx.Sr_Disp & "'"

            SqlStr += "," & Hyxx.Sr_Year
            SqlStr += "," & Hyxx.Sr_Month
            SqlStr += "," & Hyxx.Sr_Day
            SqlStr += ",'" & Replace(Hyxx.Dz, "'", "''") & "'"
            ' Bz is written as produced by OC_Str_Rules_BZ_to_zy at the start of the try block.
            SqlStr += ",'" & Hyxx.Bz & "'"
            SqlStr += ",'" & Replace(Hyxx.Lb, "'", "''") & "'"

            ' Only 旧版导入 carries over the card balance; every other add starts at 0, and unpaid
            ' retail debt always starts at 0.
            SqlStr += "," & IIf(Add_Type = "旧版导入", Hyxx.Knye, 0)
            SqlStr += "," & 0
            SqlStr += "," & Hyxx.JE_Allow_TzXf_Sx

            SqlStr += ",'" & Replace(Hyxx.Pass, "'", "''") & "'"

            SqlStr += "," & Hyxx.Noyh_Flag
            SqlStr += "," & Hyxx.Zk

            SqlStr += ",'" & Hyxx.Creat_Rq.ToString(OC_format_DateTime) & "'"

            SqlStr += ",'" & Hyxx.Chg_Rq.ToString(OC_format_DateTime) & "'"
            SqlStr += ",'" & Replace(Hyxx.NewSale_Rq, "'", "''") & "'"
            SqlStr += "," & Hyxx.SaleTotalJe
            SqlStr += "," & Hyxx.MaxJe

            SqlStr += "," & Hyxx.Xfcs_Flag
            SqlStr += "," & Hyxx.Xfcs
            SqlStr += "," & Hyxx.Xfcs_AlreadyUse

            SqlStr += "," & Hyxx.Jfds

            SqlStr += "," & Hyxx.Lsjs_xzzf_flag
            SqlStr += "," & Hyxx.Lsjs_xzzf_bfb

            SqlStr += "," & Hyxx.Xfsj_Flag
            SqlStr += ",'" & Hyxx.Xfsj_Start.ToString(OC_format_DateTime) & "'"
            SqlStr += ",'" & Hyxx.Xfsj_End.ToString(OC_format_DateTime) & "'"

            SqlStr += "," & Hyxx.Stop_Flag
            SqlStr += "," & Hyxx.Xgsp_Flag

            SqlStr += ",'" & Replace(Hyxx.Pass_Check_Mode, "'", "''") & "'"

            SqlStr += ",'" & Replace(Hyxx.Tjr, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.Xx, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.Nj, "'", "''") & "'"
            SqlStr += ",'" & Replace(Hyxx.Bj, "'", "''") & "'"
            SqlStr += ",'" & Hyxx.rqlx & "'"
            SqlStr += "," & Hyxx.Ljjf

            SqlStr += ")"

            ' The main member row is inserted first, before the rows that refer to its card
            ' number.
            CNmain.RunSql(SqlStr.ToString)

            '---------------------------------------------------------------
            If Not IsNothing(Hyxx.Xgsp_bkid) Then
                ' One 会员限购商品 row is written per restricted product id, which Check_Xgsp_spbh later
                ' looks up by card and bkid.
                For X = 0 To Hyxx.Xgsp_bkid.GetUpperBound(0)
                    SqlStr = "insert into [会员限购商品] (会员卡号,bkid"
                    SqlStr += ") Values ("

                    SqlStr += "'" & Replace(Hyxx.Hykh, "'", "''") & "'"
                    SqlStr += "," & Hyxx.Xgsp_bkid(X)

                    SqlStr += ")"

                    CNmain.RunSql(SqlStr.ToString)
                Next
            End If
            '-----------------------------------------------------------------------
            If Hyxx.Xgsp_splb <> "" Then
                SqlStr = "insert into [会员限购品类] (会员卡号,商品类别"
                SqlStr += ") Values ("

                SqlStr += "'" & Replace(Hyxx.Hykh, "'", "''") & "'"
                SqlStr += ",'" & Replace(Hyxx.Xgsp_splb, "'", "''") & "'"

                SqlStr += ")"
                CNmain.RunSql(SqlStr.ToString)
            End If

            CNmain.Commit()
            Return True
        Catch ex As Exception
            ' Any failed insert rolls back everything written in this call, shows the error and
            ' reports failure.
            CNmain.Rollback()
            MsgBox("会员增加失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

End Class
