' Loads and checks one member record: the constructor resets the shared Hyxx structure to
' defaults, and HY_Read refills it from the [会员信息] table. When asked, HY_Read also adds the
' member's purchase-limited item ids and category from two more tables. The smaller helpers read a
' single field through HY_Read_Val, or work out a balance with their own query, and return a
' fallback value instead of throwing. HY_check_sotrename_allow_use decides from a global setting
' and the member's home store whether the card may be used here. Option Compare Text makes =
' comparisons on strings in this file text-based rather than binary.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Partial Public Class Class_hy
    Dim SqlStr As String = ""
    Dim Dt As New DataTable
    Dim N As Integer
    ''' <summary>
    ''' Shared set of labels for four kinds of points movement (manual add, use, undo use, points
    ''' from retail sales). Because it is Shared, every instance reads the same values.
    ''' </summary>
    Public Shared Jf_Add_Dec_Ywlx As _Jf_Add_Dec_Ywlx = New _Jf_Add_Dec_Ywlx With {.AddJf = "手工增加积分", .UseJf = "使用积分",
                                                                             .CancelUseJf = "撤消使用积分", .LsAddJf = "零售生成积分"}
    Public HYCZD As _DJStruct_HYCZD
    ''' <summary>
    ''' Shared labels for the two verification modes, SMS and password; HY_Read fills
    ''' Hyxx.Pass_Check_Mode from the 消费验证方式 column.
    ''' </summary>
    Public Shared Hy_Pass_Check_Mode As _Hy_Pass_Check_Mode = New _Hy_Pass_Check_Mode With {.Dx = "短信", .Pass = "密码"}
    Public Hyxx As _HY

    Public Hyxx_From_In_Struct() As _HY

    Public Sub New()
        ' Resets Hyxx so a fresh object holds empty strings and zero amounts rather than Nothing
        ' before any HY_Read.
        HY_Init(Hyxx)
    End Sub

    ''' <summary>
    ''' Writes defaults straight into the Hyxx field: blank text, zero money and counters,
    ''' OC_Min_Date for dates, and the current store as the home store.
    ''' </summary>
    Public Sub HY_Init(ByRef Khxx As _HY)
        Hyxx.Hykh = ""
        Hyxx.Xm = ""
        Hyxx.Xm_Py = ""
        Hyxx.Zjh = ""
        Hyxx.Dh = ""
        Hyxx.Sj = ""
        Hyxx.Email = ""
        Hyxx.wxhy = "否"
        Hyxx.wxopenid = ""
        Hyxx.wxsession_key = ""
        Hyxx.fwh_openid = ""
        Hyxx.StoreName = OC_Curr_StoreName
        Hyxx.Qq = ""
        ' Same zero-padded yyyy-MM-dd shape that HY_Read builds from year, month and day fields
        ' that are all zero.
        Hyxx.Sr_Disp = "0000-00-00"
        Hyxx.Sr_Year = 0
        Hyxx.Sr_Month = 0
        Hyxx.Sr_Day = 0
        Hyxx.Dz = ""
        Hyxx.Bz = ""
        Hyxx.Lb = ""
        Hyxx.Knye = 0@
        Hyxx.JE_LsWfQk = 0@
        Hyxx.JE_SjYe = 0@
        Hyxx.JE_Allow_TzXf_Sx = 0@
        Hyxx.JE_SyKyed = 0@
        Hyxx.Pass = ""
        Hyxx.Noyh_Flag = False
        ' Neutral defaults: discount 1, and the payment-limit percentage (set just below) at 100.
        Hyxx.Zk = 1
        Hyxx.Creat_Rq = OC_Min_Date
        Hyxx.Chg_Rq = OC_Min_Date
        Hyxx.NewSale_Rq = OC_Min_Date.ToString(OC_format_Date)
        Hyxx.SaleTotalJe = 0@
        Hyxx.MaxJe = 0@
        Hyxx.Xfcs_Flag = False
        Hyxx.Xfcs = 0
        Hyxx.Xfcs_AlreadyUse = 0
        Hyxx.Jfds = 0@
        Hyxx.Lsjs_xzzf_flag = False
        Hyxx.Lsjs_xzzf_bfb = 100@
        Hyxx.Xfsj_Flag = False
        Hyxx.Xfsj_Start = OC_Min_Date
        Hyxx.Xfsj_End = OC_Min_Date
        Hyxx.Stop_Flag = False
        ' HY_Read never assigns NoChg_flag, so after a read it still holds whatever value it had
        ' before.
        Hyxx.NoChg_flag = True
        Hyxx.Xgsp_Flag = False
        Hyxx.Xgsp_bkid = Nothing
        Hyxx.Xgsp_splb = ""
        Hyxx.Xx = ""
        Hyxx.Nj = ""
        Hyxx.Bj = ""
        Hyxx.rqlx = "阳历"

    End Sub

    ' 判断会员是否允许在当前门店使用，即如该参数设置选项为“所有门店都可通用”，此时返回true;若设置为各门店独立，则只当归属门店等于当前门店的时候，才返回true,否则返回false
    Public Function HY_check_sotrename_allow_use(ByVal hykh As String, ByVal prompt_flag As Boolean) As Boolean
        Dim tstr As String
        If Mdl_全局变量.LOA_Int_hy_sale_storename_use = 0 Then  '0---所有门店都可通用，1---各门店独立
            Return True
        End If
        ' A card number of Nothing is allowed through, but an empty string is not Nothing and goes
        ' on to the store lookup.
        If IsNothing(hykh) Then
            Return True
        End If
        ' The home store is read fresh from the database on each call, not taken from Hyxx; the
        ' stored value "所有门店" or "所有" works as a wildcard.
        tstr = CStr(HY_Read_Val(hykh, "门店名称"))
        If tstr = "所有门店" Or tstr = "所有" Then
            Return True
        End If
        ' Both names are upper-cased, so "Main" and "MAIN" match.
        If Mdl_全局变量.OC_Curr_StoreName.ToUpper = tstr.ToUpper Then
            Return True
        Else
            ' prompt_flag only controls the message box; the result is False either way.
            If prompt_flag = True Then
                MessageBox.Show("会员:" & hykh & " 的归属门店是【" & tstr & "】,不可以在当前门店操作使用!")
            End If
            Return False
        End If
    End Function

    ' 读取会员信息
    Public Function HY_Read(ByVal Hykh As String, Optional ByVal Read_Xgsp_flag As Boolean = True) As Boolean
        Dim HyReader As OleDbDataReader = Nothing
        Dim N As Integer
        Dim e As Exception
        ' The card number is cleared first so callers can tell a failed read from Hyxx.Hykh. The
        ' other fields keep their earlier values until they are overwritten.
        Hyxx.Hykh = ""
        ' Returns False for an empty card without running a query.
        If Hykh = "" Then Return False

        Try
            ' Single quotes in the card number are doubled so the value stays inside the SQL
            ' string literal.
            SqlStr = "select * from [会员信息] where [会员卡号]='" & Replace(Hykh, "'", "''") & "'"
            CNmain.RunSql(SqlStr.ToString, HyReader)
            If Not HyReader.HasRows Then Return False
            '有该会员卡
            HyReader.Read()
            Hyxx.Hykh = OC_DbFiledVal_Ret_StrVal(HyReader("会员卡号"))
            Hyxx.Xm = OC_DbFiledVal_Ret_StrVal(HyReader("姓名"))
            Hyxx.Xm_Py = OC_DbFiledVal_Ret_StrVal(HyReader("拼音字母"))
            Hyxx.Zjh = OC_DbFiledVal_Ret_StrVal(HyReader("证件号"))
            Hyxx.Dh = OC_DbFiledVal_Ret_StrVal(HyReader("联系电话"))
            Hyxx.Sj = OC_DbFiledVal_Ret_StrVal(HyReader("手机"))
            Hyxx.Email = OC_DbFiledVal_Ret_StrVal(HyReader("email"))
            ' Any stored value other than "是" becomes "否".
            Hyxx.wxhy = IIf(OC_DbFiledVal_Ret_StrVal(HyReader("微信会员")) = "是", "是", "否")    '008
            Hyxx.wxopenid = OC_DbFiledVal_Ret_StrVal(HyReader("微信openid"))    '008
            Hyxx.wxsession_key = OC_DbFiledVal_Ret_StrVal(HyReader("微信session_key"))    '008
            Hyxx.fwh_openid = OC_DbFiledVal_Ret_StrVal(HyReader("fwh_openid"))    '008
            Hyxx.StoreName = OC_DbFiledVal_Ret_StrVal(HyReader("门店名称"))    '历史使用版本中，部分会员的门店名称字段有可能是空值或不在门店表中存在的
            Hyxx.Qq = OC_DbFiledVal_Ret_StrVal(HyReader("qq"))
            Hyxx.Xx = OC_DbFiledVal_Ret_StrVal(HyReader("学校"))
            Hyxx.Nj = OC_DbFiledVal_Ret_StrVal(HyReader("年级"))
            Hyxx.Bj = OC_DbFiledVal_Ret_StrVal(HyReader("班级"))
            Hyxx.rqlx = OC_DbFiledVal_Ret_StrVal(HyReader("日期类型"))
            ' Keeps the calendar type to exactly two values; anything other than 农历 becomes 阳历.
            If Not Hyxx.rqlx = "农历" Then Hyxx.rqlx = "阳历"
            Hyxx.Sr_Disp = OC_DbFiledVal_Ret_StrVal(HyReader("出生日期"))
            Hyxx.Sr_Year = OC_DbFiledVal_Ret_IntegetVal(HyReader("出生日期年"))
            Hyxx.Sr_Month = OC_DbFiledVal_Ret_IntegetVal(HyReader("出生日期月"))
            Hyxx.Sr_Day = OC_DbFiledVal_Ret_IntegetVal(HyReader("出生日期日"))
            ' Out-of-range parts are set to 0 before Sr_Disp is rebuilt, which replaces the raw
            ' text read above. Example: year 1990, month 13, day 5 gives "1990-00-05".
            If Hyxx.Sr_Year < 0 Then Hyxx.Sr_Year = 0
            If Hyxx.Sr_Month < 1 Or Hyxx.Sr_Month > 12 Then Hyxx.Sr_Month = 0
            If Hyxx.Sr_Day < 1 Or Hyxx.Sr_Day > 31 Then Hyxx.Sr_Day = 0
            Hyxx.Sr_Disp = Hyxx.Sr_Year.ToString("0000") & "-" & Hyxx.Sr_Month.ToString("00") & "-" & Hyxx.Sr_Day.ToString("00")
            Hyxx.Dz = OC_DbFiledVal_Ret_StrVal(HyReader("联系地址"))
            Hyxx.Bz = OC_DbFiledVal_Ret_StrVal(HyReader("备注"))
            Hyxx.Bz = OC_Str_Rules_BZ_to_char(Hyxx.Bz)
            Hyxx.Lb = OC_DbFiledVal_Ret_StrVal(HyReader("会员类别"))
            Hyxx.Knye = OC_DbFiledVal_Ret_DecimalVal(HyReader("卡内余额"))
            Hyxx.JE_LsWfQk = OC_DbFiledVal_Ret_DecimalVal(HyReader("零售未付欠款"))
            ' Real balance is card balance minus unpaid retail debt. The remaining usable amount
            ' then adds the overdraft ceiling, e.g. 500 - 120 + 200 = 580, the same formula
            ' HY_Read_Sykyed applies in SQL.
            Hyxx.JE_SjYe = Hyxx.Knye - Hyxx.JE_LsWfQk
            Hyxx.JE_Allow_TzXf_Sx = OC_DbFiledVal_Ret_DecimalVal(HyReader("允许透支消费上限"))  '004
            Hyxx.JE_SyKyed = Hyxx.JE_SjYe + Hyxx.JE_Allow_TzXf_Sx    '004
            Hyxx.Pass = OC_DbFiledVal_Ret_StrVal(HyReader("卡密码"))
            Hyxx.Pass_Check_Mode = OC_DbFiledVal_Ret_StrVal(HyReader("消费验证方式"))
            Hyxx.Noyh_Flag = OC_DbFiledVal_Ret_BooleanVal(HyReader("不享受优惠"))
            Hyxx.Zk = OC_DbFiledVal_Ret_DecimalVal(HyReader("折扣"))
            Hyxx.Creat_Rq = OC_DbFiledVal_Ret_StrVal(HyReader("建卡日期"))
            Hyxx.Chg_Rq = OC_DbFiledVal_Ret_StrVal(HyReader("最后变更日期"))
            Hyxx.NewSale_Rq = OC_DbFiledVal_Ret_StrVal(HyReader("最新消费日期"))
            Hyxx.SaleTotalJe = OC_DbFiledVal_Ret_DecimalVal(HyReader("消费累计金额"))
            Hyxx.MaxJe = OC_DbFiledVal_Ret_DecimalVal(HyReader("最高消费金额"))
            Hyxx.Xfcs_Flag = OC_DbFiledVal_Ret_BooleanVal(HyReader("设有消费次数"))
            Hyxx.Xfcs = OC_DbFiledVal_Ret_IntegetVal(HyReader("允许消费次数"))
            Hyxx.Xfcs_AlreadyUse = OC_DbFiledVal_Ret_IntegetVal(HyReader("消费次数"))       '已使用的次数
            Hyxx.Lsjs_xzzf_flag = OC_DbFiledVal_Ret_BooleanVal(HyReader("零售结算限制支付"))
            Hyxx.Lsjs_xzzf_bfb = OC_DbFiledVal_Ret_DecimalVal(HyReader("零售结算限制支付百分比"))
            Hyxx.Jfds = OC_DbFiledVal_Ret_DecimalVal(HyReader("积分点数"))
            Hyxx.Xfsj_Flag = OC_DbFiledVal_Ret_BooleanVal(HyReader("设有消费时间"))
            Hyxx.Xfsj_Start = OC_DbFiledVal_Ret_StrVal(HyReader("起始消费时间"))
            Hyxx.Xfsj_End = OC_DbFiledVal_Ret_StrVal(HyReader("终止消费时间"))
            Hyxx.Stop_Flag = OC_DbFiledVal_Ret_BooleanVal(HyReader("停用"))
            Hyxx.Xgsp_Flag = OC_DbFiledVal_Ret_BooleanVal(HyReader("限购商品"))
            Hyxx.Tjr = OC_DbFiledVal_Ret_StrVal(HyReader("推荐人"))  '003
            Hyxx.Ljjf = OC_DbFiledVal_Ret_DecimalVal(HyReader("累计积分"))  '010
            ' When False, Xgsp_bkid and Xgsp_splb keep whatever this object held before, possibly
            ' from another member.
            If Read_Xgsp_flag = True Then       '有些地方不需要读取限购信息
                ' 读取会员的限购商品
                SqlStr = "select * from [会员限购商品] where [会员卡号]='" & Replace(Hykh, "'", "''") & "'"
                ' The current reader is closed before the variable is reused for the next query,
                ' because RunSql hands back a new reader through the same ByRef variable.
                If Not IsNothing(HyReader) Then HyReader.Close()
                CNmain.RunSql(SqlStr.ToString, HyReader)
                If Not HyReader.HasRows Then
                    Hyxx.Xgsp_bkid = Nothing
                Else
                    ' N starts at -1, so the first ReDim Preserve makes a one-element array, and
                    ' the array grows by one for each row.
                    N = -1
                    Do While HyReader.Read()
                        N += 1
                        ReDim Preserve Hyxx.Xgsp_bkid(N)
                        Hyxx.Xgsp_bkid(N) = HyReader("bkid")
                    Loop
                End If

                ' 读取会员的限购品类
                SqlStr = "select * from [会员限购品类] where [会员卡号]='" & Replace(Hykh, "'", "''") & "'"
                If Not IsNothing(HyReader) Then HyReader.Close()
                CNmain.RunSql(SqlStr.ToString, HyReader)
                If Not HyReader.HasRows Then
                    Hyxx.Xgsp_splb = ""
                Else
                    ' Only the first row's category is kept, even if several rows exist.
                    HyReader.Read()
                    Hyxx.Xgsp_splb = OC_DbFiledVal_Ret_StrVal(HyReader("商品类别"))
                End If
            End If
            Return True
        Catch ex As Exception
            ' An error after the card number was read returns False even though Hyxx.Hykh is
            ' already filled in.
            MsgBox("读取会员信息出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' Runs on every exit path, including the early Return False, and closes whichever
            ' reader is current at that point.
            If Not IsNothing(HyReader) Then HyReader.Close()
        End Try
    End Function

    ' 从会员信息库读取指定会员的年级值
    Public Function HY_Read_nj(ByVal Hykh As String) As String
        ' Returns "" both when the value is Nothing and when reading fails.
        Dim tvar As Object
        Try
            tvar = HY_Read_Val(Hykh, "年级")
            If IsNothing(tvar) Then Return ""
            If IsNothing(tvar) Then Return ""
            Return CStr(tvar)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as HY_Read_nj, but the fallback is Con_NotStr instead of "".
    ''' </summary>
    Public Function HY_Read_xm(ByVal Hykh As String) As String
        Dim tvar As Object
        Try
            tvar = HY_Read_Val(Hykh, "姓名")
            If IsNothing(tvar) Then Return Con_NotStr
            If IsNothing(tvar) Then Return Con_NotStr
            Return CStr(tvar)
        Catch ex As Exception
            Return Con_NotStr
        End Try
    End Function

    ' 从会员信息库读取指定会员的会员类别值
    Public Function HY_Read_lb(ByVal Hykh As String) As String
        Try
            ' OC_DbFiledVal_Ret_StrVal turns the raw field value into a string; any exception
            ' gives "".
            Return OC_DbFiledVal_Ret_StrVal(HY_Read_Val(Hykh, "会员类别"))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' 从会员信息库读取指定会员的手机值
    Public Function HY_Read_SJ(ByVal Hykh As String) As String
        Try
            ' The Object from HY_Read_Val is converted to String implicitly; a failed lookup or
            ' conversion returns Con_NotStr.
            Return HY_Read_Val(Hykh, "手机")
        Catch ex As Exception
            Return Con_NotStr
        End Try
    End Function

    ' 从会员信息库读取指定会员的积分可用点数
    Public Function HY_Read_jf_kyuse(ByVal Hykh As String) As Decimal
        Dim tvar As Decimal
        Try
            ' Assigning to a Decimal converts the value, so a value that cannot be converted is
            ' caught and returns Con_NotVal.
            tvar = HY_Read_Val(Hykh, "积分点数")
            Return tvar
        Catch ex As Exception
            Return Con_NotVal
        End Try
    End Function

    ' 本函数比较特殊，比如会员积分，我们无法一开始就得出其指，方法是计算生成的，读取
    ' 其他也是这种情况。
    Public Function HY_Read_knye(ByVal Hykh As String) As Decimal
        Dim RdrHy As OleDbDataReader = Nothing
        Try
            ' Works out the balance net of retail debt in one query without touching Hyxx. An
            ' unknown card returns 0, the same as a real zero balance or an error.
            CNmain.RunSql("select 卡内余额,零售未付欠款 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'", RdrHy)
            If Not RdrHy.HasRows Then
                Return 0
            End If
            RdrHy.Read()
            ' Example: balance 300 and unpaid debt 50 gives 250.
            Return OC_DbFiledVal_Ret_DecimalVal(RdrHy("卡内余额")) - OC_DbFiledVal_Ret_DecimalVal(RdrHy("零售未付欠款"))
        Catch ex As Exception
            MessageBox.Show("读取会员卡内可用余额有误！" & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(RdrHy) Then RdrHy.Close()
        End Try
    End Function

    ' 本函数读取会员的零售未付欠额
    Public Function HY_Read_LsWfJe(ByVal Hykh As String) As Decimal
        Dim RdrHy As OleDbDataReader = Nothing
        Try
            ' Reads only the debt column; an unknown card or an error both give 0, and an error
            ' also shows a message box.
            CNmain.RunSql("select 零售未付欠款 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'", RdrHy)
            If Not RdrHy.HasRows Then
                Return 0
            End If
            RdrHy.Read()
            Return OC_DbFiledVal_Ret_DecimalVal(RdrHy("零售未付欠款"))
        Catch ex As Exception
            MessageBox.Show("读取会员零售未付欠款有误！" & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(RdrHy) Then RdrHy.Close()
        End Try
    End Function

    ' 根据会员卡号读取其剩余可用余额
    Public Function HY_Read_Sykyed(ByVal Hykh As String) As Decimal
        Dim RdrHy As OleDbDataReader = Nothing
        Try
            '剩余可用额度=卡内余额-零售未付欠款+允许透支消费上限
            CNmain.RunSql("select 卡内余额,零售未付欠款,允许透支消费上限 from 会员信息 where 会员卡号='" & Replace(Hykh, "'", "''") & "'", RdrHy)
            If Not RdrHy.HasRows Then
                Return 0
            End If
            RdrHy.Read()
            ' Example: 300 - 50 + 100 = 400. The overdraft ceiling can make this larger than the
            ' card balance itself.
            Return OC_DbFiledVal_Ret_DecimalVal(RdrHy("卡内余额")) - OC_DbFiledVal_Ret_DecimalVal(RdrHy("零售未付欠款")) + OC_DbFiledVal_Ret_DecimalVal(RdrHy("允许透支消费上限"))
        Catch ex As Exception
            MessageBox.Show("读取会员剩余可用额度有误！" & vbCrLf & ex.Message)
            Return 0
        Finally
            If Not IsNothing(RdrHy) Then RdrHy.Close()
        End Try
    End Function
End Class
