Option Compare Text
Imports System.Net
Imports System.Text
Imports WindowsApplication1.MyVal

''' <summary>
''' 软件在线帐户(软件ID)的客户端:检查软件ID与各项在线服务(微商城、商家小程序、商品库)、读取收款参数、
''' 上传下载资料、取服务器时间。服务地址是系统设置里的 LOA_Str_userlist(用户接口),请求与回复都是
''' JSON,回复的 retval 为 "0" 才算成功。服务器拒绝或连不上时一律当作未注册:各 retval_* 保持不可用,
''' 收款参数不变,服务器时间取本机时间。
''' </summary>
Public Module Class_ocean
    ''' <summary>
    ''' Sent as "softtype" in every request that Post builds, next to the program's serial number
    ''' and the software ID.
    ''' </summary>
    Public Const const_SOFT_NAME As String = "bk"

    ''' <summary>
    ''' 软件ID,从新系统设置的 softid 读取,为空时不向服务器查询。
    ''' </summary>
    Public SOFTID As String = ""

    ''' <summary>
    ''' The retval_* fields are filled only by softid_usercheck, which resets them first; 0 means a
    ''' service is unavailable and DateTime.MinValue means no date.
    ''' </summary>
    Public retval_soft_name As String = ""
    Public retval_is_lock As Integer = 0
    Public retval_wsc_use_flag As Integer = 0
    Public retval_wsc_time_start As DateTime = DateTime.MinValue
    Public retval_wsc_time_end As DateTime = DateTime.MinValue
    Public retval_sjxcx_use_flag As Integer = 0
    Public retval_sjxcx_time_start As DateTime = DateTime.MinValue
    Public retval_sjxcx_time_end As DateTime = DateTime.MinValue
    Public retval_splib_use_flag As Integer = 0
    Public retval_splib_time_start As DateTime = DateTime.MinValue
    Public retval_splib_time_end As DateTime = DateTime.MinValue
    ''' <summary>
    ''' 商品可以上传的图片数,未注册时为 0。
    ''' </summary>
    Public retval_maximgnum As Integer = 0

    ''' <summary>
    ''' 向服务器发一个请求。成功(retval 为 "0")时返回回复,否则返回 Nothing,errmsg 为原因。
    ''' </summary>
    Private Function Post(ByVal opertype As String, ByVal softid As String, ByRef errmsg As String, ByVal ParamArray Items() As String) As Newtonsoft.Json.Linq.JObject
        ' Cleared first, so a successful call always leaves errmsg empty.
        errmsg = ""
        Try
            Dim jo As New Newtonsoft.Json.Linq.JObject()
            jo.Add(New Newtonsoft.Json.Linq.JProperty("opertype", opertype))
            jo.Add(New Newtonsoft.Json.Linq.JProperty("dogser", MyLiv.living.DOG_Serieal_NO))
            jo.Add(New Newtonsoft.Json.Linq.JProperty("softid", softid))
            jo.Add(New Newtonsoft.Json.Linq.JProperty("softtype", const_SOFT_NAME))
            ' Items are read as name/value pairs and any odd last item is ignored: with 5 items
            ' the loop runs for i = 0 and 2, adding (0,1) and (2,3) and dropping item 4. With no
            ' items the loop does not run.
            For i As Integer = 0 To Items.Length - 2 Step 2
                jo.Add(New Newtonsoft.Json.Linq.JProperty(Items(i), Items(i + 1)))
            Next
            Dim webclient As New WebClient()
            webclient.Headers.Add("Content-Type", "application/x-www-form-urlencoded; charset=UTF-8")
            webclient.Headers.Add("Accept", "application/json")
            ' The request body is the JSON text of jo, encoded as UTF-8 and posted to the user
            ' interface address from system settings.
            Dim Bytes = webclient.UploadData(ASHX.mdl_ashx.LOA_Str_userlist, "POST", Encoding.UTF8.GetBytes(jo.ToString))
            ' If the reply parses to something other than a JSON object, the cast throws, and the
            ' Catch below reports it as a connection failure.
            Dim jdata As Newtonsoft.Json.Linq.JObject = CType(Newtonsoft.Json.JsonConvert.DeserializeObject(Encoding.UTF8.GetString(Bytes)), Newtonsoft.Json.Linq.JObject)
            ' retval is compared as text, so both "0" and the number 0 in the reply count as
            ' success.
            If jdata Is Nothing OrElse jdata.Item("retval") Is Nothing OrElse jdata.Item("retval").ToString <> "0" Then
                ' The server's own errmsg is used when the reply has one; otherwise a generic
                ' rejection text is used.
                errmsg = If(jdata IsNot Nothing AndAlso jdata.Item("errmsg") IsNot Nothing, jdata.Item("errmsg").ToString, "服务器拒绝")
                Return Nothing
            End If
            Return jdata
        Catch ex As Exception
            ' Every exception, whether network, parse or cast, ends here, so callers only ever see
            ' Nothing plus a message.
            errmsg = "连接服务器失败:" & ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' A missing key gives "", so callers can test for an empty string instead of Nothing.
    ''' </summary>
    Private Function Get_Str(ByVal jdata As Newtonsoft.Json.Linq.JObject, ByVal Name As String) As String
        If jdata.Item(Name) Is Nothing Then Return ""
        Return jdata.Item(Name).ToString
    End Function
    Private Function Get_Int(ByVal jdata As Newtonsoft.Json.Linq.JObject, ByVal Name As String) As Integer
        ' Val reads the leading number and CInt rounds it: "12abc" gives 12, "" or "abc" gives 0,
        ' and "2.5" rounds to 2.
        Return CInt(Val(Get_Str(jdata, Name)))
    End Function
    Private Function Get_Date(ByVal jdata As Newtonsoft.Json.Linq.JObject, ByVal Name As String) As DateTime
        Dim s As String = Get_Str(jdata, Name)
        ' Text that IsDate rejects, including a missing key, becomes DateTime.MinValue, the same
        ' value used for "no date".
        If IsDate(s) Then Return CDate(s)
        Return DateTime.MinValue
    End Function

    ''' <summary>
    ''' 检查软件ID(checktype 为 "softid" 或 "splib")。成功时填写 retval_* 并返回 True;
    ''' 失败时各项为不可用,errmsg 为原因。
    ''' </summary>
    Public Function softid_usercheck(ByVal softid As String, ByVal checktype As String, ByVal softname As String, ByRef errmsg As String) As Boolean
        ' Every result is reset before any early return, so an empty ID, a rejection or a failed
        ' connection all leave every service unavailable.
        retval_soft_name = "" : retval_is_lock = 0 : retval_maximgnum = 0
        retval_wsc_use_flag = 0 : retval_sjxcx_use_flag = 0 : retval_splib_use_flag = 0
        retval_wsc_time_start = DateTime.MinValue : retval_wsc_time_end = DateTime.MinValue
        retval_sjxcx_time_start = DateTime.MinValue : retval_sjxcx_time_end = DateTime.MinValue
        retval_splib_time_start = DateTime.MinValue : retval_splib_time_end = DateTime.MinValue
        ' An empty ID returns at once, so no request is sent.
        If softid = "" Then errmsg = "软件ID为空" : Return False
        Dim jdata = Post("softid_usercheck", softid, errmsg, "checktype", checktype, "softname", softname)
        If jdata Is Nothing Then Return False
        retval_soft_name = Get_Str(jdata, "soft_name")
        retval_is_lock = Get_Int(jdata, "is_lock")
        retval_maximgnum = Get_Int(jdata, "maximgnum")
        retval_wsc_use_flag = Get_Int(jdata, "wsc_use_flag")
        retval_wsc_time_start = Get_Date(jdata, "wsc_time_start")
        retval_wsc_time_end = Get_Date(jdata, "wsc_time_end")
        retval_sjxcx_use_flag = Get_Int(jdata, "sjxcx_use_flag")
        retval_sjxcx_time_start = Get_Date(jdata, "sjxcx_time_start")
        retval_sjxcx_time_end = Get_Date(jdata, "sjxcx_time_end")
        retval_splib_use_flag = Get_Int(jdata, "splib_use_flag")
        retval_splib_time_start = Get_Date(jdata, "splib_time_start")
        retval_splib_time_end = Get_Date(jdata, "splib_time_end")
        Return True
    End Function

    ''' <summary>
    ''' 检查服务号ID,失败时 errmsg 为原因。
    ''' </summary>
    Public Function fwh_id_usercheck(ByVal fwh_id As String, ByRef errmsg As String) As Boolean
        If fwh_id = "" Then errmsg = "服务号ID为空" : Return False
        ' Uses the module's SOFTID, not a parameter; only the reply's success matters.
        Return Post("fwh_id_usercheck", SOFTID, errmsg, "fwh_id", fwh_id) IsNot Nothing
    End Function

    ''' <summary>
    ''' 软件打开(softopen)或升级(softup)时向服务器取更新地址。失败时返回 False,breakflag 为服务器的
    ''' 指示(breakfunction、endsoft),没有指示时不变。
    ''' </summary>
    Public Function Get_ocean_ftp_sql_http_info(ByVal opertype As String, ByRef breakflag As String) As Boolean
        Dim errmsg As String = ""
        ' With no software ID, no request is sent and breakflag is left as it is.
        If SOFTID = "" Then Return False
        Dim jdata = Post(opertype, SOFTID, errmsg)
        If jdata Is Nothing Then Return False
        ' A server instruction takes priority: the call fails and the update addresses are not
        ' touched.
        If Get_Str(jdata, "breakflag") <> "" Then
            breakflag = Get_Str(jdata, "breakflag")
            Return False
        End If
        ' An empty or missing value keeps the current address, so a partial reply changes only the
        ' fields it carries.
        If Get_Str(jdata, "ftppath") <> "" Then OCEAN_ftp_ftppath = Get_Str(jdata, "ftppath")
        If Get_Str(jdata, "http_url") <> "" Then OCEAN_http_url = Get_Str(jdata, "http_url")
        ' Runs even when neither address changed, so the version file address always matches the
        ' current path.
        Ftp_re_set()
        Return True
    End Function

    ''' <summary>
    ''' 更新地址读取或改变后,重算版本文件的地址。
    ''' </summary>
    Public Sub Ftp_re_set()
        ' Plain concatenation with no separator added, so any separator must already be part of
        ' one of the two values.
        OCEAN_ftp_listupdate = OCEAN_ftp_ftppath & OCEAN_ftp_VerInfoFileName
    End Sub

    ''' <summary>
    ''' 在线帐户里的支付宝帐号,取不到时不变。
    ''' </summary>
    Public Sub zfbzf_read_para(ByVal softid As String, ByRef zfbzh As String)
        Dim errmsg As String = ""
        If softid = "" Then Exit Sub
        Dim jdata = Post("zfbzf_read_para", softid, errmsg)
        ' A failed request and an empty value both leave zfbzh unchanged.
        If jdata IsNot Nothing AndAlso Get_Str(jdata, "zfbzh") <> "" Then zfbzh = Get_Str(jdata, "zfbzh")
    End Sub

    ''' <summary>
    ''' 在线帐户里的微信支付子商户号,取不到时不变。
    ''' </summary>
    Public Sub wxzf_read_para(ByVal softid As String, ByRef sub_mchid As String)
        Dim errmsg As String = ""
        If softid = "" Then Exit Sub
        Dim jdata = Post("wxzf_read_para", softid, errmsg)
        ' A failed request and an empty value both leave sub_mchid unchanged.
        If jdata IsNot Nothing AndAlso Get_Str(jdata, "sub_mchid") <> "" Then sub_mchid = Get_Str(jdata, "sub_mchid")
    End Sub

    ''' <summary>
    ''' 在线帐户的省市区信息,取不到时返回空串。
    ''' </summary>
    Public Function down_ssq_info(ByVal softid As String) As String
        Dim errmsg As String = ""
        If softid = "" Then Return ""
        Dim jdata = Post("down_ssq_info", softid, errmsg)
        If jdata Is Nothing Then Return ""
        ' A missing "ssq" key also gives "".
        Return Get_Str(jdata, "ssq")
    End Function

    ''' <summary>
    ''' 退出时通知服务器上传本机资料。
    ''' </summary>
    Public Sub Up_data(ByVal softid As String)
        Dim errmsg As String = ""
        If softid = "" Then Exit Sub
        ' The reply and errmsg are discarded; the call only informs the server.
        Post("up_data", softid, errmsg)
    End Sub

    ''' <summary>
    ''' 退出时通知服务器下发资料。
    ''' </summary>
    Public Sub down_data(ByVal softid As String)
        Dim errmsg As String = ""
        If softid = "" Then Exit Sub
        ' As with Up_data, the result is ignored.
        Post("down_data", softid, errmsg)
    End Sub

    ''' <summary>
    ''' 服务器的时间,取不到时为本机时间。
    ''' </summary>
    Public Function return_server_datetime() As DateTime
        Dim errmsg As String = ""
        If SOFTID <> "" Then
            Dim jdata = Post("server_datetime", SOFTID, errmsg)
            ' A reply whose "datetime" IsDate cannot parse falls through to the local time.
            If jdata IsNot Nothing AndAlso IsDate(Get_Str(jdata, "datetime")) Then Return CDate(Get_Str(jdata, "datetime"))
        End If
        ' Now is the local clock, used when SOFTID is empty or the server gives no usable time.
        Return Now
    End Function
End Module
