' Mirrors the OLE DB wrapper over a SqlConnection: one connection opened at construction, a fresh
' SqlCommand per call, and enlistment in _DBTrans while a transaction is active. The differences
' lie in the details. ### becomes a single quote and delete text is left alone. No SQL is echoed
' to the console. BeginTransaction starts on the connection as it stands instead of reopening it.
' Integer fields are mapped from long to int. Table names come from sysobjects. Get_Oledb returns
' True but never hands out a connection.
Imports System.Data.SqlClient

Imports System

Public Class DBSqlServer

    Implements DBInterface

    Private _DBConn As SqlConnection

    Private _Adapter As SqlDataAdapter

    Private _DBCmd As SqlCommand

    ''' <summary>
    ''' Nothing until BeginTransaction; cleared again by Commit or Rollback, and every command built
    ''' while it is set joins it.
    ''' </summary>
    Private _DBTrans As SqlTransaction


#Region "自定义函数"

    ''' <summary>
    ''' A failed open surfaces here, rethrown to the caller of MyDB.OpenDb.
    ''' </summary>
    Public Sub New(ByVal strConn As String)

        Try

            _DBConn = New SqlConnection(strConn)

            _DBConn.Open()

            _DBTrans = Nothing

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Reopens a connection found closed; after Close the field is Nothing and commands fail
    ''' instead.
    ''' </summary>
    Private Sub Open()

        If _DBConn IsNot Nothing Then


            If _DBConn.State <> ConnectionState.Open Then

                _DBConn.Open()

            End If

        End If

    End Sub


    Public Sub Close() Implements DBInterface.Close

        If _DBConn IsNot Nothing Then

            ' Called whatever the state, since closing an already closed SqlConnection does not
            ' throw.
            _DBConn.Close()

            _DBConn = Nothing

        End If

    End Sub

    ''' <summary>
    ''' SQL Server quotes date literals with apostrophes, so "###x###" becomes "'x'".
    ''' </summary>
    Private Function Proc_DateSqlStr(ByVal SqlStr As String) As String

        Return SqlStr.Replace("###", "'")

    End Function

    Public Sub RunSql(ByVal sql As String, ByRef Reader As System.Data.IDataReader) Implements DBInterface.RunSql


        Try


            sql = Proc_DateSqlStr(sql)


            Open()

            _DBCmd = New SqlCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = 20

            ' SqlClient throws if a command on a connection with a pending transaction lacks the
            ' Transaction property.
            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            ' Without MARS the connection carries only one open reader, so the caller must close
            ' this one before running anything else.
            Reader = _DBCmd.ExecuteReader()

        Catch ex As Exception

            Throw ex

        End Try

    End Sub


    Public Sub RunSql(ByVal sql As String, ByRef pds As DataSet) Implements DBInterface.RunSql

        Try

            sql = Proc_DateSqlStr(sql)
            Open()

            pds = New DataSet()

            _Adapter = New SqlDataAdapter()

            _DBCmd = New SqlCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = 20

            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            _Adapter.SelectCommand = _DBCmd

            ' Results go into the DataSet's first table, and an exception leaves the caller with
            ' the empty DataSet created above.
            _Adapter.Fill(pds)


        Catch ex As Exception

            Throw ex

        End Try

    End Sub


    Public Sub RunSql(ByVal sql As String, ByRef RowNum As Integer) Implements DBInterface.RunSql

        Try

            sql = Proc_DateSqlStr(sql)

            ' Zeroed first, so a failed statement leaves 0 in the caller's variable.
            RowNum = 0

            Open()

            _DBCmd = New SqlCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = 20

            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            RowNum = _DBCmd.ExecuteNonQuery()

        Catch ex As Exception

            Throw ex

        End Try


    End Sub

    Public Sub RunSql(ByVal sql As String) Implements DBInterface.RunSql

        Try

            sql = Proc_DateSqlStr(sql)

            Open()

            _DBCmd = New SqlCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = 20

            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            ' The affected-row count is discarded; use the RowNum overload to get it.
            _DBCmd.ExecuteNonQuery()


        Catch ex As Exception

            Throw ex

        End Try


    End Sub

    Public Function GetOneData(ByVal sql As String) As Object Implements DBInterface.GetOneData

        Try
            sql = Proc_DateSqlStr(sql)

            Open()

            _DBCmd = New SqlCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn

            ' This path keeps the provider's default timeout instead of the 20 seconds used by the
            ' RunSql overloads.
            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            Return _DBCmd.ExecuteScalar()

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Relies on the connection still being open, as the constructor left it; after Close the field
    ''' is Nothing and this throws.
    ''' </summary>
    Public Sub BeginTransaction() Implements DBInterface.BeginTransaction

        _DBTrans = _DBConn.BeginTransaction()

    End Sub


    Public Sub Rollback() Implements DBInterface.Rollback


        ' With no active transaction this does nothing, which is also true of Commit.
        If _DBTrans IsNot Nothing Then

            _DBTrans.Rollback()

            _DBTrans = Nothing

        End If


    End Sub

    Public Sub Commit() Implements DBInterface.Commit


        If _DBTrans IsNot Nothing Then

            _DBTrans.Commit()

            _DBTrans = Nothing

        End If


    End Sub
#End Region


    Public Function DB_Table_Check_exist(ByVal Table_name As String) As Object Implements DBInterface.DB_Table_Check_exist
        Try
            ' top 1 keeps the probe cheap; only whether the statement runs matters, and any
            ' exception becomes False.
            Dim sql As String = "select top 1 * from [" + Table_name + "]"
            GetOneData(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DB_Table_add(ByVal Table_name As String, ByVal Field_name() As String, ByVal Field_type() As String) As Object Implements DBInterface.DB_Table_add
        Try
            Dim sql As String = "create table [" + Table_name + "] ("
            ' Element 0 of Field_name is the count and fields start at index 1; {"1","id"} with
            ' types {"","long"} gives "create table [T] (id int)".
            For i As Integer = 1 To Field_name(0)
                ' Maps the Jet spelling to the SQL Server int type and writes it back into the
                ' caller's array.
                If Field_type(i) = "long" Then Field_type(i) = "int"
                sql = sql + Field_name(i) + " " + Field_type(i)
                If i < Val(Field_name(0)) Then
                    sql = sql + ","
                Else
                    sql = sql + ")"
                End If

            Next
            RunSql(sql)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "增加表出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function DB_Table_del(ByVal Table_name As String) As Object Implements DBInterface.DB_Table_del
        Try
            Dim sql As String = "drop table [" + Table_name + "] "
            RunSql(sql)
            Return True

        Catch ex As Exception

            Return False
        End Try
    End Function

    Public Function DB_Field_Check_exist(ByVal Table_name As String, ByVal Field_name As String) As Object Implements DBInterface.DB_Field_Check_exist

        ' This reader is never assigned, so the Finally block finds it Nothing and closes nothing.
        Dim rs As System.Data.IDataReader = Nothing

        Try
            Dim sql As String = "select [" + Field_name + "] from [" + Table_name + "]"
            GetOneData(sql)
            Return True

        Catch ex As Exception

            Return False

        Finally

            If Not IsNothing(rs) Then

                rs.Close()

            End If

        End Try

    End Function

    Public Function DB_field_add(ByVal Table_name As String, ByVal Field_name As String, ByVal Field_type As String) As Object Implements DBInterface.DB_field_add

        Dim rs As System.Data.IDataReader = Nothing

        Try
            If Field_type = "long" Then Field_type = "int"
            ' Only the table name is bracketed; the field name is inserted bare.
            Dim sql As String = "ALTER TABLE [" + Table_name + "] add " + Field_name + " " + Field_type
            RunSql(sql)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "增加字段出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function DB_field_del(ByVal Table_name As String, ByVal Field_name As String) As Object Implements DBInterface.DB_field_del
        Try
            Dim sql As String = "ALTER TABLE [" + Table_name + "] DROP COLUMN " + Field_name
            RunSql(sql)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "增加字段出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function DB_Ret_ALL_TableName(ByRef TableName() As String) As Boolean Implements DBInterface.DB_Ret_ALL_TableName
        Dim rs As System.Data.IDataReader = Nothing
        Dim i As Integer = -1
        Try
            ' Type 'u' rows in sysobjects are user tables, and sorting by name gives the array a
            ' stable order.
            RunSql("select [id], [name] from [sysobjects] where [type] = 'u' order by [name]", rs)
            While rs.Read
                i += 1
                ' The array grows one slot per row; with no rows the caller's array is left as it
                ' was passed in.
                ReDim Preserve TableName(i)
                TableName(i) = CType(rs("name"), String)
            End While
            Return True
        Catch ex As Exception
            MessageBox.Show("获取所有表名失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' The reader is closed on both success and failure, so the shared connection is free
            ' for the next command.
            If Not IsNothing(rs) Then
                rs.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Leaves Cn as passed in; there is no OLE DB connection to hand out here.
    ''' </summary>
    Public Function Get_Oledb(ByRef Cn As OleDb.OleDbConnection) As Boolean Implements DBInterface.Get_Oledb
        Return True
    End Function
End Class
