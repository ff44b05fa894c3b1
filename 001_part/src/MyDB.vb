' Front object through which the program reaches its database: OpenDb builds a connection string
' from the chosen type and keeps a DBOleDB or DBSqlServer behind the DBInterface field odb. Every
' other member forwards to that object, so OpenDb must succeed before any of them is called, or
' odb is Nothing. Opening again replaces the backend and closes the previous one.
Imports System.Data

Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class MyDB

    Private sDbType As String

    Private sConnString As String

    ''' <summary>
    ''' Nothing until OpenDb matches a known type; all forwarding members assume it is set.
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
    ''' Returns True in every case that does not throw; a failed open propagates from the backend
    ''' constructor and leaves the old backend in place.
    ''' </summary>
    Public Function OpenDb(ByVal DBType As String, ByVal DBName As String, ByVal DBUser As String, ByVal DBPwd As String, ByVal DBServer As String) As Boolean

        sDbType = DBType
        Dim sDBName As String = DBName
        Dim Server As String
        Dim Username As String = DBUser
        Dim Userpwd As String = DBPwd
        Server = DBServer

        Dim oldDb As DBInterface = odb
        ' Matching is exact and case-sensitive; an unknown type changes only DbType, keeping the
        ' old backend and connection string.
        Select Case sDbType
            Case "access"
                sConnString = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0}", sDBName)
                ' The password is passed with its own trailing semicolon, so a password "p" yields
                ' "Password=p;".
                sConnString = sConnString & String.Format(";User ID=admin;Jet OLEDB:Database Password={0}", Userpwd + ";")
                odb = New DBOleDB(sConnString)

            Case "sqlserveroledb"

                sConnString = "Provider=SQLOLEDB;"
                sConnString = sConnString & "Data Source=" & Server & ";"
                sConnString = sConnString & "User ID=" & Username & ";"
                sConnString = sConnString & "Initial Catalog=" & sDBName & ";"
                sConnString = sConnString & "connect Timeout=20;"
                ' The password key is added only when a password is given.
                If Userpwd <> "" Then

                    sConnString = sConnString & "password=" & Userpwd

                End If


                odb = New DBOleDB(sConnString)
            Case "sqlserver"
                sConnString = String.Format("Data Source={0};UID={1};PWD={2};Initial Catalog={3};connect Timeout=20;", Server, Username, Userpwd, sDBName)
                odb = New DBSqlServer(sConnString)

            Case "SQLExpress", "mdf"
                ' Attaches a database file from the application's data directory, using Windows
                ' authentication instead of a user and password.
                sConnString = String.Format("Server={0};AttachDbFilename=|DataDirectory|\{1};Integrated Security=SSPI;connect Timeout=20;", Server, sDBName)
                odb = New DBSqlServer(sConnString)

        End Select
        ' The old backend is closed only after the new one has opened, so a failed switch never
        ' leaves both closed.
        If Not IsNothing(oldDb) AndAlso Not Object.ReferenceEquals(oldDb, odb) Then
            oldDb.Close()
        End If
        Return True


    End Function

    Public Sub BeginTransaction()
        odb.BeginTransaction()
    End Sub

    Public Sub Rollback()
        odb.Rollback()
    End Sub

    Public Sub Commit()
        odb.Commit()
    End Sub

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

    Public Sub Close()
        ' Safe to call before OpenDb; with no backend there is nothing to close.
        If IsNothing(odb) Then
            Exit Sub
        End If
        odb.Close()

    End Sub

    '数据库功能函数
    Public Function DB_Table_Check_exist(ByVal TabName As String) As Boolean
        ' The backend returns True or False boxed in Object, which converts directly to Boolean
        ' here.
        Return odb.DB_Table_Check_exist(TabName)
    End Function

    Public Function DB_Table_add(ByVal TabName As String, ByVal Field_name As String(), ByVal Field_type As String()) As Boolean
        Return odb.DB_Table_add(TabName, Field_name, Field_type)
    End Function

    Public Function DB_Table_del(ByVal TabName As String) As Boolean
        Return odb.DB_Table_del(TabName)
    End Function

    ''' <summary>
    ''' Without an As clause these three return Object holding the backend's True or False.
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

    ''' <summary>
    ''' Only the OLE DB backend fills Cn; after a SQL Server open it comes back as passed in.
    ''' </summary>
    Public Function Get_Oledb(ByRef Cn As OleDb.OleDbConnection) As Boolean
        Return odb.Get_Oledb(Cn)
    End Function

    Public Function DB_Ret_ALL_TableName(ByRef TAbleName As String()) As Boolean
        Return odb.DB_Ret_ALL_TableName(TAbleName)
    End Function

End Class
