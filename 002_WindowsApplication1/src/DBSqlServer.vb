Option Compare Text
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports WindowsApplication1.MyVal

''' <summary>
''' SQL Server implementation of DBInterface over SqlClient, with the same contract as DBOleDB.
''' </summary>
Public Class DBSqlServer
    Implements DBInterface
    ''' <summary>
    ''' The single connection, opened by the constructor and shared by every command, reader and
    ''' transaction in the class; once Close sets it to Nothing, Open can no longer reopen it.
    ''' </summary>
    Private _DBConn As SqlConnection
    ''' <summary>
    ''' Each call replaces this adapter and command rather than reusing them, so these fields only
    ''' hold whatever the most recent call built.
    ''' </summary>
    Private _Adapter As SqlDataAdapter
    Private _DBCmd As SqlCommand
    ''' <summary>
    ''' Non-Nothing only between BeginTransaction and Commit or Rollback; every command method
    ''' attaches it, because SqlClient rejects commands that lack the pending transaction on their
    ''' connection.
    ''' </summary>
    Private _DBTrans As SqlTransaction      '事物对象

    ''' <summary>
    ''' Stored but never consulted, because Proc_DateSqlStr always uses quotes here.
    ''' </summary>
    Private sDbType As String
#Region "初始化部分"

    ''' <summary>
    ''' The connection is opened at once, so a bad connection string or an unreachable server fails
    ''' here and the exception reaches the caller, not a later query.
    ''' </summary>
    Public Sub New(ByVal strConn As String, ByVal DbType As String)
        Try
            _DBConn = New SqlConnection(strConn)
            _DBConn.Open()
            _DBTrans = Nothing
            sDbType = DbType
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reopens only a connection that is not already open; after Close the field is Nothing, so
    ''' this does nothing.
    ''' </summary>
    Private Sub Open()
        If Not _DBConn Is Nothing Then
            If Not (_DBConn.State = ConnectionState.Open) Then
                _DBConn.Open()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clearing the field makes the instance unusable afterwards, because Open has nothing left to
    ''' reopen.
    ''' </summary>
    Public Sub Close() Implements DBInterface.Close
        If Not _DBConn Is Nothing Then
            _DBConn.Close()
            _DBConn = Nothing
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Only "###" becomes a quote. True/False and "delete * " pass through unchanged.
    ''' </summary>
    Private Function Proc_DateSqlStr(ByVal SqlStr As String) As String
        ' For example, "where name = ###abc###" becomes "where name = 'abc'", letting callers
        ' write quotes that the OLE DB implementation may render differently.
        Proc_DateSqlStr = SqlStr.Replace("###", "'")

    End Function

#Region "SQL语句"

    ''' <summary>
    ''' Unless the connection string enables MARS, this open reader blocks every other command on
    ''' the connection until the caller closes it.
    ''' </summary>
    Public Sub RunSql(ByVal sql As String, ByRef Reader As System.Data.IDataReader) Implements DBInterface.RunSql
        Try
            sql = Proc_DateSqlStr(sql)

            Me.Open()
            _DBCmd = New SqlCommand
            _DBCmd.CommandText = sql
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = TimeOut_CommandTimeout
            If Not _DBTrans Is Nothing Then
                _DBCmd.Transaction = _DBTrans
            End If
            ' The reader is handed to the caller, who must close it; until then the connection
            ' stays busy.
            Reader = _DBCmd.ExecuteReader()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
     
    ''' <summary>
    ''' A fresh DataSet is created on every call, so the caller's previous reference is replaced and
    ''' each result set of the batch becomes one table.
    ''' </summary>
    Public Sub RunSql(ByVal sql As String, ByRef pds As System.Data.DataSet) Implements DBInterface.RunSql
        Try
            sql = Proc_DateSqlStr(sql)
            Me.Open()
            pds = New DataSet
            _Adapter = New SqlDataAdapter
            _DBCmd = New SqlCommand
            _DBCmd.CommandText = sql
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = TimeOut_CommandTimeout
            If Not _DBTrans Is Nothing Then
                _DBCmd.Transaction = _DBTrans
            End If
            _Adapter.SelectCommand = _DBCmd
            _Adapter.Fill(pds)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub RunSql(ByVal sql As String, ByRef RowNum As Integer) Implements DBInterface.RunSql
        Try
            sql = Proc_DateSqlStr(sql)
            ' Cleared first so that, if execution throws, the caller's ByRef variable reads 0
            ' rather than a stale count.
            RowNum = 0
            Me.Open()
            _DBCmd = New SqlCommand
            _DBCmd.CommandText = sql
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = TimeOut_CommandTimeout
            If Not _DBTrans Is Nothing Then
                _DBCmd.Transaction = _DBTrans
            End If
            ' ExecuteNonQuery gives the affected row count for insert, update and delete, and -1
            ' for statements such as create table.
            RowNum = _DBCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub RunSql(ByVal sql As String) Implements DBInterface.RunSql
        Try
            sql = Proc_DateSqlStr(sql)
            Me.Open()
            _DBCmd = New SqlCommand
            _DBCmd.CommandText = sql
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = TimeOut_CommandTimeout
            If Not _DBTrans Is Nothing Then
                _DBCmd.Transaction = _DBTrans
            End If
            _DBCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' ExecuteScalar returns the first column of the first row, Nothing when there are no rows and
    ''' DBNull when that value is null; no CommandTimeout is set here, so the SqlCommand default
    ''' applies.
    ''' </summary>
    Public Function GetOneData(ByVal sql As String) As Object Implements DBInterface.GetOneData
        Try

            sql = Proc_DateSqlStr(sql)
            Me.Open()
            _DBCmd = New SqlCommand
            _DBCmd.CommandText = sql
            _DBCmd.Connection = _DBConn

            If Not _DBTrans Is Nothing Then
                _DBCmd.Transaction = _DBTrans
            End If
            GetOneData = _DBCmd.ExecuteScalar()
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#End Region

#Region "事物"

    ''' <summary>
    ''' The connection is not reopened here. SqlClient throws if a transaction is already pending on
    ''' this connection.
    ''' </summary>
    Public Sub BeginTransaction() Implements DBInterface.BeginTransaction
        _DBTrans = _DBConn.BeginTransaction()
    End Sub

    Public Sub Rollback() Implements DBInterface.Rollback
        If Not _DBTrans Is Nothing Then
            _DBTrans.Rollback()
            _DBTrans = Nothing
        End If
    End Sub

    Public Sub Commit() Implements DBInterface.Commit
        If Not _DBTrans Is Nothing Then
            _DBTrans.Commit()
            _DBTrans = Nothing
        End If
    End Sub

#End Region

#Region "表操作"

    ''' <summary>
    ''' Existence is inferred only from whether the probe throws, so any error, including a lost
    ''' connection, also yields False; the Boolean result is returned boxed as Object.
    ''' </summary>
    Public Function DB_Table_Check_exist(ByVal Table_name As String) As Object Implements DBInterface.DB_Table_Check_exist
        Dim str_SQL As String
        Try
            ' top 1 keeps the probe to a single row.
            str_SQL = "select top 1 * from [" & Table_name & "]"
            Call GetOneData(str_SQL)
            DB_Table_Check_exist = True
        Catch ex As Exception
            DB_Table_Check_exist = False
        End Try
    End Function

    ''' <summary>
    ''' Field_name(0) holds the column count as text and entries 1 to n hold the columns. For
    ''' example, names {"2","id","nm"} and types {"","long","varchar(20)"} build "create table [T]
    ''' (id int,nm varchar(20))".
    ''' </summary>
    Public Function DB_Table_add(ByVal Table_name As String, ByVal Field_name() As String, ByVal Field_type() As String) As Object Implements DBInterface.DB_Table_add
        Dim str_SQL As String
        Dim Mint_i As Integer
        Try
            str_SQL = "create table [" & Table_name & "] ("
            ' Same array layout as DBOleDB.DB_Table_add, with "long" swapped to "int".
            For Mint_i = 1 To CInt(Field_name(0))

                ' The swap writes into the caller's array, so the caller sees "int" afterwards.
                If Field_type(Mint_i) = "long" Then
                    Field_type(Mint_i) = "int"
                End If

                str_SQL = str_SQL + Field_name(Mint_i) & " " & Field_type(Mint_i)
                ' The last column closes the parenthesis instead of adding a comma; with a count
                ' of 0 the loop never runs, the statement stays "create table [T] (" and the
                ' failure path returns False.
                If Mint_i < Val(Field_name(0)) Then
                    str_SQL = str_SQL + ","
                Else
                    str_SQL = str_SQL + ")"
                End If
            Next
            Call RunSql(str_SQL)
            DB_Table_add = True
        Catch ex As Exception
            ' Failures are shown to the user as well as reported through the False result.
            MessageBox.Show(ex.Message, "增加表出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DB_Table_add = False
        End Try
    End Function

    ''' <summary>
    ''' Unlike table and field creation, a failed drop returns False without showing a message.
    ''' </summary>
    Public Function DB_Table_del(ByVal Table_name As String) As Object Implements DBInterface.DB_Table_del
        Dim str_sql As String
        Try
            str_sql = "drop table [" & Table_name & "] "
            Call RunSql(str_sql)
            DB_Table_del = True
        Catch ex As Exception
            DB_Table_del = False
        End Try
    End Function

    ''' <summary>
    ''' Selecting the single column fails when either the table or the column is missing, and both
    ''' cases give False.
    ''' </summary>
    Public Function DB_Field_Check_exist(ByVal Table_name As String, ByVal Field_name As String) As Object Implements DBInterface.DB_Field_Check_exist
        Dim rs As IDataReader = Nothing
        Dim str_SQL As String
        Try
            str_SQL = "select [" & Field_name & "] from [" & Table_name & "]"
            Call GetOneData(str_SQL)
            DB_Field_Check_exist = True
        Catch ex As Exception
            DB_Field_Check_exist = False
        Finally
            If Not IsNothing(rs) Then
                rs.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Same "long" to "int" mapping as DB_Table_add; the field name is not bracketed, so it is used
    ''' exactly as passed.
    ''' </summary>
    Public Function DB_field_add(ByVal Table_name As String, ByVal Field_name As String, ByVal Field_type As String) As Object Implements DBInterface.DB_field_add
        Dim rs As IDataReader = Nothing
        Dim str_SQL As String
        Try
            If Field_type = "long" Then
                Field_type = "int"
            End If
            str_SQL = "ALTER TABLE [" & Table_name & "] add " & Field_name & " " & Field_type
            Call RunSql(str_SQL)
            DB_field_add = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "增加字段出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DB_field_add = False
        End Try
    End Function
    Public Function DB_field_del(ByVal Table_name As String, ByVal Field_name As String) As Object Implements DBInterface.DB_field_del
        Dim str_SQL As String

        Try
            ' As in DB_field_add, the column name goes into the statement without brackets.
            str_SQL = "ALTER TABLE [" & Table_name & "] DROP COLUMN " & Field_name
            Call RunSql(str_SQL)
            DB_field_del = True
        Catch ex As Exception
            ' The failure is shown with the same caption that DB_field_add uses before returning
            ' False.
            MessageBox.Show(ex.Message, "增加字段出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DB_field_del = False
        End Try

    End Function
   
    ''' <summary>
    ''' Type 'u' in sysobjects selects user tables, ordered by name. With no rows TableName is left
    ''' as the caller passed it.
    ''' </summary>
    Public Function DB_Ret_ALL_TableName(ByRef TableName() As String) As Boolean Implements DBInterface.DB_Ret_ALL_TableName
        Dim rs As IDataReader = Nothing
        ' Starting at -1 puts the first name at index 0.
        Dim MInt_tmp As Integer = -1
        Try
            ' The reader overload of RunSql fills rs, and the connection stays busy until the
            ' Finally block closes it.
            RunSql("select [id], [name] from [sysobjects] where [type] = 'u' order by [name]", rs)
            Do While rs.Read
                MInt_tmp = MInt_tmp + 1
                ' The array grows by one slot per row, so three tables end up at indexes 0 to 2.
                ReDim Preserve TableName(0 To MInt_tmp)
                TableName(MInt_tmp) = CStr(rs("name"))
            Loop
            Return True
        Catch ex As Exception
            ' Any failure, including one raised in the middle of reading, is shown to the user;
            ' names already copied stay in TableName while the result is False.
            System.Windows.Forms.MessageBox.Show("获取所有表名失败！" & vbNewLine & ex.Message)
            Return False
        Finally
            ' Closing the reader frees the connection for the next command.
            If Not IsNothing(rs) Then
                rs.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' No OLE DB connection exists here, so Cn keeps whatever the caller passed.
    ''' </summary>
    Public Function Get_Oledb(ByRef Cn As System.Data.OleDb.OleDbConnection) As Boolean Implements DBInterface.Get_Oledb
        ' Always reports success, so callers cannot use the result to tell whether Cn holds a
        ' usable connection.
        Return True
    End Function
#End Region


End Class
