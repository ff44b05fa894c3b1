Option Compare Text
Imports System.Net
Imports System.IO
Imports System.Data.OleDb

Namespace IPExchage
''' <summary>
''' Up_ip is the only public routine here; it reads the two public fields, which are set elsewhere,
''' and uses the private connection values to reach the central SQL Server that holds iptable.
''' </summary>
Module mdl_url
    ''' <summary>
    ''' Zero turns the exchange off. A value of 1 uploads this client's public IP and local SQL
    ''' settings. Any other nonzero value downloads the newest row for the usercode into local
    ''' settings.
    ''' </summary>
    Public LOC_Int_IP_State As Long ''通讯方向 1表示上传客户端SQLserver的IP地址至主机
    Public LOC_Str_IP_usercode As String ''IP交换的识别码
    Private SqlDBname As String = "YOUR_DB_NAME"
    Private SqlUsername As String = "YOUR_DB_USER"
    Private SqlPassword As String = "YOUR_DB_PASSWORD"
    Private ServerName As String = "sqlhost.example" ''SQL的服务器名

    ''' <summary>
    ''' Returns False when the exchange is off, the usercode is empty, the local database is Access,
    ''' the connection test or open fails, or no usable row exists. Returns True after a completed
    ''' upload or download.
    ''' </summary>
    Public Function Up_ip()
        Dim Db As New MyDB
        Dim dr As OleDbDataReader = Nothing
        ''首先判断通讯方向
        If LOC_Int_IP_State = 0 Then Return False
        If LOC_Str_IP_usercode = "" Then Return False
        ''首先判断本地数据库类型，若为access则直接返回
        If LOC_Str_DbType.ToUpper = "access".ToUpper Then Return False
        ' The Finally block closes the reader and the database on every exit, including the early
        ' Returns inside this Try.
        Try

            ''首先测试链接远程SQlserver是否通
            If Not Test_Link_SQL() Then Return False
            ''连接主机前先关闭已打开的数据库
            If Not Db.OpenDb("sqlserveroledb", SqlDBname, SqlUsername, SqlPassword, ServerName) Then Return False
            ''读取客户端的SQlserver所在外网的ip地址和sqlserver名称
            Dim strLocal_ServerName As String = ""
            ' Upload path. The public address is written as servername, so other clients connect
            ' to this machine by IP.
            If LOC_Int_IP_State = 1 Then
                strLocal_ServerName = ""
                ''读取ip地址  采用两种方式获取 
                strLocal_ServerName = GetLocalhostIP_1()
                If strLocal_ServerName = "" Then strLocal_ServerName = GetLocalhostIP_2()
                If strLocal_ServerName = "" Then Return ""
                ''向远程主机数据库写入ip和sqlserver名称
                Db.RunSql("update iptable set servername='" & SqlText(strLocal_ServerName) & "',sqldbname='" & SqlText(LOC_Str_SQLDBname) & "',sqlusername='" & SqlText(LOC_Str_SQLUsername) & "',sqlpassword='" & SqlText(LOC_Str_SQLPassword) & "',uprqsj='" & Now.ToString(OC_format_DateTime) & "',memo='' where usercode='" & SqlText(LOC_Str_IP_usercode) & "'")
            Else

                ''读取远程主机ip
                Db.RunSql("select top 1 * from iptable where usercode='" & SqlText(LOC_Str_IP_usercode) & "' order by uprqsj desc", dr)
                ' dr is filled by RunSql. Sorting by uprqsj descending makes the most recent
                ' upload for this usercode the one that is read.
                If Not dr.HasRows Then Return False
                dr.Read()
                Dim strSqlDbname As String = dr("sqldbname").ToString
                Dim strSqlUsername As String = dr("sqlusername").ToString
                Dim strSqlPassword As String = dr("sqlpassword").ToString
                strLocal_ServerName = dr("servername").ToString
                ''将ip的数据更新本地的gsxx表
                If strLocal_ServerName = "" Or strSqlDbname = "" Or strSqlUsername = "" Then Return False
                ' Server name, database name and username were checked non-empty above, but the
                ' password may be empty. The four settings are written before read_gsxx so that
                ' the reload picks up the new values.
                write_gsxx_simp_para("SQLServerName", strLocal_ServerName)
                write_gsxx_simp_para("SQLDBname", strSqlDbname)
                write_gsxx_simp_para("SQLPassword", strSqlPassword)
                write_gsxx_simp_para("SQLUsername", strSqlUsername)
                read_gsxx()
            End If
            Return True

        Catch ex As Exception
            MessageBox.Show("与主机交换IP地址失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            ' On the upload path dr is never assigned, so it stays Nothing.
            If Not IsNothing(dr) Then dr.Close()
            Db.Close()
            Db = Nothing
        End Try
    End Function
    ''' <summary>
    ''' 转义SQL字符串中的单引号
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        ' Nothing becomes an empty string. Doubling quotes keeps a value such as O'Neil inside its
        ' SQL literal as O''Neil.
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    ''测试连接20150531 add
    Private Function Test_Link_SQL() As Boolean
        ''连接测试
        Dim Class_connecttest As New OffLineSale.Class_ConnectTest
        Try
            ' Any exception from the test is shown to the user and turned into False rather than
            ' propagated.
            Test_Link_SQL = Class_connecttest.ConnectTest("sqlserveroledb", SqlDBname, SqlUsername, SqlPassword, ServerName, 2)
        Catch ex As Exception
            MessageBox.Show("检测连接服务器失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            Class_connecttest = Nothing
        End Try
    End Function
    ''' <summary>
    ''' 获取本机ip地址
    ''' </summary>
    ''' <returns>返回ip地址 </returns>
    ''' <remarks></remarks>
    Private Function GetLocalhostIP_1() As String
        Dim localIPAddress As String
        Try
            Dim uri As New Uri("http://ip.chinaz.com/getip.aspx")
            Dim request As HttpWebRequest = HttpWebRequest.Create(uri)
            request.Method = "get"
            Using response As HttpWebResponse = request.GetResponse()
            Dim mystream As Stream
            Dim readstream As StreamReader
            mystream = response.GetResponseStream()
            readstream = New StreamReader(mystream)
            Dim strIP = readstream.ReadToEnd()
            readstream.Close()
            Dim i = strIP.IndexOf("'")
            If i <= 1 Then Return ""
            Dim y = strIP.IndexOf("'", i + 1)
            If y <= 1 Then Return ""
            localIPAddress = strIP.Substring(i + 1, y - i - 1)
            Return localIPAddress
            End Using
        Catch ex As Exception
            localIPAddress = ""
            Return localIPAddress
        End Try

    End Function
    Private Function GetLocalhostIP_2() As String
        Dim localIPAddress As String
        Try
            Dim uri As New Uri("http://ip.xpcha.com/")
            Dim request As HttpWebRequest = HttpWebRequest.Create(uri)
            request.Method = "get"
            Using response As HttpWebResponse = request.GetResponse()
            Dim mystream As Stream
            Dim readstream As StreamReader
            mystream = response.GetResponseStream()
            readstream = New StreamReader(mystream)
            Dim strIP = readstream.ReadToEnd()
            readstream.Close()
            ' Finds the marker phrase, then returns the text between the next '>' and the '<'
            ' after it, which is the tag content holding the address.
            Dim i = strIP.IndexOf("您的IP地址是")
            If i <= 1 Then Return ""
            i = strIP.IndexOf(">", i + 1)
            Dim y = strIP.IndexOf("<", i + 1)
            If y <= 1 Then Return ""
            localIPAddress = strIP.Substring(i + 1, y - i - 1)
            Return localIPAddress
            End Using
        Catch ex As Exception
            localIPAddress = ""
            Return localIPAddress
        End Try

    End Function
End Module
End Namespace
