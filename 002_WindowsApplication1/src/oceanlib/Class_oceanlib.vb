' Looks up and saves book records through an HTTP endpoint, and guesses a book category from its
' title. The lookups post a barcode together with MyLiv.living.DOG_Serieal_NO and
' Class_ocean.SOFTID to ASHX.mdl_ashx.LOA_Str_splib. They read a JSON reply carrying retval,
' errmsg, retrecnum and datalist, and copy each datalist item, parsed as _spinfo, into the shared
' table Dt. The save methods build an _spinfo from a Class_SP._SP, post it with opertype
' api_libsave, and succeed only on retval "0". The _old methods send a JSON text body through
' WebClient, the others a form-encoded string through HttpWebRequest, and get_sp_lb touches no
' shared state.
Option Compare Text
Option Explicit On
Imports NPOI.OpenXmlFormats.Dml
Imports System.Net
Imports System.Text

Namespace oceanlib
''' <summary>
''' Each instance owns one result table, so a caller that wants an empty result list needs a new
''' instance.
''' </summary>
Public Class Class_oceanlib
    '书类文档
    Private Dt As New DataTable


    ''' <summary>
    ''' The lookup loops write to these columns by name. 序号 and 单价 are typed Integer and Decimal,
    ''' while the values arriving for them are strings, so they are converted when assigned.
    ''' </summary>
    Sub New()
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("条形码", GetType(String))
        Dt.Columns.Add("品名", GetType(String))
        Dt.Columns.Add("单价", GetType(Decimal))
        Dt.Columns.Add("类别", GetType(String))
        Dt.Columns.Add("出版日期", GetType(String))
        Dt.Columns.Add("著作", GetType(String))
        Dt.Columns.Add("出版社", GetType(String))
        Dt.Columns.Add("页数", GetType(String))
        Dt.Columns.Add("简介", GetType(String))
    End Sub
    ''' <summary>
    ''' Returns Dt filled from the reply, or Nothing when the server answers retval "1" or "2",
    ''' reports no records, or any step throws. Only retval "2" leaves a message in ret_errmsg; in
    ''' every other case it ends as "".
    ''' </summary>
    Public Function get_bk_old(txm As String, ByRef ret_errmsg As String) As DataTable
        Dim retval As String = Nothing
        ret_errmsg = ""
        Try
            Dim welcomeBook As Newtonsoft.Json.Linq.JObject = New Newtonsoft.Json.Linq.JObject()
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("opertype", "api_libget_list"))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("dogser", MyLiv.living.DOG_Serieal_NO))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("libuid", Class_ocean.SOFTID))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("softtype", "bk"))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("txm", txm))

            ' The body is the JSON text itself, sent under the form-encoded Content-Type header
            ' set below.
            Dim PostData As String = welcomeBook.ToString
            Dim webclient As WebClient = New WebClient()
            webclient.Headers.Add("Content-Type", "application/x-www-form-urlencoded; charset=UTF-8")
            webclient.Headers.Add("Accept", "application/json")
            Dim postdatas = Encoding.GetEncoding("UTF-8").GetBytes(PostData)
            Dim Bytes = webclient.UploadData(ASHX.mdl_ashx.LOA_Str_splib, "POST", postdatas)
            Dim resphtml = Encoding.UTF8.GetString(Bytes)
            ' A reply that is not a JSON object makes the parse or the CType fail. A missing
            ' retval or errmsg key yields Nothing, whose ToString throws, and both end in the
            ' Catch that returns Nothing.
            Dim jdata As Newtonsoft.Json.Linq.JObject = CType(Newtonsoft.Json.JsonConvert.DeserializeObject(resphtml), Newtonsoft.Json.Linq.JObject)
            retval = jdata.Item("retval").ToString
            Dim errmsg As String = jdata.Item("errmsg").ToString
            Dim retrecnum As Integer
            ' Non-numeric retrecnum text leaves retrecnum at 0, so unless retval is "1" or "2" the
            ' method returns Nothing below.
            If IsNumeric(jdata.Item("retrecnum").ToString) Then
                retrecnum = CInt(jdata.Item("retrecnum").ToString)
            End If
            ' The tests run in order, so retval "1" with retrecnum 5 still returns Nothing. Any
            ' retval other than "1" or "2" falls through to the count test and, with a positive
            ' count, to reading datalist.
            If retval = "1" Then
                Return Nothing
            ElseIf retval = "2" Then
                ret_errmsg = errmsg
                Return Nothing
            ElseIf retrecnum <= 0 Then
                Return Nothing
            End If
            ' Items are bound to _spinfo by field name, and any field an item lacks stays Nothing.
            Dim spList As List(Of _spinfo) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of _spinfo))(jdata.Item("datalist").ToString)
            Dim sj_count As Integer = spList.Count
            For i = 0 To sj_count - 1
                Dim dr As DataRow = Dt.NewRow
                ' no is text, so CInt converts it. A value such as "abc" throws, and the rows
                ' added in earlier iterations stay in Dt even though the call returns Nothing.
                dr("序号") = CInt(spList(i).no)
                dr("条形码") = spList(i).txm
                dr("品名") = spList(i).mc
                ' The price string goes into the Decimal column, which converts it on assignment.
                ' Text that does not convert throws and ends the call the same way as above.
                dr("单价") = spList(i).dj
                dr("类别") = spList(i).lb
                dr("出版日期") = spList(i).bk_cbrq
                dr("著作") = spList(i).bk_zz
                dr("出版社") = spList(i).bk_cbs
                dr("页数") = spList(i).bk_ys
                dr("简介") = spList(i).spjj
                Dt.Rows.Add(dr)
            Next
            Return Dt
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Applies the same reply rules as get_bk_old, but sends the fields as a form-encoded string
    ''' through HttpWebRequest and writes the raw reply to the debug output.
    ''' </summary>
    Public Function get_bk(txm As String, ByRef ret_errmsg As String) As DataTable
        Dim retval As String = Nothing
        ret_errmsg = ""
        Try
            Dim libdir As String = ""
            libdir = Class_ocean.SOFTID
            Dim postdata As String
            postdata = ""
            postdata = "opertype=" + "api_libget_list"
            postdata = postdata + "&dogser=" + MyLiv.living.DOG_Serieal_NO
            postdata = postdata + "&libuid=" + libdir
            postdata = postdata + "&softtype=" + "bk"
            postdata = postdata + "&txm=" + txm
            Dim objHttpRequest As System.Net.HttpWebRequest = CType(System.Net.HttpWebRequest.Create(ASHX.mdl_ashx.LOA_Str_splib), System.Net.HttpWebRequest)
            objHttpRequest.Method = "POST"
            objHttpRequest.ContentType = "application/x-www-form-urlencoded"
            Dim encoding As New System.Text.UTF8Encoding
            Dim data As Byte() = encoding.GetBytes(postdata)
            ' ContentLength must be the UTF-8 byte count, not the character count. A 13-digit
            ' barcode adds 13 bytes, but each Chinese character in the body takes 3, and writing a
            ' different number of bytes than announced makes the request fail.
            objHttpRequest.ContentLength = data.Length
            Dim requestStream As IO.Stream = objHttpRequest.GetRequestStream()
            requestStream.Write(data, 0, data.Length)
            requestStream.Close()
            ' GetResponse throws WebException for HTTP error statuses, which the Catch turns into
            ' Nothing just like a refusal from the server.
            Dim objHttpResponse As System.Net.HttpWebResponse = CType(objHttpRequest.GetResponse(), System.Net.HttpWebResponse)
            Dim sReader As System.IO.StreamReader = New System.IO.StreamReader(objHttpResponse.GetResponseStream, System.Text.Encoding.UTF8)
            Dim resphtml As String = sReader.ReadToEnd()
            sReader.Close()
            objHttpResponse.Close()
            ' Debug calls are dropped from builds compiled without the DEBUG constant, so this
            ' output appears only in debug builds.
            Debug.Print(resphtml)
            Dim jdata As Newtonsoft.Json.Linq.JObject = CType(Newtonsoft.Json.JsonConvert.DeserializeObject(resphtml), Newtonsoft.Json.Linq.JObject)
            retval = jdata.Item("retval").ToString
            Dim errmsg As String = jdata.Item("errmsg").ToString
            Dim retrecnum As Integer
            If IsNumeric(jdata.Item("retrecnum").ToString) Then
                retrecnum = CInt(jdata.Item("retrecnum").ToString)
            End If
            If retval = "1" Then
                Return Nothing
            ElseIf retval = "2" Then
                ret_errmsg = errmsg
                Return Nothing
            ElseIf retrecnum <= 0 Then
                Return Nothing
            End If
            Dim spList As List(Of _spinfo) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of _spinfo))(jdata.Item("datalist").ToString)
            Dim sj_count As Integer = spList.Count
            For i = 0 To sj_count - 1
                Dim dr As DataRow = Dt.NewRow
                dr("序号") = CInt(spList(i).no)
                dr("条形码") = spList(i).txm
                dr("品名") = spList(i).mc
                dr("单价") = spList(i).dj
                dr("类别") = spList(i).lb
                dr("出版日期") = spList(i).bk_cbrq
                dr("著作") = spList(i).bk_zz
                dr("出版社") = spList(i).bk_cbs
                dr("页数") = spList(i).bk_ys
                dr("简介") = spList(i).spjj
                Dt.Rows.Add(dr)
            Next
            Return Dt
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the reply's retval is "0". Any other code, an unreadable reply or any
    ''' exception gives False, so the caller cannot tell a rejected record from a network failure.
    ''' </summary>
    Public Function add_bk_old(SPxx As Class_SP._SP) As Boolean
        Try


            Dim sj As New _spinfo
            ' id and no are fixed here but never added to the request; only the properties added
            ' to welcomeBook reach the server.
            sj.id = 0
            sj.no = 1
            sj.txm = SPxx.Txm
            sj.mc = SPxx.Spmc
            sj.lb = SPxx.Lb
            sj.dw = SPxx.Dw
            sj.dj = SPxx.Dj.ToString
            sj.spjj = SPxx.Spjj
            ' Keeps the first 120 characters, so a 150-character summary loses its last 30. A
            ' Nothing Spjj throws at the Length check and the method returns False.
            If sj.spjj.Length > 120 Then
                sj.spjj = sj.spjj.Substring(0, 120)
            End If
            sj.bk_cbs = SPxx.Cbs
            sj.bk_zz = SPxx.ZZ
            sj.bk_ys = SPxx.Ys
            sj.bk_cbrq = SPxx.Bc
            '图书的这4项不用，需要在上传时传入三个空值，不然会报错，谁知道有啥用
            sj.cs_ggxh = ""
            sj.cs_cd = ""
            sj.cs_pp = ""
            Dim welcomeBook As Newtonsoft.Json.Linq.JObject = New Newtonsoft.Json.Linq.JObject()
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("opertype", "api_libsave"))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("dogser", MyLiv.living.DOG_Serieal_NO))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("libuid", Class_ocean.SOFTID))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("softtype", "bk"))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("txm", sj.txm))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("mc", sj.mc))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("lb", sj.lb))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("dw", sj.dw))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("dj", sj.dj))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("spjj", sj.spjj))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("bk_cbs", sj.bk_cbs))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("bk_zz", sj.bk_zz))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("bk_ys", sj.bk_ys))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("bk_cbrq", sj.bk_cbrq))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("cs_ggxh", sj.cs_ggxh))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("cs_cd", sj.cs_cd))
            welcomeBook.Add(New Newtonsoft.Json.Linq.JProperty("cs_pp", sj.cs_pp))
            Dim PostData As String = welcomeBook.ToString
            Dim webclient As WebClient = New WebClient()
            webclient.Headers.Add("Content-Type", "application/x-www-form-urlencoded; charset=UTF-8")
            webclient.Headers.Add("Accept", "application/json")
            Dim postdatas = Encoding.GetEncoding("UTF-8").GetBytes(PostData)
            Dim Bytes = webclient.UploadData(ASHX.mdl_ashx.LOA_Str_splib, "POST", postdatas)
            Dim resphtml = Encoding.UTF8.GetString(Bytes)
            Dim jdata As Newtonsoft.Json.Linq.JObject = CType(Newtonsoft.Json.JsonConvert.DeserializeObject(resphtml), Newtonsoft.Json.Linq.JObject)
            Dim retval As String = jdata.Item("retval").ToString
            If retval = "0" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Builds the same record as add_bk_old and applies the same retval "0" check, but posts a
    ''' form-encoded string. Every field value passes through WebUtility.UrlEncode, so characters
    ''' such as &amp;, = or spaces cannot split or alter fields, while the dogser and libuid values
    ''' are appended unchanged.
    ''' </summary>
    Public Function add_bk(SPxx As Class_SP._SP) As Boolean
        Try
            Dim sj As New _spinfo
            sj.id = 0
            sj.no = 1
            sj.txm = SPxx.Txm
            sj.mc = SPxx.Spmc
            sj.lb = SPxx.Lb
            sj.dw = SPxx.Dw
            sj.dj = SPxx.Dj.ToString
            sj.spjj = SPxx.Spjj
            If sj.spjj.Length > 120 Then
                sj.spjj = sj.spjj.Substring(0, 120)
            End If
            sj.bk_cbs = SPxx.Cbs
            sj.bk_zz = SPxx.ZZ
            sj.bk_ys = SPxx.Ys
            sj.bk_cbrq = SPxx.Bc
            '图书的这4项不用，需要在上传时传入三个空值，不然会报错，谁知道有啥用
            sj.cs_ggxh = ""
            sj.cs_cd = ""
            sj.cs_pp = ""
            Dim postdata As String
            postdata = ""
            postdata = "opertype=" + "api_libsave"
            postdata = postdata + "&dogser=" + MyLiv.living.DOG_Serieal_NO
            postdata = postdata + "&libuid=" + Class_ocean.SOFTID
            postdata = postdata + "&softtype=" + "bk"
            postdata = postdata + "&txm=" + WebUtility.UrlEncode(sj.txm)
            ' A title "A&B" is sent as "A%26B", which decodes back to "A&B" instead of starting a
            ' new field named B.
            postdata = postdata + "&mc=" + WebUtility.UrlEncode(sj.mc)
            postdata = postdata + "&lb=" + WebUtility.UrlEncode(sj.lb)
            postdata = postdata + "&dw=" + WebUtility.UrlEncode(sj.dw)
            postdata = postdata + "&dj=" + WebUtility.UrlEncode(sj.dj)
            postdata = postdata + "&spjj=" + WebUtility.UrlEncode(sj.spjj)
            postdata = postdata + "&bk_cbs=" + WebUtility.UrlEncode(sj.bk_cbs)
            postdata = postdata + "&bk_zz=" + WebUtility.UrlEncode(sj.bk_zz)
            postdata = postdata + "&bk_ys=" + WebUtility.UrlEncode(sj.bk_ys)
            postdata = postdata + "&bk_cbrq=" + WebUtility.UrlEncode(sj.bk_cbrq)
            postdata = postdata + "&cs_ggxh=" + WebUtility.UrlEncode(sj.cs_ggxh)
            postdata = postdata + "&cs_cd=" + WebUtility.UrlEncode(sj.cs_cd)
            postdata = postdata + "&cs_pp=" + WebUtility.UrlEncode(sj.cs_pp)

            Dim objHttpRequest As System.Net.HttpWebRequest = CType(System.Net.HttpWebRequest.Create(ASHX.mdl_ashx.LOA_Str_splib), System.Net.HttpWebRequest)
            objHttpRequest.Method = "POST"
            objHttpRequest.ContentType = "application/x-www-form-urlencoded"
            Dim encoding As New System.Text.UTF8Encoding
            Dim data As Byte() = encoding.GetBytes(postdata)
            ' As in get_bk, this is the UTF-8 byte length, which grows with every encoded Chinese
            ' character because UrlEncode turns each of its 3 bytes into a %XX triple.
            objHttpRequest.ContentLength = data.Length
            Dim requestStream As IO.Stream = objHttpRequest.GetRequestStream()
            requestStream.Write(data, 0, data.Length)
            requestStream.Close()
            Dim objHttpResponse As System.Net.HttpWebResponse = CType(objHttpRequest.GetResponse(), System.Net.HttpWebResponse)
            Dim sReader As System.IO.StreamReader = New System.IO.StreamReader(objHttpResponse.GetResponseStream, System.Text.Encoding.UTF8)
            Dim resphtml As String = sReader.ReadToEnd
            sReader.Close()
            objHttpResponse.Close()
            Debug.Print(resphtml)
            Dim jdata As Newtonsoft.Json.Linq.JObject = CType(Newtonsoft.Json.JsonConvert.DeserializeObject(resphtml), Newtonsoft.Json.Linq.JObject)
            Dim retval As String = jdata.Item("retval").ToString
            ' Here "0" means saved, while the lookups treat "1" and "2" as their failure codes.
            If retval = "0" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Picks a category for a title by testing keyword groups in order and returning the first
    ''' group that matches, or "" when none does. A Nothing title throws, since there is no Try, and
    ''' Or evaluates every IndexOf in a group rather than stopping at the first hit.
    ''' </summary>
    Public Function get_sp_lb(mc As String) As String
        ' Order settles overlaps. "马克思主义理论" returns 思想、理论 here before the politics group's 理论 is
        ' reached, and "政治经济学" returns 政治、法律 because that group comes before 经济.
        If mc.IndexOf("马克思") > -1 Or mc.IndexOf("列宁") > -1 Or mc.IndexOf("毛泽东") > -1 Or mc.IndexOf("邓小平") > -1 Then
            Return "思想、理论"
        ElseIf mc.IndexOf("哲学") > -1 Or mc.IndexOf("宗教") > -1 Or mc.IndexOf("美学") > -1 Or mc.IndexOf("逻辑") > -1 Or mc.IndexOf("伦理") > -1 Or mc.IndexOf("道德") > -1 Or mc.IndexOf("全集") > -1 Then
            Return "哲学、宗教"
        ElseIf mc.IndexOf("社会科学") > -1 Then
            Return "社会科学"
        ElseIf mc.IndexOf("政治") > -1 Or mc.IndexOf("法律") > -1 Or mc.IndexOf("理论") > -1 Or mc.IndexOf("共产主义") > -1 Or mc.IndexOf("共产党") > -1 Or mc.IndexOf("外交") > -1 Or mc.IndexOf("国际关系") > -1 Then
            Return "政治、法律"
        ElseIf mc.IndexOf("军事") > -1 Or mc.IndexOf("战术") > -1 Or mc.IndexOf("战役") > -1 Or mc.IndexOf("兵种") > -1 Or mc.IndexOf("海军") > -1 Or mc.IndexOf("陆军") > -1 Or mc.IndexOf("空军") > -1 Or mc.IndexOf("导弹") > -1 Or mc.IndexOf("兵器") > -1 Then
            Return "军事"
        ElseIf mc.IndexOf("经济") > -1 Or mc.IndexOf("财政") > -1 Or mc.IndexOf("金融") > -1 Or mc.IndexOf("贸易") > -1 Or mc.IndexOf("交通运输") > -1 Or mc.IndexOf("计划与管理") > -1 Or mc.IndexOf("会计") > -1 Or mc.IndexOf("审计") > -1 Or mc.IndexOf("国际贸易") > -1 Or mc.IndexOf("对外贸易") > -1 Then
            Return "经济"
        ElseIf mc.IndexOf("文化") > -1 Or mc.IndexOf("科学") > -1 Or mc.IndexOf("教育") > -1 Or mc.IndexOf("体育") > -1 Or mc.IndexOf("教师") > -1 Or mc.IndexOf("学生") > -1 Or mc.IndexOf("学校") > -1 Or mc.IndexOf("职业技术") > -1 Then
            Return "文化、科学、教育、体育"
        ElseIf mc.IndexOf("文学") > -1 Or mc.IndexOf("文艺") > -1 Or mc.IndexOf("美学") > -1 Or mc.IndexOf("作品集") > -1 Or mc.IndexOf("诗歌") > -1 Or mc.IndexOf("韵文") > -1 Or mc.IndexOf("小说") > -1 Or mc.IndexOf("曲艺") > -1 Or mc.IndexOf("散文") > -1 Then
            Return "文学"
        ElseIf mc.IndexOf("书法") > -1 Or mc.IndexOf("篆刻") > -1 Or mc.IndexOf("摄影") > -1 Or mc.IndexOf("雕塑") > -1 Or mc.IndexOf("艺术") > -1 Or mc.IndexOf("音乐") > -1 Or mc.IndexOf("美术") > -1 Or mc.IndexOf("绘画") > -1 Then
            Return "艺术"
        ElseIf mc.IndexOf("计算机") > -1 Or mc.IndexOf("编程") > -1 Or mc.IndexOf("软件") > -1 Or mc.IndexOf("程序语言") > -1 Or mc.IndexOf("操作系统") > -1 Or mc.IndexOf("photoshop") > -1 Or mc.IndexOf("C++") > -1 Or mc.IndexOf(".net") > -1 Then
            Return "计算机"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Shape of one datalist item and of one saved record. Every field is a string, including no
    ''' and dj, which the lookups convert when writing them to the Integer and Decimal columns.
    ''' </summary>
    Public Structure _spinfo
        Dim no As String '序号
        Dim id As String
        Dim txm As String
        Dim mc As String
        Dim lb As String
        Dim dw As String
        Dim dj As String
        Dim spjj As String
        Dim bk_cbs As String '出版社
        Dim bk_zz As String  '主作
        Dim bk_ys As String '页数
        Dim bk_cbrq As String '出版日期
        Dim cs_ggxh As String
        Dim cs_cd As String
        Dim cs_pp As String

    End Structure
End Class
End Namespace
