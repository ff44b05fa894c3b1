' Wraps one OleDb connection behind DBInterface. The constructor opens it, and each SQL method
' first rewrites the text through Proc_DateSqlStr, reopens the connection if it is closed, and
' runs a new command that joins the pending transaction if there is one. BeginTransaction, Commit
' and Rollback share that single transaction field, so commands issued between BeginTransaction
' and Commit or Rollback run inside it. The table and field helpers build DDL or probe queries
' around bracketed names and report failure as False. Because of Option Compare Text, each string
' = here ignores case.
Option Compare Text
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports WindowsApplication1.MyVal

Public Class DBOleDB
    Implements DBInterface
    Private _DBConn As OleDbConnection
    Private _Adapter As OleDbDataAdapter
    Private _DBCmd As OleDbCommand
    ''' <summary>
    ''' Current transaction. BeginTransaction sets it, Commit and Rollback clear it, and each
    ''' command method attaches it while it is set.
    ''' </summary>
    Private _DBTrans As OleDbTransaction       '事物对象

    ''' <summary>
    ''' When this is "access" (in any case), dates get # delimiters. Any other value gets quoted
    ''' dates and 1/0 for booleans.
    ''' </summary>
    Private sDbType As String
#Region "初始化部分"

    ''' <summary>
    ''' The connection is opened at once, so a bad connection string fails here rather than on the
    ''' first query.
    ''' </summary>
    Public Sub New(ByVal strConn As String, ByVal DbType As String)
        Try
            sDbType = DbType
            _DBConn = New OleDbConnection(strConn)
            _DBConn.Open()
            _DBTrans = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Open()
        If Not _DBConn Is Nothing Then
            If Not (_DBConn.State = ConnectionState.Open) Then
                _DBConn.Open()
            End If
        End If
    End Sub
    Public Sub Close() Implements DBInterface.Close
        If Not _DBConn Is Nothing Then
            If _DBConn.State = ConnectionState.Open Then
                _DBConn.Close()
            End If
            ' Once the field is Nothing, Open no longer does anything, so this object cannot run
            ' further commands.
            _DBConn = Nothing
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Turns portable SQL into the target engine's form. ### marks a date delimiter: d=###x###
    ''' becomes d=#x# for Access and d='x' otherwise. If 0.### appears anywhere in the text, no ###
    ''' is replaced at all.
    ''' </summary>
    Private Function Proc_DateSqlStr(ByVal SqlStr As String) As String
        If sDbType = "access" Then
            If SqlStr.IndexOf("0.###") >= 0 Then
                Proc_DateSqlStr = SqlStr
            Else
                Proc_DateSqlStr = SqlStr.Replace("###", "#")

            End If
        Else
            If SqlStr.IndexOf("0.###") >= 0 Then
                Proc_DateSqlStr = SqlStr
            Else
                ' Under Option Compare Text, m.Value = "true" also matches True, so both spellings
                ' become 1. Quoted text is matched first, so booleans inside it come back
                ' unchanged.
                Proc_DateSqlStr = SqlStr.Replace("###", "'")
            End If
            ' Only the whole words True/true and False/false outside quoted text are replaced, so
            ' "TRUE" stays as written and names and values that hold them are left alone.
            Proc_DateSqlStr = System.Text.RegularExpressions.Regex.Replace(Proc_DateSqlStr, "'[^']*'|\b([Tt]rue|[Ff]alse)\b", Function(m) If(Not m.Groups(1).Success, m.Value, If(m.Value = "true", "1", "0")))

        End If


        ' This runs for every engine. String.Replace is case-sensitive, so only the lower-case
        ' "delete * " is shortened.
        Proc_DateSqlStr = Proc_DateSqlStr.Replace("delete * ", "delete ")

    End Function
#Region "SQL语句"

    Public Sub RunSql(ByVal sql As String, ByRef Reader As System.Data.IDataReader) Implements DBInterface.RunSql
        Try
            sql = Proc_DateSqlStr(sql)
            Me.Open()
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = sql
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = TimeOut_CommandTimeout
            If Not _DBTrans Is Nothing Then
                _DBCmd.Transaction = _DBTrans
            End If
            ' The reader stays bound to the shared connection. The caller owns it and must close
            ' it.
            Reader = _DBCmd.ExecuteReader()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub RunSql(ByVal sql As String, ByRef pds As System.Data.DataSet) Implements DBInterface.RunSql
        Try
            sql = Proc_DateSqlStr(sql)
            Me.Open()
            ' A new DataSet replaces whatever the caller passed in, so results never mix with
            ' earlier rows.
            pds = New DataSet
            _Adapter = New OleDbDataAdapter
            _DBCmd = New OleDbCommand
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
            ' RowNum is reset before the command runs. A failed call therefore leaves 0 in the
            ' caller's variable as the exception propagates.
            RowNum = 0
            Me.Open()
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = sql
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = TimeOut_CommandTimeout
            If Not _DBTrans Is Nothing Then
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
            Me.Open()
            _DBCmd = New OleDbCommand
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
    ''' ExecuteScalar returns the first column of the first row, or Nothing when there are no rows.
    ''' No CommandTimeout is set here, so the provider default applies.
    ''' </summary>
    Public Function GetOneData(ByVal sql As String) As Object Implements DBInterface.GetOneData
        Try

            sql = Proc_DateSqlStr(sql)
            Me.Open()
            _DBCmd = New OleDbCommand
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

    Public Sub BeginTransaction() Implements DBInterface.BeginTransaction
        ' The connection is always closed and reopened before the transaction starts. It must not
        ' have been released by Close.
        If _DBConn.State = ConnectionState.Open Then
            _DBConn.Close()
        End If
        If _DBConn.State <> ConnectionState.Open Then
            _DBConn.Open()
        End If
        _DBTrans = _DBConn.BeginTransaction
        
        Console.WriteLine("事务开始")
        
    End Sub

    Public Sub Rollback() Implements DBInterface.Rollback
        If Not _DBTrans Is Nothing Then
            _DBTrans.Rollback()
            _DBTrans = Nothing
            Console.WriteLine("事务终止")
        End If
    End Sub

    Public Sub Commit() Implements DBInterface.Commit
        If Not _DBTrans Is Nothing Then
            ' These timestamps bracket the commit so its duration shows on the console.
            Console.WriteLine("事务完成1 " + Now.ToString(OC_format_DateTime) + "," + Now.Millisecond.ToString)

            _DBTrans.Commit()
            _DBTrans = Nothing

            Console.WriteLine("事务完成2" + Now.ToString(OC_format_DateTime) + "," + Now.Millisecond.ToString)
        End If
    End Sub

#End Region

#Region "表操作"

    ''' <summary>
    ''' Existence is inferred only from whether the query runs. Any error, including a lost
    ''' connection, yields False.
    ''' </summary>
    Public Function DB_Table_Check_exist(ByVal Table_name As String) As Object Implements DBInterface.DB_Table_Check_exist
        Dim str_SQL As String
        Try
            str_SQL = "select  * from [" & Table_name & "]"
            Call GetOneData(str_SQL)
            DB_Table_Check_exist = True
        Catch ex As Exception
            DB_Table_Check_exist = False
        End Try
       
    End Function

    Public Function DB_Table_add(ByVal Table_name As String, ByVal Field_name() As String, ByVal Field_type() As String) As Object Implements DBInterface.DB_Table_add
        Dim str_SQL As String
        Dim Mint_i As Integer
        Try
            str_SQL = "create table [" & Table_name & "] ("
            ' Field_name(0) holds the column count, and columns sit at indexes 1 to n, paired by
            ' index with Field_type.
            For Mint_i = 1 To CInt(Field_name(0))

                If LOC_Str_DbType = "access" Then
                    ' This writes into the caller's array, because arrays are passed by reference
                    ' even ByVal.
                    If Field_type(Mint_i) = "int" Then
                        Field_type(Mint_i) = "long"
                    End If
                End If

                ' Example: names {"2","a","b"} and types {"","int","text"} on Access build "create
                ' table [T] (a long,b text)". The closing parenthesis is added only after the last
                ' column.
                str_SQL = str_SQL + Field_name(Mint_i) & " " & Field_type(Mint_i)
                If Mint_i < Val(Field_name(0)) Then
                    str_SQL = str_SQL + ","
                Else
                    str_SQL = str_SQL + ")"
                End If
            Next
            Call RunSql(str_SQL)
            DB_Table_add = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "增加表出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DB_Table_add = False
        End Try

      
    End Function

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

    Public Function DB_Field_Check_exist(ByVal Table_name As String, ByVal Field_name As String) As Object Implements DBInterface.DB_Field_Check_exist
        Dim str_SQL As String
        Try
            str_SQL = "select [" & Field_name & "] from [" & Table_name & "]"
            Call GetOneData(str_SQL)
            DB_Field_Check_exist = True
        Catch ex As Exception
            DB_Field_Check_exist = False
        End Try
    End Function
    Public Function DB_field_add(ByVal Table_name As String, ByVal Field_name As String, ByVal Field_type As String) As Object Implements DBInterface.DB_field_add
        Dim str_SQL As String
        Try
            ' The int-to-long mapping here happens for every engine, not only Access.
            If Field_type = "int" Then
                Field_type = "long"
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
            ' The field name is not bracketed, so names with spaces or reserved words go into the
            ' SQL as written.
            str_SQL = "ALTER TABLE [" & Table_name & "] DROP COLUMN " & Field_name
            Call RunSql(str_SQL)
            DB_field_del = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "增加字段出错", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DB_field_del = False
        End Try

    End Function

    Public Function Get_Oledb(ByRef Cn As OleDbConnection) As Boolean Implements DBInterface.Get_Oledb
        ' This hands out the shared connection itself. After Close it yields Nothing, yet the
        ' function still returns True.
        Cn = _DBConn
        Return True
    End Function

    Public Function DB_Ret_ALL_TableName(ByRef TableName() As String) As Boolean Implements DBInterface.DB_Ret_ALL_TableName
        Dim dt As DataTable
        Dim x As Integer
        
        Try

            ' The restriction array filters on the fourth schema column, the table type. The first
            ' three slots are left open.
            dt = _DBConn.GetSchema("tables", New String() {Nothing, Nothing, Nothing, "table"})

            ' With no rows this creates an empty array, and the loop is skipped.
            ReDim TableName(0 To dt.Rows.Count - 1)
            For x = 0 To dt.Rows.Count - 1

                TableName(x) = dt.Rows(x).Item("table_name").ToString

            Next x

            Return True
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("获取所有表名失败！" & vbNewLine & ex.Message)
            Return False
        End Try
    End Function
#End Region


End Class
