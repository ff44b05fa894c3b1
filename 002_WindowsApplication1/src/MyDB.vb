' Wraps one database backend behind a single object. OpenDb picks a provider from the type string,
' builds its connection string and stores a DBInterface instance in odb, and every other public
' method forwards to that instance. So OpenDb must succeed before any forwarding call, and a later
' OpenDb replaces the previous backend and closes it. Option Compare Text makes the Select Case
' matching case-insensitive, so "Access" or "EXCEL" select the same branches as "access" and
' "Excel".
Option Compare Text
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyRunTimes
Public Class MyDB
    Private sDbType As String
    Private sConnString As String
    ''' <summary>
    ''' Backend chosen by the last OpenDb; it is Nothing before that call and after the "Excel"
    ''' branch fails.
    ''' </summary>
    Private odb As DBInterface

    Public ReadOnly Property DbType() As String
        Get
            Return sDbType
        End Get
    End Property

    Public ReadOnly Property ConnString() As String
        Get
            Return sConnString
        End Get
    End Property

    ''' <summary>
    ''' Only builds the connection string and creates the backend object, and no connection is
    ''' tested here. It returns True for every branch except a failed "Excel" creation, so
    ''' connection problems surface only at later calls. A type string that matches no case leaves
    ''' odb and sConnString as they were, while sDbType still changes.
    ''' </summary>
    Public Function OpenDb(ByVal DBType As String, ByVal DBName As String, ByVal DBUser As String, ByVal DBPwd As String, ByVal DBServer As String) As Boolean
        sDbType = DBType
        ' 连接字符串

        Dim sData = DBName
        Dim sUid = DBUser
        Dim sPwd = DBPwd
        Dim sSvr = DBServer
        ' Kept so the previous backend can be closed once its replacement exists.
        Dim oldDb As DBInterface = odb
        ' 创建数据库操作实例
        Select Case sDbType
            Case "access"
                sConnString = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0}", sData)
                ' The password value is given its own trailing semicolon before it is appended.
                sConnString &= String.Format(";User ID=admin;Jet OLEDB:Database Password={0}", sPwd & ";")
                odb = New DBOleDB(sConnString, sDbType)
            Case "sqlserveroledb"
                sConnString = "Provider=SQLOLEDB;"
                sConnString &= "Data Source=" & sSvr & ";"
                sConnString &= "User ID=" & sUid & ";"
                sConnString &= "Initial Catalog=" & sData & ";"
                ' TimeOut_Connect goes into the Connect Timeout key, which the provider reads as
                ' seconds.
                sConnString &= "connect Timeout=" & TimeOut_Connect.ToString & ";"
                ' The password key is added only when a password was supplied.
                If sPwd <> "" Then
                    sConnString &= "password=" & sPwd
                End If
                odb = New DBOleDB(sConnString, sDbType)
            Case "sqlserver"

                sConnString = String.Format("Data Source={0};UID={1};PWD={2};Initial Catalog={3};connect Timeout=" & TimeOut_Connect.ToString & ";", sSvr, sUid, sPwd, sData)

                odb = New DBSqlServer(sConnString, sDbType)
            Case "SQLExpress", "mdf"
                ' Uses Windows authentication, so DBUser and DBPwd are ignored here; the file name
                ' is resolved under the |DataDirectory| folder.
                sConnString = String.Format("Server={0};AttachDbFilename=|DataDirectory|\{1};Integrated Security=SSPI;connect Timeout=" & TimeOut_Connect.ToString & ";", sSvr, sData)
                odb = New DBSqlServer(sConnString, sDbType)
            Case "Excel"
                ' Only this branch traps a constructor failure, because the provider may not be
                ' installed. The user is offered an install, odb is cleared and False is returned.
                Try
                    sConnString = String.Format("Provider=Microsoft.Ace.OleDb.12.0;Data Source='{0}';Extended Properties=Excel 12.0;", sData)
                    odb = New DBOleDB(sConnString, sDbType)
                Catch ex As System.Exception
                    odb = Nothing
                    If MessageBox.Show("不能打开excel文件,可能是您没有正确安装office，您现在要安装吗？" & vbCrLf & vbCrLf & "请在安装后再重新操作！", "安装", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Install_AccessDatabaseEngine()
                    End If

                    Return False

                End Try
        End Select
        ' ReferenceEquals skips the close when no branch replaced odb, so an unmatched type does
        ' not close the backend still in use.
        If Not IsNothing(oldDb) AndAlso Not Object.ReferenceEquals(oldDb, odb) Then
            oldDb.Close()
        End If
        ' 直接打开
        Return True

    End Function

    ''' <summary>
    ''' Transaction and query methods pass straight to odb; if called before a successful OpenDb,
    ''' they raise a NullReferenceException.
    ''' </summary>
    Public Sub BeginTransaction()
        odb.BeginTransaction()
    End Sub

    Public Sub Rollback()
        odb.Rollback()
    End Sub

    Public Sub Commit()
        odb.Commit()
    End Sub

    ''' <summary>
    ''' The overloads differ only in the ByRef output the backend fills: a reader, a DataSet or an
    ''' affected-row count. The last overload fills nothing.
    ''' </summary>
    Public Sub RunSql(ByVal sql As String, ByRef Reader As IDataReader)
        odb.RunSql(sql, Reader)
    End Sub

    Public Sub RunSql(ByVal sql As String, ByRef pds As DataSet)
        odb.RunSql(sql, pds)
    End Sub

    Public Sub RunSql(ByVal sql As String, ByRef RowNum As Integer)
        odb.RunSql(sql, RowNum)
    End Sub

    Public Sub RunSql(ByVal sql As String)
        odb.RunSql(sql)
    End Sub

    Public Function GetOneData(ByVal sql As String) As Object
        Return odb.GetOneData(sql)
    End Function

    ''' <summary>
    ''' Unlike the other forwarders, this one tolerates a missing backend, so it can be called
    ''' before OpenDb or after a failed one.
    ''' </summary>
    Public Sub Close()
        If Not IsNothing(odb) Then odb.Close()
    End Sub

    Public Function DB_Table_Check_exist(ByVal TabName As String) As Boolean
        Return odb.DB_Table_Check_exist(TabName)

    End Function
    Public Function DB_Table_add(ByVal TabName As String, ByVal Field_name() As String, ByVal Field_type() As String) As Boolean

        Return odb.DB_Table_add(TabName, Field_name, Field_type)
    End Function
    Public Function DB_Table_del(ByVal TabName As String) As Boolean
        Return odb.DB_Table_del(TabName)

    End Function
    ''' <summary>
    ''' Declared without a return type, so the backend's result comes back as Object; callers
    ''' compare it with False.
    ''' </summary>
    Public Function DB_Field_Check_exist(ByVal TabName As String, ByVal Field_name As String)
        Return odb.DB_Field_Check_exist(TabName, Field_name)

    End Function
    Public Function DB_field_add(ByVal TabName As String, ByVal Field_name As String, ByVal Field_type As String)
        Return odb.DB_field_add(TabName, Field_name, Field_type)

    End Function
    Public Function DB_field_del(ByVal TabName As String, ByVal Field_name As String)

        Return odb.DB_field_del(TabName, Field_name)

    End Function
    Public Function Get_Oledb(ByRef Cn As OleDb.OleDbConnection) As Boolean

        Return odb.Get_Oledb(Cn)

    End Function

    Public Function DB_Ret_ALL_TableName(ByRef TAbleName() As String) As Boolean
        Return odb.DB_Ret_ALL_TableName(TAbleName)

    End Function


    ''' <summary>
    ''' Sample routine against a local .mdb file. It creates a ten-column test table when the table
    ''' is missing, and otherwise drops and re-adds one column.
    ''' </summary>
    Private Sub Button5_Click()
        Dim DB As New MyDB
        DB.OpenDb("access", "D:\soft_code\样例商店收银系统\样例商店收银系统\bin\Debug\bksys.mdb", DBUser:="admin", DBPwd:=Mdb_Pass, DBServer:="")

        Dim tabName As String = "testtable2"

        If DB.DB_Table_Check_exist(tabName) = False Then
            MessageBox.Show(" no table")

            ' The arrays are filled from index 1; each ReDim Preserve grows them by one slot while
            ' keeping the earlier entries.
            Dim Field_name() As String
            Dim Field_type() As String
            Dim YY As Integer
            YY = 0
            '------------
            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "文本_default"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "nvarchar(255) NULL default sss"
            '--------------

            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "文本"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "nvarchar(255) NULL"

            '--------------
            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "小数点_default"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "numeric(20,6) default 44"
            '--------------

            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "小数点"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "numeric(20,6) "
            '--------------

            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "备注_default"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "ntext NULL default sss"
            ' --------------

            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "备注"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "ntext null"
            ' -------------
            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "日期时间_default"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "datetime  default '2012-11-19'"
            ' --------------

            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "日期时间"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "datetime "
            ' --------------
            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "整数_default"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "int default 0"
            ' --------------

            YY = YY + 1
            ReDim Preserve Field_name(YY)
            Field_name(YY) = "整数"
            ReDim Preserve Field_type(YY)
            Field_type(YY) = "int "
            ' --------------

            Field_name(0) = YY.ToString
            DB.DB_Table_add(tabName, Field_name, Field_type)   '----add table
            MessageBox.Show(" table creat ok !")

        Else
            MessageBox.Show(" have table")
            Dim field As String
            field = "备注_default"
            If DB.DB_Field_Check_exist(tabName, field) = False Then
                MessageBox.Show(field + " no exist !")
            Else
                ' Deleting and re-adding the column replaces its type and default with a text
                ' column.
                DB.DB_field_del(tabName, field)
                MessageBox.Show(field + " del ok!")
                DB.DB_field_add(tabName, field, "text null default deftext")
                MessageBox.Show(field + " add ok!")

            End If

        End If


    End Sub


End Class
