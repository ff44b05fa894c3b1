' Wraps one OleDbConnection, opened in the constructor, and runs caller-built SQL text through it.
' Every command path first rewrites the text with Proc_DateSqlStr, reopens the connection if it
' was closed, builds a new command in the shared _DBCmd field, and enlists it in _DBTrans when a
' transaction is active. The schema helpers sit on top of RunSql and GetOneData: they turn success
' into True, and any exception into False, sometimes after showing a message box. Close ends the
' object's use, because Open cannot recreate a connection once the field is Nothing.
Imports System.Data.OleDb

Imports System

Public Class DBOleDB

    Implements DBInterface

    ''' <summary>
    ''' The single connection that every command runs on; it is set to Nothing only by Close.
    ''' </summary>
    Private _DBConn As OleDbConnection

    Private _Adapter As OleDbDataAdapter

    ''' <summary>
    ''' Replaced on every call, so it only ever refers to the most recent command.
    ''' </summary>
    Private _DBCmd As OleDbCommand

    ''' <summary>
    ''' Non-Nothing from BeginTransaction until Commit or Rollback; every command built in that span
    ''' joins it.
    ''' </summary>
    Private _DBTrans As OleDbTransaction = Nothing


#Region "新增函数"

    ''' <summary>
    ''' Opening here means a bad connection string or an unreachable file fails at construction, not
    ''' at the first query.
    ''' </summary>
    Public Sub New(ByVal strConn As String)

        Try

            _DBConn = New OleDbConnection(strConn)

            _DBConn.Open()

            _DBTrans = Nothing

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' After Close the field is Nothing, so this does nothing and the following command runs with
    ''' no connection and throws.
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


            If _DBConn.State = ConnectionState.Open Then

                _DBConn.Close()

            End If

            ' Dropping the reference makes Close final; running more SQL needs a new instance.
            _DBConn = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Callers can write ### as a date delimiter that becomes the Jet # delimiter; "###x###"
    ''' becomes "#x#". The delete rewrite is case-sensitive, so "DELETE * " is left as it is.
    ''' </summary>
    Private Function Proc_DateSqlStr(ByVal SqlStr As String) As String
        Dim temp As String = SqlStr.Replace("###", "#")
        temp = temp.Replace("delete * ", "delete ")
        Return temp

    End Function

    Public Sub RunSql(ByVal sql As String, ByRef Reader As System.Data.IDataReader) Implements DBInterface.RunSql

        Try


            sql = Proc_DateSqlStr(sql)


            Open()

            _DBCmd = New OleDbCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = 20

            ' A command on a connection with a pending transaction must carry that transaction, or
            ' the provider rejects it.
            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            ' The reader stays open on the shared connection; the caller owns it and should close
            ' it before issuing the next command.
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

            _Adapter = New OleDbDataAdapter()

            _DBCmd = New OleDbCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = 20

            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            _Adapter.SelectCommand = _DBCmd

            ' The connection is already open, so Fill leaves it open; results land in the
            ' DataSet's first table.
            _Adapter.Fill(pds)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub


    Public Sub RunSql(ByVal sql As String, ByRef RowNum As Integer) Implements DBInterface.RunSql

        Try

            sql = Proc_DateSqlStr(sql)

            ' Set before anything can fail, so a caller whose statement throws sees 0 through the
            ' ByRef argument.
            RowNum = 0

            Open()
            _DBCmd = New OleDbCommand()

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

            _DBCmd = New OleDbCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = 20

            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            ' The text is printed after rewriting, so the console shows the exact statement that
            ' was executed.
            System.Console.WriteLine(sql)
            _DBCmd.ExecuteNonQuery()


        Catch ex As Exception

            Throw ex

        End Try


    End Sub

    Public Function GetOneData(ByVal sql As String) As Object Implements DBInterface.GetOneData

        Try
            sql = Proc_DateSqlStr(sql)

            Open()

            _DBCmd = New OleDbCommand()

            _DBCmd.CommandText = sql

            _DBCmd.Connection = _DBConn

            If _DBTrans IsNot Nothing Then

                _DBCmd.Transaction = _DBTrans

            End If

            ' Returns the first column of the first row, or Nothing when the query returns no
            ' rows.
            Return _DBCmd.ExecuteScalar()

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    Public Sub BeginTransaction() Implements DBInterface.BeginTransaction


        ' Closing first discards any open reader, so the transaction always starts on a freshly
        ' opened connection.
        If _DBConn.State = ConnectionState.Open Then _DBConn.Close()
        If _DBConn.State <> ConnectionState.Open Then _DBConn.Open()
        _DBTrans = _DBConn.BeginTransaction()
        System.Console.WriteLine("事务开始")


    End Sub


    Public Sub Rollback() Implements DBInterface.Rollback


        ' Calling this with no active transaction does nothing, and Commit behaves the same way.
        If _DBTrans IsNot Nothing Then

            _DBTrans.Rollback()

            _DBTrans = Nothing
            System.Console.WriteLine("事务终止")
        End If


    End Sub

    Public Sub Commit() Implements DBInterface.Commit


        If _DBTrans IsNot Nothing Then

            _DBTrans.Commit()

            _DBTrans = Nothing
            System.Console.WriteLine("事务完成")
        End If


    End Sub
#End Region


    ''' <summary>
    ''' Existence is tested by whether the query runs; any failure, including a lost connection,
    ''' reads as False.
    ''' </summary>
    Public Function DB_Table_Check_exist(ByVal Table_name As String) As Object Implements DBInterface.DB_Table_Check_exist
        Try
            Dim sql As String = "select  * from [" + Table_name + "]"
            GetOneData(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function DB_Table_add(ByVal Table_name As String, ByVal Field_name() As String, ByVal Field_type() As String) As Object Implements DBInterface.DB_Table_add
        Try
            Dim sql As String = "create table [" + Table_name + "] ("
            ' Element 0 holds the field count and fields start at index 1; {"2","id","name"} with
            ' types {"","int","text(50)"} builds "create table [T] (id long,name text(50))".
            For i As Integer = 1 To Field_name(0)
                ' Jet names its 32-bit integer type long; the element is changed in place, so the
                ' caller's array also shows long.
                If Field_type(i) = "int" Then Field_type(i) = "long"
                sql = sql + Field_name(i) + " " + Field_type(i)
                ' A comma separates the fields and a parenthesis closes the list after the last
                ' one; a count of 0 skips the loop and leaves the list unclosed.
                If i < Val(Field_name(0)) Then
                    sql = sql + ","
                Else
                    sql = sql + ")"
                End If

            Next
            RunSql(sql)
            Return True
        Catch ex As Exception
            ' Unlike the check and delete helpers, the add and drop helpers report the error to
            ' the user before returning False.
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

    ''' <summary>
    ''' With no As clause the result is Object, holding True or False.
    ''' </summary>
    Public Function DB_Field_Check_exist(ByVal Table_name As String, ByVal Field_name As String) Implements DBInterface.DB_Field_Check_exist
        Try
            Dim sql As String = "select [" + Field_name + "] from [" + Table_name + "]"
            GetOneData(sql)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Function DB_field_add(ByVal Table_name As String, ByVal Field_name As String, ByVal Field_type As String) As Object Implements DBInterface.DB_field_add
        Try
            If Field_type = "int" Then Field_type = "long"

            ' Only the table name is bracketed, so the field name must already be a valid bare
            ' identifier.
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

    ''' <summary>
    ''' Shares the live connection, so a later Close leaves the caller holding a closed connection.
    ''' </summary>
    Public Function Get_Oledb(ByRef Cn As OleDbConnection) As Boolean Implements DBInterface.Get_Oledb
        Cn = _DBConn
        Return True
    End Function

    Public Function DB_Ret_ALL_TableName(ByRef TableName() As String) As Boolean Implements DBInterface.DB_Ret_ALL_TableName
        Try
            ' The fourth restriction filters on table type, so system tables and views are left
            ' out of the list.
            Dim Dt As DataTable = _DBConn.GetSchema("tables", New String() {Nothing, Nothing, Nothing, "table"})
            ' With zero rows this ReDim gives an empty array rather than leaving the caller's
            ' array unchanged.
            ReDim TableName(Dt.Rows.Count - 1)
            For i = 0 To Dt.Rows.Count - 1
                TableName(i) = Dt.Rows(i).Item("table_name").ToString
            Next
            Return True
        Catch ex As Exception
            MessageBox.Show("获取所有表名失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

End Class
