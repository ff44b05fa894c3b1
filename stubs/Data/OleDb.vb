' Stand-in for System.Data.OleDb (Jet .mdb files, SQL Server through SQLOLEDB, Excel through ACE),
' which Mono does not implement. Same type names as the framework's provider and only the members
' the suite calls; the work is handed on to SQLite through Mono.Data.Sqlite (see SqlDialect.vb).
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        BigInt
        Binary
        [Char]
        [Integer]
        [Single]
        VarChar
    End Enum

    Public NotInheritable Class OleDbConnection
        Private _state As ConnectionState = ConnectionState.Closed
        Friend Db As SqliteConnection
        ''' <summary>Catalog of a SQL Server connection ("master" for the server itself); Nothing for a file.</summary>
        Friend Catalog As String
        Friend PendingTransaction As OleDbTransaction

        Public Property ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        Public Sub Open()
            If _state = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim keys As New DbConnectionStringBuilder()
            keys.ConnectionString = ConnectionString
            Dim provider = KeyValue(keys, "provider").ToLowerInvariant()
            Dim source = KeyValue(keys, "data source", "server").Trim("'"c, """"c, " "c)
            If provider.Contains("jet") OrElse (provider.Contains("ace") AndAlso Not IO.Path.GetExtension(source).ToLowerInvariant().StartsWith(".xls")) Then
                Dim file = SqlDialect.LocalPath(source)
                If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Could not find file '" & source & "'.", source)
                Db = SqlDialect.OpenFile(file)
            ElseIf provider.Contains("ace") Then
                Dim file = SqlDialect.LocalPath(source)
                If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Could not find file '" & source & "'.", source)
                Db = SqlDialect.OpenFile(":memory:")
                Dim loaded As Boolean = False
                LoadWorkbook(file, Db, loaded)
                If Not loaded Then
                    SqlDialect.CloseFile(Db)
                    Throw New InvalidOperationException("The 'Microsoft.Ace.OleDb.12.0' provider is not registered on the local machine.")
                End If
            Else
                Dim name = KeyValue(keys, "initial catalog", "database", "attachdbfilename")
                name = IO.Path.GetFileNameWithoutExtension(name.Replace("|DataDirectory|", "").Replace("\", "/"))
                If name = "" Then name = "master"
                Db = SqlDialect.OpenCatalog(name)
                Catalog = name
            End If
            _state = ConnectionState.Open
        End Sub

        ''' <summary>Loads each sheet of a workbook into a table named like ACE's "Sheet1$"; written in stubs/DataExcel for the parts that read Excel.</summary>
        Partial Private Sub LoadWorkbook(ByVal file As String, ByVal db As SqliteConnection, ByRef loaded As Boolean)
        End Sub

        Private Shared Function KeyValue(ByVal keys As DbConnectionStringBuilder, ByVal ParamArray names() As String) As String
            Dim value As Object = Nothing
            For Each name In names
                If keys.TryGetValue(name, value) Then Return CStr(value)
            Next
            Return ""
        End Function

        Public Sub Close()
            If _state <> ConnectionState.Open Then Return
            If PendingTransaction IsNot Nothing Then PendingTransaction.Rollback()
            SqlDialect.CloseFile(Db)
            Db = Nothing
            _state = ConnectionState.Closed
        End Sub

        ''' <summary>A savepoint, so that a transaction on another connection to the same file may be pending.</summary>
        Public Function BeginTransaction() As OleDbTransaction
            If PendingTransaction IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            PendingTransaction = New OleDbTransaction(Me)
            SqlDialect.Run(Db, "SAVEPOINT " & PendingTransaction.Name)
            Return PendingTransaction
        End Function

        ''' <summary>"tables" with restrictions {catalog, schema, table name, table type}: one row per table, TABLE_NAME and TABLE_TYPE ("TABLE").</summary>
        Public Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            If Not String.Equals(collectionName, "tables", StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("The requested collection (" & collectionName & ") is not defined.")
            Dim dt As New DataTable("Tables")
            For Each c In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(c, GetType(String))
            Next
            Dim wanted = If(restrictionValues IsNot Nothing AndAlso restrictionValues.Length > 3, restrictionValues(3), Nothing)
            Dim named = If(restrictionValues IsNot Nothing AndAlso restrictionValues.Length > 2, restrictionValues(2), Nothing)
            ' Only tables and views are listed here. The framework's provider also lists system
            ' tables and returns more columns, such as DESCRIPTION and DATE_CREATED.
            For Each row In SqlDialect.Query(Db, "select name, upper(type) from sqlite_master where type in ('table','view') and name not like 'sqlite%' and name <> '" & SqlDialect.BackupInfoTable & "' order by name")
                If wanted IsNot Nothing AndAlso Not String.Equals(wanted, CStr(row(1)), StringComparison.OrdinalIgnoreCase) Then Continue For
                If named IsNot Nothing AndAlso Not String.Equals(named, CStr(row(0)), StringComparison.OrdinalIgnoreCase) Then Continue For
                dt.Rows.Add(DBNull.Value, DBNull.Value, row(0), row(1))
            Next
            Return dt
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Private Shared _count As Integer
        Private _connection As OleDbConnection
        Friend ReadOnly Name As String = "pos_transaction_" & Threading.Interlocked.Increment(_count)

        Friend Sub New(ByVal connection As OleDbConnection)
            _connection = connection
        End Sub

        Public Sub Commit()
            Finish("RELEASE " & Name)
        End Sub

        Public Sub Rollback()
            Finish("ROLLBACK TO " & Name, "RELEASE " & Name)
        End Sub

        ''' <summary>A savepoint already ended with an outer one on the same file is left alone.</summary>
        Private Sub Finish(ByVal ParamArray statements() As String)
            If _connection Is Nothing Then Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            Try
                For Each statement In statements
                    SqlDialect.Run(_connection.Db, statement)
                Next
            Catch ex As SqliteException When ex.Message.Contains("no such savepoint")
            End Try
            _connection.PendingTransaction = Nothing
            _connection = Nothing
        End Sub
    End Class

    Public NotInheritable Class OleDbParameter
        Public Property ParameterName As String
        Public Property OleDbType As OleDbType
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            MyBase.Add(value)
            Return value
        End Function

        Public Overloads Function Add(ByVal name As String, ByVal dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType))
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter With {.ParameterName = name, .Value = value})
        End Function
    End Class

    Public NotInheritable Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        ''' <summary>
        ''' Stored but never used: commands run even when this does not match the connection's
        ''' pending transaction, where the framework throws InvalidOperationException.
        ''' </summary>
        Public Property Transaction As OleDbTransaction
        ''' <summary>
        ''' Never applied here, so no command times out; the framework's provider passes it on.
        ''' </summary>
        Public Property CommandTimeout As Integer = 30
        ''' <summary>
        ''' Never read here: every command runs as SQL text, so StoredProcedure or TableDirect has
        ''' no effect.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Private Function Values() As Object()
            Dim list As New List(Of Object)
            ' Only the values are passed on, by position; a parameter's OleDbType is never used to
            ' convert its value, unlike the framework's provider.
            For Each p In Parameters
                list.Add(p.Value)
            Next
            Return list.ToArray()
        End Function

        Private Sub CheckOpen()
            ' This message names ExecuteReader even when it comes from ExecuteNonQuery or
            ' ExecuteScalar, where the framework names the method called.
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            CheckOpen()
            Return SqlDialect.Execute(Connection, CommandText, Values())
        End Function

        Public Function ExecuteNonQuery() As Integer
            CheckOpen()
            Return SqlDialect.Execute(Connection, CommandText, Values()).RecordsAffected
        End Function

        Public Function ExecuteScalar() As Object
            CheckOpen()
            Dim reader = SqlDialect.Execute(Connection, CommandText, Values())
            If reader.FieldCount = 0 OrElse Not reader.Read() Then Return Nothing
            Return reader(0)
        End Function
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            ' A new "Table" is added on every call, so a second Fill into the same DataSet throws
            ' DuplicateNameException. The framework's adapter fills the existing "Table" instead.
            Dim table = dataSet.Tables.Add("Table")
            table.Load(SelectCommand.ExecuteReader())
            Return table.Rows.Count
        End Function
    End Class

    ''' <summary>All rows are read when the command runs, so several readers stay open on one connection while other commands write.</summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _names() As String
        Private ReadOnly _types() As Type
        Private ReadOnly _rows As List(Of Object())
        Private ReadOnly _affected As Integer
        Private _position As Integer = -1
        Private _closed As Boolean

        Friend Sub New(ByVal names() As String, ByVal types() As Type, ByVal rows As List(Of Object()), ByVal affected As Integer)
            _names = names
            _types = types
            _rows = rows
            _affected = affected
        End Sub

        Private ReadOnly Property Row As Object()
            Get
                If _closed Then Throw New InvalidOperationException("Invalid attempt to read when reader is closed.")
                If _position < 0 OrElse _position >= _rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return _rows(_position)
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            If _closed Then Throw New InvalidOperationException("Invalid attempt to call Read when reader is closed.")
            If _position < _rows.Count Then _position += 1
            Return _position < _rows.Count
        End Function

        Public Overrides Sub Close()
            _closed = True
        End Sub

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _affected
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _names.Length
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Row(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Row(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            For i = 0 To _names.Length - 1
                If String.Equals(_names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return _names(ordinal)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return _types(ordinal)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return _types(ordinal).Name
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return Row(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n = Math.Min(values.Length, _names.Length)
            Array.Copy(Row, values, n)
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf Row(ordinal) Is DBNull
        End Function

        Public Overrides Function NextResult() As Boolean
            Return False
        End Function

        ''' <summary>One row per column: ColumnName, ColumnOrdinal, DataType and the flags DataTable.Load reads.</summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim dt As New DataTable("SchemaTable")
            dt.Columns.Add("ColumnName", GetType(String))
            dt.Columns.Add("ColumnOrdinal", GetType(Integer))
            dt.Columns.Add("ColumnSize", GetType(Integer))
            dt.Columns.Add("DataType", GetType(Type))
            For Each flag In {"AllowDBNull", "IsKey", "IsUnique", "IsAutoIncrement", "IsReadOnly", "IsLong", "IsRowVersion"}
                dt.Columns.Add(flag, GetType(Boolean))
            Next
            For i = 0 To _names.Length - 1
                ' Every column is reported as nullable, with size -1 and no key, unique,
                ' auto-increment or read-only flag, whatever the real column is.
                dt.Rows.Add(_names(i), i, -1, _types(i), True, False, False, False, False, False, False)
            Next
            Return dt
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>
        ''' Each typed getter converts the stored value with Convert. The framework's reader
        ''' performs no conversion and throws InvalidCastException when the stored type differs.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(Row(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(Row(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim data = CType(Row(ordinal), Byte())
            If buffer Is Nothing Then Return data.Length
            Dim n = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(Row(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim data = GetString(ordinal).ToCharArray()
            If buffer Is Nothing Then Return data.Length
            Dim n = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(Row(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(Row(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(Row(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(Row(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return New Guid(GetString(ordinal))
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(Row(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(Row(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(Row(ordinal), CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(Row(ordinal), CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
