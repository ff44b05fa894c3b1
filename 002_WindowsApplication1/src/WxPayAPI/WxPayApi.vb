' WeChat Pay calls (card-swipe payment, order query, reverse, speed report) and WeChat card calls
' (read code, read card, update points or level, cancel code, push a card by message) sit here as
' shared functions, plus the post-sale routine that uses them. Each pay call checks its required
' fields, fills in appid, mch_id, an optional sub_mch_id and a nonce, signs, posts XML through
' HttpService, parses the reply into a WxPayData and hands the elapsed milliseconds to
' ReportCostTime, which forwards only non-success replies to Report. Each card helper fetches an
' access token from the configured ashx page, posts JSON and returns "" when errcode is 0,
' otherwise error text. WxHyk_Read_Hylb_AND_JF is called with "before" and then "after" around a
' sale to fill the shared HYK_Jywc_* fields, and Wxhyk_Wxzf_JYWC_proc then compares them and
' pushes any change to the card. Option Compare Text makes every = and Select Case on strings here
' case-insensitive, so "success" or "ADD" match too.
Option Compare Text
Imports System
Imports System.Diagnostics
Imports System.Threading
Namespace WxPayAPI
''' <summary>
''' All members are Shared, so the HYK_Jywc_* and Wxzf_* fields hold a single set of values for the
''' whole process, not one per sale.
''' </summary>
Public Class WxPayApi
    ''' <summary>
    ''' Points and member class read before the sale and after it; Wxhyk_Wxzf_JYWC_proc sends points
    ''' or class to the WeChat card only where the after value differs from the before value.
    ''' </summary>
    Public Shared HYK_Jywc_JF_Before As Decimal = 0
    Public Shared HYK_Jywc_JF_after As Decimal = 0
    Public Shared HYK_Jywc_HYLB_Before As String = ""
    Public Shared HYK_Jywc_HYLB_after As String = ""


    ''' <summary>
    ''' When non-empty, Wxhyk_Wxzf_JYWC_proc uses it as the buyer's openid for gifting cards and
    ''' coupons; in this class it is only ever cleared, by the "before" branch of
    ''' WxHyk_Read_Hylb_AND_JF.
    ''' </summary>
    Public Shared Wxzf_openid2 As String = ""
    Public Shared Wxzf_transaction_id As String = ""

    '''
    ''' 提交被扫支付API
    ''' 收银员使用扫码设备读取微信用户刷卡授权码以后，二维码或条码信息传送至商户收银台，
    ''' 由商户收银台或者商户后台调用该接口发起支付。
    '''
    Public Shared Function Micropay(inputObj As WxPayData, Optional timeOut As Integer = 10) As WxPayData
        Dim url As String = "https://api.mch.weixin.qq.com/pay/micropay"

        '检测必填参数
        If Not inputObj.IsSet("body") Then
            ' The checks run in order and throw at the first miss, so when several of body,
            ' out_trade_no, total_fee and auth_code are absent only the first one is named.
            Throw New WxPayException("提交被扫支付API接口中，缺少必填参数body！")
        ElseIf Not inputObj.IsSet("out_trade_no") Then
            Throw New WxPayException("提交被扫支付API接口中，缺少必填参数out_trade_no！")
        ElseIf Not inputObj.IsSet("total_fee") Then
            Throw New WxPayException("提交被扫支付API接口中，缺少必填参数total_fee！")
        ElseIf Not inputObj.IsSet("auth_code") Then
            Throw New WxPayException("提交被扫支付API接口中，缺少必填参数auth_code！")
        End If

        ' A fixed address is written as the terminal IP whatever machine makes the call.
        inputObj.SetValue("spbill_create_ip", "8.8.8.8")    '终端ip	调用微信支付API的机器IP

        ' Account fields come from WxPayConfig, not from the caller, and are set before the sign
        ' is taken.
        inputObj.SetValue("appid", WxPayConfig.APPID)
        inputObj.SetValue("mch_id", WxPayConfig.MCHID)
        ' Only the exact config value 1 adds sub_mch_id; any other value leaves it out of the
        ' request.
        If WxPayConfig.USE_SUBMCHID = 1 Then
            inputObj.SetValue("sub_mch_id", WxPayConfig.SUB_MCHID)
        End If
        ' A GUID string is 36 characters with 4 dashes, so removing the dashes leaves 32 hex
        ' characters, which fits the 32-character nonce limit; GenerateNonceStr builds the same
        ' value.
        inputObj.SetValue("nonce_str", Guid.NewGuid().ToString().Replace("-", ""))    '随机字符串，不长于32位

        '签名
        Dim sign As String = inputObj.MakeSign()
        ' The sign is taken only after every other field is in place and is added last.
        inputObj.SetValue("sign", sign)
        Dim xml As String = inputObj.ToXml()

        ' The timing covers the logging and the HTTP post only, not the XML build or the parse.
        Dim start As DateTime = DateTime.Now
        Log.Debug("WxPayApi", "MicroPay request : " & xml)
        ' The third argument False posts without the client certificate; Reverse is the only pay
        ' call that passes True.
        Dim response As String = HttpService.Post(xml, url, False, timeOut)   '接口成功，返回数据
        Log.Debug("WxPayApi", "MicroPay response : " & response)

        Dim [end] As DateTime = DateTime.Now
        ' CInt rounds the double to the nearest integer, so 1234.6 ms is reported as 1235.
        Dim timeCost As Integer = CInt(([end] - start).TotalMilliseconds)
        '将xml格式的数据转化为C#类
        Dim result As New WxPayData()
        ' FromXml runs outside any Try, so a reply that fails to parse throws to the caller and no
        ' speed report is made for it.
        result.FromXml(response)

        ' Any error while reporting is swallowed inside ReportCostTime, so the parsed result is
        ' returned even when the report fails.
        ReportCostTime(url, timeCost, result)
        Return result
    End Function

    ''' <summary>
    ''' Either out_trade_no or transaction_id is enough; both may be given, and the query uses a
    ''' shorter default timeout than Micropay.
    ''' </summary>
    Public Shared Function OrderQuery(inputObj As WxPayData, Optional timeOut As Integer = 6) As WxPayData
        Dim url As String = "https://api.mch.weixin.qq.com/pay/orderquery"
        '检测必填参数
        If inputObj.IsSet("out_trade_no") = False AndAlso inputObj.IsSet("transaction_id") = False Then
            Throw New WxPayException("订单查询接口中，out_trade_no、transaction_id至少填一个！")
        End If

        inputObj.SetValue("appid", WxPayConfig.APPID)
        inputObj.SetValue("mch_id", WxPayConfig.MCHID)
        If WxPayConfig.USE_SUBMCHID = 1 Then
            inputObj.SetValue("sub_mch_id", WxPayConfig.SUB_MCHID)
        End If
        ' Same 32-character nonce as Micropay, here taken from GenerateNonceStr.
        inputObj.SetValue("nonce_str", GenerateNonceStr())   '随机字符串，不长于32位

        '签名
        inputObj.SetValue("sign", inputObj.MakeSign())
        Dim xml As String = inputObj.ToXml()

        Dim start As DateTime = DateTime.Now   '请求开始时间
        Log.Debug("WxPayApi", "OrderQuery request : " & xml)
        Dim response As String = HttpService.Post(xml, url, False, timeOut)   '调用HTTP通信接口以提交数据
        Log.Debug("WxPayApi", "OrderQuery response : " & response)
        Dim [end] As DateTime = DateTime.Now   '请求结束时间
        Dim timeCost As Integer = CInt(([end] - start).TotalMilliseconds)   '获得接口耗时

        '将xml格式的结果转换为对象以返回
        Dim result As New WxPayData()
        result.FromXml(response)

        ReportCostTime(url, timeCost, result)   '测速上报
        Return result   '返回结果
    End Function

    ''' <summary>
    ''' Reverse goes to the secapi path and is the only pay call here that posts with the
    ''' certificate flag set.
    ''' </summary>
    Public Shared Function Reverse(inputObj As WxPayData, Optional timeOut As Integer = 6) As WxPayData
        Dim url As String = "https://api.mch.weixin.qq.com/secapi/pay/reverse"
        '检测必填参数
        If inputObj.IsSet("out_trade_no") = False AndAlso inputObj.IsSet("transaction_id") = False Then
            Throw New WxPayException("撤销订单API接口中，参数out_trade_no和transaction_id必须填写一个！")
        End If

        inputObj.SetValue("appid", WxPayConfig.APPID)    '公众账号ID
        inputObj.SetValue("mch_id", WxPayConfig.MCHID)    '商户号
        If WxPayConfig.USE_SUBMCHID = 1 Then
            inputObj.SetValue("sub_mch_id", WxPayConfig.SUB_MCHID)
        End If    '子商户号
        inputObj.SetValue("nonce_str", GenerateNonceStr())    '随机字符串

        '签名
        inputObj.SetValue("sign", inputObj.MakeSign())
        Dim xml As String = inputObj.ToXml()

        Dim start As DateTime = DateTime.Now   '请求开始时间
        Log.Debug("WxPayApi", "Reverse request : " & xml)
        ' True asks HttpService to post with the client certificate, as the secapi path needs.
        Dim response As String = HttpService.Post(xml, url, True, timeOut)   '调用HTTP通信接口提交数据，使用证书
        Log.Debug("WxPayApi", "Reverse response : " & response)
        Dim [end] As DateTime = DateTime.Now   '请求结束时间
        Dim timeCost As Integer = CInt(([end] - start).TotalMilliseconds)   '获得接口耗时

        '将xml格式的数据转化为C#类
        Dim result As New WxPayData()
        result.FromXml(response)

        ReportCostTime(url, timeCost, result)   '测速上报
        Return result
    End Function

    ''' <summary>
    ''' Runs after each pay call with the parsed reply and the measured milliseconds; it never
    ''' throws to its caller.
    ''' </summary>
    Private Shared Sub ReportCostTime(interface_url As String, timeCost As Integer, inputObj As WxPayData)
        '如果不需要进行上报
        If False Then
            Return
        End If

        '仅失败上报
        If inputObj.IsSet("return_code") AndAlso inputObj.GetValue("return_code").ToString() = "SUCCESS" _
         AndAlso inputObj.IsSet("result_code") AndAlso inputObj.GetValue("result_code").ToString() = "SUCCESS" Then
            ' Returns only when both codes are present and both equal SUCCESS; a reply with
            ' return_code SUCCESS and result_code FAIL, or with no result_code at all, goes on to
            ' be reported.
            Return
        End If

        '上报逻辑
        Dim data As New WxPayData()
        ' Only the fields listed below are copied into a fresh WxPayData, so the reply's other
        ' fields and sign are not sent on.
        data.SetValue("interface_url", interface_url)
        ' The key keeps its trailing underscore because Report checks for exactly execute_time_.
        data.SetValue("execute_time_", timeCost)
        '返回状态码
        If inputObj.IsSet("return_code") Then
            data.SetValue("return_code", inputObj.GetValue("return_code"))
        End If
        '返回信息
        If inputObj.IsSet("return_msg") Then
            data.SetValue("return_msg", inputObj.GetValue("return_msg"))
        End If
        '业务结果
        If inputObj.IsSet("result_code") Then
            data.SetValue("result_code", inputObj.GetValue("result_code"))
        End If
        '错误代码
        If inputObj.IsSet("err_code") Then
            data.SetValue("err_code", inputObj.GetValue("err_code"))
        End If
        '错误代码描述
        If inputObj.IsSet("err_code_des") Then
            data.SetValue("err_code_des", inputObj.GetValue("err_code_des"))
        End If
        '商户订单号
        If inputObj.IsSet("out_trade_no") Then
            data.SetValue("out_trade_no", inputObj.GetValue("out_trade_no"))
        End If
        '设备号
        If inputObj.IsSet("device_info") Then
            data.SetValue("device_info", inputObj.GetValue("device_info"))
        End If

        ' Report throws WxPayException when return_code or result_code is missing, for example a
        ' communication failure reply that carries no result_code; that and any HTTP error end
        ' here without effect.
        Try
            Report(data)
        Catch e As Exception
            '不做任何处理
        End Try
    End Sub


    '''
    ''' 测速上报 
    ''' 商户在调用微信支付提供的相关接口时，会得到微信支付返回的相关信息以及获得整个接口的响应时间。 
    ''' 为提高整体的服务水平，协助商户一起提高服务质量，微信支付提供了相关接口调用耗时和返回信息的主动上报接口
    ''' 
    ''' <returns>成功时返回，其他抛异常</returns>
    Public Shared Function Report(inputObj As WxPayData, Optional timeOut As Integer = 1) As WxPayData
        ' Unlike the pay calls, this is called directly by ReportCostTime and logs at Info level
        ' rather than Debug.
        Dim url As String = "https://api.mch.weixin.qq.com/payitil/report"
        inputObj.SetValue("user_ip", "8.8.8.8")           '终端ip
        '检测必填参数
        If Not inputObj.IsSet("interface_url") Then
            Throw New WxPayException("接口URL，缺少必填参数interface_url！")
        ElseIf Not inputObj.IsSet("return_code") Then
            Throw New WxPayException("返回状态码，缺少必填参数return_code！")
        ElseIf Not inputObj.IsSet("result_code") Then
            Throw New WxPayException("业务结果，缺少必填参数result_code！")
        ElseIf Not inputObj.IsSet("user_ip") Then
            Throw New WxPayException("访问接口IP，缺少必填参数user_ip！")
        ElseIf Not inputObj.IsSet("execute_time_") Then
            Throw New WxPayException("接口耗时，缺少必填参数execute_time_！")
        End If

        ' No sub_mch_id is added here even when USE_SUBMCHID is 1.
        inputObj.SetValue("appid", WxPayConfig.APPID)     '公众账号ID
        inputObj.SetValue("mch_id", WxPayConfig.MCHID)    '商户号
        ' The report time is local time as 14 digits, year through seconds.
        inputObj.SetValue("time", DateTime.Now.ToString("yyyyMMddHHmmss"))   '商户上报时间 	
        inputObj.SetValue("nonce_str", GenerateNonceStr())   '随机字符串

        '签名
        inputObj.SetValue("sign", inputObj.MakeSign())
        Dim xml As String = inputObj.ToXml()

        Log.Info("WxPayApi", "Report request : " & xml)
        ' The default timeout is the shortest in this class, so a slow report is cut off quickly.
        Dim response As String = HttpService.Post(xml, url, False, timeOut)
        Log.Info("WxPayApi", "Report response : " & response)
        Dim result As New WxPayData()
        result.FromXml(response)
        Return result
    End Function

    '
    ' 生成随机数
    '
    Public Shared Function GenerateOutTradeNo() As String
        ' ran is typed Object, so ran.Next is bound late at run time.
        Dim ran As Object = New Random()
        ' The parts are MCHID, then 14 timestamp digits followed by the millisecond padded to 4
        ' digits (45 becomes 0045), then Next(999), which gives 0 to 998 without padding; after
        ' the MCHID the tail is therefore 19 to 21 digits long.
        Return String.Format("{0}{1}{2}", 
                             WxPayConfig.MCHID, 
                             (DateTime.Now.ToString("yyyyMMddHHmmss")) + 
                                Now.Millisecond.ToString("0000"), 
                                ran.Next(999))
    End Function

    '
    ' 获取时间戳
    '
    Public Shared Function GenerateTimeStamp() As String
        ' Seconds since 1970-01-01 in UTC; Convert.ToInt64 rounds the fractional seconds to the
        ' nearest whole number instead of cutting them off.
        Dim ts As TimeSpan = DateTime.UtcNow - New DateTime(1970, 1, 1, 0, 0, 0, 0)
        Return Convert.ToInt64(ts.TotalSeconds).ToString()
    End Function

    '
    ' 获取随机字符串
    '
    Public Shared Function GenerateNonceStr() As String
        ' Returns 32 lowercase hex characters, the GUID text with its four dashes removed.
        Return Guid.NewGuid().ToString().Replace("-", "")
    End Function

    ''' <summary>
    ''' 获取token
    ''' </summary>
    ''' <param name="timeOut"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function oc_Get_Access_token_from_ashx(Optional timeOut As Integer = 10) As String
        ' The token comes from an ashx page under the configured LOA_Str_Wx_http base; any
        ' exception returns "", and callers put that value into their URL without checking it.
        Try
            Dim url As String = WxPayConfig.LOA_Str_Wx_http & "ashx/get_access_token.ashx"
            Dim wx_access_token As String = HttpService.Get_ashx(url)
            Console.WriteLine(wx_access_token)
            Return wx_access_token
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' 进行会员卡信息的后期修改
    ''' </summary>
    ''' <param name="code">卡券的唯一号码,要获取及更新用户卡券的积分，卡券的号码直接写卡面的号码（明码），并设置参数check_consume为false</param>
    ''' <param name="ChgMode">add:增加(减少)积分,添加用户的积分，用正负数分别实现用户积分的扣减或添加,如果积分不够导致增加的积分太少，则不增加；
    ''' update:指定积分，设置后用户积分将变化为此属性对应的数字</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function oc_Hyk_code_chg_jf(code As String, ChgJF As Decimal, ChgMode As String) As String
        ' Each call fetches a fresh token before posting.
        Dim wx_access_token As String = oc_Get_Access_token_from_ashx(10)
        Dim url As String = String.Format("https://api.weixin.qq.com/card/membercard/updateuser?access_token={0}", wx_access_token)
        Dim data As New WxPayData()
        data.SetValue("code", code)
        ' "add" sends add_bonus, a signed change to the points; "update" sends bonus, the new
        ' total; any other mode sends only the code, and under Option Compare Text "ADD" or
        ' "Update" match as well.
        Select Case ChgMode
            Case "add"
                data.SetValue("add_bonus", ChgJF)
            Case "update"
                data.SetValue("bonus", ChgJF)
        End Select

        Dim jsonData As String = data.ToJson()
        Console.WriteLine(jsonData)
        ' JSON goes to the card API over the same Post used for XML, without the certificate and
        ' with a fixed timeout of 10.
        Dim response As String = HttpService.Post(jsonData, url, False, 10)
        Dim result As New WxPayData()
        ' FromJson is outside the Try, so a reply that is not valid JSON throws to the caller,
        ' while a failure reading errcode or errmsg comes back as the exception message.
        result.FromJson(response)
        Try
            Console.WriteLine(response)
            ' "" means success; callers test the returned string against "" and treat anything
            ' else as an error message.
            If result.GetValue("errcode") = 0 Then
                Return ""
            Else
                Return result.GetValue("errmsg")
            End If
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' 进行会员卡信息的后期修改,设置类别
    ''' </summary>
    ''' <param name="code">卡券的唯一号码,要获取及更新用户卡券的积分，卡券的号码直接写卡面的号码（明码），并设置参数check_consume为false</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function oc_Hyk_code_chg_custom_field_value1(code As String, NewVal As String) As String
        Dim wx_access_token As String = oc_Get_Access_token_from_ashx(10)
        Dim url As String = String.Format("https://api.weixin.qq.com/card/membercard/updateuser?access_token={0}", wx_access_token)
        Dim data As New WxPayData()
        data.SetValue("code", code)
        ' A placeholder is written through ToJson and then replaced in the JSON text, so NewVal
        ' goes into the request as it is rather than through ToJson.
        data.SetValue("custom_field_value1", "newval")
        Dim jsonData As String = data.ToJson()
        Console.WriteLine(jsonData)

        ' String.Replace is case-sensitive and swaps every occurrence of the placeholder anywhere
        ' in the JSON text, including inside the code value.
        jsonData = jsonData.Replace("newval", NewVal)


        Dim response As String = HttpService.Post(jsonData, url, False, 10)
        Dim result As New WxPayData()
        result.FromJson(response)
        Try
            Console.WriteLine(response)
            If result.GetValue("errcode") = 0 Then
                Return ""
            Else
                Return result.GetValue("errmsg")
            End If
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function



    ''' <summary>
    ''' Reads a card code with check_consume set and returns the openid through RET_openid; the
    ''' return is "" on success or errcode and errmsg on two lines.
    ''' </summary>
    Private Shared Function oc_read_Code_Ret_openid(ByVal hyk_code As String, _
                                                    ByRef RET_openid As String) As String


        ' Cleared first, so any failure path leaves RET_openid empty.
        RET_openid = ""

        '查询 code可用性
        Dim wx_access_token As String = oc_Get_Access_token_from_ashx(10)
        Dim url As [String] = String.Format("https://api.weixin.qq.com/card/code/get?access_token={0}", wx_access_token)
        Dim data As New WxPayData()
        data.SetValue("code", hyk_code)
        data.SetValue("check_consume", True)
        Dim jsonData As [String] = data.ToJson()
        Dim response As [String] = HttpService.Post(jsonData, url, False, 10)
        Dim result As New WxPayData()
        result.FromJson(response)
        Try
            Console.[WriteLine](response)

            If result.GetValue("errcode") = 0 Then

                '获得openid
                RET_openid = result.GetValue("openid")
                Return ""
            Else
                Return result.GetValue("errcode") & vbCrLf & result.GetValue("errmsg")
            End If
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Reads a card code, then the card it belongs to, returning status, openid, card id, type,
    ''' amount, title and minimum spend by reference; this takes two token fetches and two card API
    ''' posts.
    ''' </summary>
    Private Shared Function oc_read_Code(ByVal hyk_code As String, _
                                         ByRef RET_Card_id As String, _
                                         ByRef RET_card_type As String, _
                                         ByRef RET_user_card_status As String, _
                                         ByRef RET_openid As String, _
                                         ByRef RET_card_je As Decimal, _
                                         ByRef RET_title As String, _
                                         ByRef RET_least_cost As Decimal) As String

        ' RET_card_je is not reset here; oc_Card_id_ret_Card_type_JE_Title resets it once it is
        ' reached, and Qtls_Jywc_wxdjj_input_check_RET_card_je resets it before calling.
        RET_Card_id = ""
        RET_user_card_status = ""
        RET_openid = ""
        RET_card_type = ""
        RET_title = ""
        RET_least_cost = 0

        '查询 code可用性
        Dim wx_access_token As String = oc_Get_Access_token_from_ashx(10)
        Dim url As [String] = String.Format("https://api.weixin.qq.com/card/code/get?access_token={0}", wx_access_token)
        Dim data As New WxPayData()
        data.SetValue("code", hyk_code)
        data.SetValue("check_consume", True)
        Dim jsonData As [String] = data.ToJson()
        Dim response As [String] = HttpService.Post(jsonData, url, False, 10)
        Dim result As New WxPayData()
        result.FromJson(response)
        Try
            Console.[WriteLine](response)

            If result.GetValue("errcode") = 0 Then

                RET_openid = result.GetValue("openid")
                RET_user_card_status = result.GetValue("user_card_status")

                Dim SubData As New WxPayData
                ' The card member of the reply is a nested object, so it is parsed into its own
                ' WxPayData to reach card_id.
                SubData.FromJson(result.GetValue("card"))
                RET_Card_id = SubData.GetValue("card_id")


                '获取卡券的类型
                Dim RETSTR As String = oc_Card_id_ret_Card_type_JE_Title(RET_Card_id, _
                                                                         RET_card_type, _
                                                                         RET_card_je, _
                                                                         RET_title, _
                                                                         RET_least_cost)

                ' The card lookup's error text is passed straight up, so a failure on the second
                ' request reads the same to callers as a failure on the first.
                If RETSTR = "" Then
                    Return ""
                Else
                    Return RETSTR
                End If

            Else
                Return result.GetValue("errcode") & vbCrLf & result.GetValue("errmsg")
            End If
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' 根据卡券ID读取卡券的类型
    ''' </summary>
    ''' <param name="card_id"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function oc_Card_id_ret_Card_type_JE_Title(ByVal card_id As String, _
                                                             ByRef ret_card_type As String, _
                                                             ByRef ret_card_je As Decimal, _
                                                             ByRef ret_title As String, _
                                                             ByRef RET_least_cost As Decimal) As String
        ' Unlike the other card helpers, the whole body including FromJson sits in the Try, so
        ' every failure comes back as a message rather than an exception.
        Try

            ret_card_type = ""
            ret_card_je = 0
            ret_title = ""
            RET_least_cost = 0

            '查询 code可用性
            Dim wx_access_token As String = oc_Get_Access_token_from_ashx(10)
            Dim url As String = String.Format("https://api.weixin.qq.com/card/get?access_token={0}", wx_access_token)
            Dim data As New WxPayData()
            data.SetValue("card_id", card_id)
            Dim jsonData As String = data.ToJson()
            Dim response As String = HttpService.Post(jsonData, url, False, 10)
            Dim result As New WxPayData()
            result.FromJson(response)

            Console.WriteLine(response)

            If result.GetValue("errcode") = 0 Then

                Dim b As New WxPayData
                b.FromJson(result.GetValue("card"))
                ret_card_type = b.GetValue("card_type").ToString

                ' Both sides are upper-cased, and Option Compare Text would already match "CASH"
                ' and "cash".
                Select Case ret_card_type.ToUpper
                    Case "cash".ToUpper
                        Dim c As New WxPayData
                        c.FromJson(b.GetValue("cash"))
                        ' reduce_cost and least_cost are divided by 100, so a reduce_cost of 500
                        ' gives an amount of 5 and a least_cost of 10000 gives 100.
                        Dim d1 As Decimal = Convert.ToDecimal(c.GetValue("reduce_cost").ToString)
                        ret_card_je = d1 / 100

                        Dim e1 As Decimal = Convert.ToDecimal(c.GetValue("least_cost").ToString)
                        RET_least_cost = e1 / 100

                        Dim f1 As New WxPayData
                        f1.FromJson(c.GetValue("base_info"))
                        ret_title = f1.GetValue("title").ToString

                    ' A member card sets only the title; amount and minimum spend stay 0. Any
                    ' other card type returns just its type with an empty title.
                    Case "member_card".ToUpper
                        Dim c1 As New WxPayData
                        c1.FromJson(b.GetValue("member_card"))

                        Dim f1 As New WxPayData
                        f1.FromJson(c1.GetValue("base_info"))
                        ret_title = f1.GetValue("title").ToString

                End Select

                Return ""
            Else
                Return result.GetValue("errcode") & vbCrLf & result.GetValue("errmsg")
            End If
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function


    ''' <summary>
    ''' 取消卡券，设置卡券失效
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function oc_Hyk_Cancel_Code(ByVal hyk_code As String) As Boolean

        '查询 code可用性
        Dim wx_access_token As String = oc_Get_Access_token_from_ashx(10)
        ' Marks the code unavailable; the result is True only when errcode is 0, and a failure
        ' reading the reply gives False, though a reply that is not JSON throws from FromJson
        ' outside the Try.
        Dim url As [String] = String.Format("https://api.weixin.qq.com/card/code/unavailable?access_token={0}", wx_access_token)
        Dim data As New WxPayData()
        data.SetValue("code", hyk_code)

        Dim jsonData As [String] = data.ToJson()

        Dim response As [String] = HttpService.Post(jsonData, url, False, 10)
        Dim result As New WxPayData()
        result.FromJson(response)
        Try


            If result.GetValue("errcode") = 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' 给会员发卡包中添加 卡券
    ''' </summary>
    ''' <param name="openid"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function oc_openid_send_card_id(ByVal openid As String, ByVal card_id As String) As String

        '查询 code可用性
        Dim wx_access_token As String = oc_Get_Access_token_from_ashx(10)
        ' Pushes the card to the user as a customer-service message of type wxcard.
        Dim url As [String] = String.Format("https://api.weixin.qq.com/cgi-bin/message/custom/send?access_token={0}", wx_access_token)

        Dim cg As New WxPayData
        Dim contory As New WxPayData
        Dim data1 As New WxPayData
        Dim data2 As New WxPayData
        Dim f1 As New WxPayData

        cg.SetValue("card_id", card_id)

        f1.SetValue("touser", openid)
        f1.SetValue("msgtype", "wxcard")
        ' The inner object is stored as JSON text, so the outer ToJson writes it as a quoted
        ' string instead of a nested object.
        f1.SetValue("wxcard", cg.ToJson)

        Dim jsonData As [String] = f1.ToJson

        Console.WriteLine(jsonData)
        ' The replacements undo that quoting: for "wxcard":"{\"card_id\":\"c\"}" the \" become
        ' plain quotes, every remaining backslash in the whole text is removed, and "{ and }" lose
        ' their quotes, leaving "wxcard":{"card_id":"c"}.
        jsonData = jsonData.Replace("\""", """")
        jsonData = jsonData.Replace("\", "")
        jsonData = jsonData.Replace("""{", "{")
        jsonData = jsonData.Replace("}""", "}")
        Console.WriteLine(jsonData)

        Dim response As [String] = HttpService.Post(jsonData, url, False, 10)
        Dim result As New WxPayData()
        result.FromJson(response)
        Try


            If result.GetValue("errcode") = 0 Then
                Return ""
            Else
                Return result.GetValue("errcode") & vbCrLf & result.GetValue("errmsg")
            End If
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' 消费完成微信核销
    ''' </summary>
    ''' <param name="code"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Qtls_Jywc_wxdjj_cancel(ByVal code As String) As Boolean
        '        读取卡券代码,先输入
        '读取成功后,读出是不是代金卡,
        '就输入一定不是代金卡的.

        Dim RET_card_Je As Decimal = 0
        Dim RET_least_cost As Decimal = 0


        ' The check shows its own message box for each failure, so this returns False without a
        ' further message.
        If Qtls_Jywc_wxdjj_input_check_RET_card_je(code, RET_card_Je, RET_least_cost) = False Then
            Return False
        End If

        If RET_card_Je = 0 Then
            Return False
        End If

        ' True only when the code was read as a usable cash voucher with a non-zero amount and the
        ' unavailable call returned errcode 0.
        Return oc_Hyk_Cancel_Code(code)

    End Function

    ''' <summary>
    ''' 将已知的卡号,读取后返回金额,检查会员卡
    ''' </summary>
    ''' <param name="code"></param>
    ''' <param name="RET_card_je"></param>
    ''' <returns></returns>

    Public Shared Function Qtls_Jywc_wxdjj_input_check_RET_card_je(ByVal code As String, _
                                                                   ByRef RET_card_je As Decimal, _
                                                                   ByRef RET_least_cost As Decimal) As Boolean

        ' Each rejection below shows a message box and returns False, so this is meant for the UI
        ' thread.
        If code = "" Then
            MessageBox.Show("请先录入卡券号码!")
            Return False
        End If


        Dim RET_Card_id As String = ""
        Dim RET_card_type As String = ""
        Dim RET_user_card_status As String = ""
        Dim RET_openid As String = ""
        RET_card_je = 0
        Dim RET_title As String = ""
        RET_least_cost = 0

        ' The code is read first; a read error is shown together with its text and stops the check
        ' before the type test.
        Dim RETSTR As String = oc_read_Code(code, _
                                            RET_Card_id, _
                                            RET_card_type, _
                                            RET_user_card_status, _
                                            RET_openid, _
                                            RET_card_je, _
                                            RET_title, _
                                            RET_least_cost)
        If RETSTR <> "" Then
            MessageBox.Show("卡券读取失败!" & vbCrLf & RETSTR)
            Return False
        End If

        ' Checks run in this order: card type must be cash, status must be NORMAL, amount must be
        ' non-zero. RET_least_cost is returned but not checked here.
        If RET_card_type.ToUpper <> "cash".ToUpper Then
            MessageBox.Show("此卡券不是代金券!")
            Return False
        End If

        If RET_user_card_status.ToUpper <> "NORMAL".ToUpper Then
            MessageBox.Show("卡券不能正常使用!" & vbCrLf & RET_user_card_status)
            Return False
        End If

        If RET_card_je = 0 Then
            MessageBox.Show("此券的金额为0,不可使用!")
            Return False
        End If


        Return True
    End Function



    ''' <summary>
    ''' 读取会员卡等级及积分,销售时调用
    ''' </summary>
    ''' <param name="hykh"></param>
    ''' <remarks></remarks>
    Public Shared Sub WxHyk_Read_Hylb_AND_JF(ByVal hykh As String, ByVal before_OR_after As String)

        ' Only "before" and "after" do anything, matched case-insensitively; any other value
        ' leaves every shared field as it was.
        Select Case before_OR_after
            Case "before"
                ' The openid is cleared only in the "before" branch, so each sale needs its
                ' "before" call to keep the previous buyer's openid from being used.
                Wxzf_openid2 = ""


                ' The fields are reset before any early return, so for a sale without a WeChat
                ' member both snapshots stay 0 and "", and the later comparison finds no change.
                HYK_Jywc_JF_Before = 0
                HYK_Jywc_HYLB_Before = ""

                If hykh = "" Then Return

                '读取卡号获取
                If WxPayConfig.LOA_Int_Wx_hyk_use = 0 Then Return

                Dim m_class_Hy As Class_hy
                m_class_Hy = New Class_hy

                ' Only members whose 微信会员 value is 是 get a snapshot.
                If CStr(m_class_Hy.HY_Read_Val(hykh, "微信会员")) <> "是" Then Return

                HYK_Jywc_HYLB_Before = CStr(m_class_Hy.HY_Read_Val(hykh, "会员类别"))
                ' The points stored are the value from HY_Read_jf_kyuse.
                HYK_Jywc_JF_Before = m_class_Hy.HY_Read_jf_kyuse(hykh)


            ' Same reads as "before" into the after fields; the "before" call must come first for
            ' the comparison to mean anything.
            Case "after"
                HYK_Jywc_JF_after = 0
                HYK_Jywc_HYLB_after = ""

                If hykh = "" Then Return

                '读取卡号获取
                If WxPayConfig.LOA_Int_Wx_hyk_use = 0 Then Return


                Dim m_class_Hy As Class_hy
                m_class_Hy = New Class_hy

                If CStr(m_class_Hy.HY_Read_Val(hykh, "微信会员")) <> "是" Then Return

                HYK_Jywc_HYLB_after = CStr(m_class_Hy.HY_Read_Val(hykh, "会员类别"))
                HYK_Jywc_JF_after = m_class_Hy.HY_Read_jf_kyuse(hykh)

        End Select

    End Sub



    ''' <summary>
    ''' 微信支付-交易完成
    ''' </summary>
    ''' <param name="hykh"></param>
    ''' <remarks></remarks>
    Public Shared Sub Wxhyk_Wxzf_JYWC_proc(ByVal hykh As String, LShjje As Decimal)
        ' With the config flag at 0 nothing happens, neither card updates nor gifts.
        If WxPayConfig.LOA_Int_Wx_hyk_use = 0 Then Return


        Dim m_Class_hy As Class_hy
        m_Class_hy = New Class_hy

        Dim RETSTR As String = ""
        Dim b_is_wx_hy As Boolean = False
        ' An empty member number skips the card update but still allows the gifts below when an
        ' openid is present.
        If hykh <> "" Then
            '读取会员卡折扣类型
            If CStr(m_Class_hy.HY_Read_Val(hykh, "微信会员")) = "是" Then b_is_wx_hy = True


            If b_is_wx_hy = True Then
                '微信卡会员处理
                Dim card_id As String = ""
                ' The read only serves as a check that the code is valid; a failure shows a
                ' message and ends the routine, skipping the point, level and gift steps.
                RETSTR = oc_read_Code_Ret_openid(hykh, card_id)
                If RETSTR <> "" Then
                    MessageBox.Show("读取微信会员信息失败!" & vbCrLf & RETSTR)
                    Exit Sub
                End If

                '如果积分有变化
                If HYK_Jywc_JF_after <> HYK_Jywc_JF_Before Then
                    RETSTR = oc_Hyk_code_chg_jf(hykh, HYK_Jywc_JF_after, "update")
                    If RETSTR <> "" Then
                        ' Exit Sub here also skips the level update and every gift.
                        MessageBox.Show("更新微信会员卡的【积分】失败,在下次发生积分变化时会重新更新!" & vbCrLf & "err:" & RETSTR)
                        Exit Sub
                    End If
                End If

                ' The member class is sent as custom_field_value1 on the card.
                If HYK_Jywc_HYLB_after <> HYK_Jywc_HYLB_Before Then
                    RETSTR = oc_Hyk_code_chg_custom_field_value1(hykh, HYK_Jywc_HYLB_after)
                    If RETSTR <> "" Then
                        MessageBox.Show("更新微信会员卡的【等级】失败,在下次发生等级变化时会重新更新!" & vbCrLf & "err:" & RETSTR)
                        Exit Sub
                    End If
                End If

            End If
        End If


        ' Gifts need the buyer's openid; with it empty, the routine ends after the card update.
        If Wxzf_openid2 <> "" Then

            '会员卡赠送
            If b_is_wx_hy = False And WxPayConfig.LOA_Int_Wx_Sale_Zs_Hyk = 1 _
                And WxPayConfig.LOA_Str_Wx_Sale_Zs_Hyk_Card_id <> "" Then


                ' The member card is pushed only when the openid maps to no local member number,
                ' so existing members are not sent a second card.
                Dim read_hykh As String = m_Class_hy.Get_Wx_openid_TO_hykh(Wxzf_openid2)
                If read_hykh = "" Then
                    RETSTR = oc_openid_send_card_id(Wxzf_openid2, WxPayConfig.LOA_Str_Wx_Sale_Zs_Hyk_Card_id)
                    If RETSTR <> "" Then
                        MessageBox.Show("推送 领会员卡 消息失败!" & vbCrLf & RETSTR)
                        Exit Sub
                    End If
                End If
            End If


            '代金券赠送 不区分是否已经是会员卡
            If WxPayConfig.LOA_Int_Wx_Sale_Zs_cash = 1 And LShjje > 0 Then

                ' zsed keeps the gift to at most one voucher, and tier 1 is tried first: with
                ' thresholds of 100 and 50, a total of 120 sends only tier 1, a total of 80 sends
                ' only tier 2, and 40 sends nothing.
                Dim zsed As Boolean = False

                If WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_1 <> "" Then
                    If LShjje >= WxPayConfig.LOA_Sng_Wx_Sale_Zs_cash_Je_1 Then

                        RETSTR = oc_openid_send_card_id(Wxzf_openid2, WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_1)

                        If RETSTR <> "" Then
                            MessageBox.Show("赠送代金券失败!" & vbCrLf & RETSTR)
                            Exit Sub
                        End If

                        zsed = True
                    End If
                End If


                '只有上一个没有赠送才进行检查
                If zsed = False And WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_2 <> "" Then

                    ' Tier 2 is checked only when tier 1 sent nothing, whether because its card id
                    ' is empty or because the total is below its threshold.
                    If LShjje >= WxPayConfig.LOA_Sng_Wx_Sale_Zs_cash_Je_2 Then

                        RETSTR = oc_openid_send_card_id(Wxzf_openid2, WxPayConfig.LOA_Str_Wx_Sale_Zs_cash_Card_id_2)

                        If RETSTR <> "" Then
                            MessageBox.Show("赠送代金券失败!" & vbCrLf & RETSTR)
                            Exit Sub
                        End If

                        zsed = True
                    End If
                End If

            End If
        End If

    End Sub

End Class
End Namespace
