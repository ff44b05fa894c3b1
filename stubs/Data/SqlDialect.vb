' Part of the database stand-in (see OleDb.vb): where Jet files and SQL Server catalogs live as
' SQLite files, the server-only statements (CREATE/BACKUP/RESTORE DATABASE, USE, master's
' sysdatabases), and the turning of the Jet and T-SQL the suite sends into SQLite's SQL.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module SqlDialect
        Friend Const BackupInfoTable As String = "pos_backup_info"
        Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private Const Opt As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Private _functionsRegistered As Boolean

#Region "Files and catalogs"

        ''' <summary>A Windows path as the code writes it, with this machine's separators and the file name's case as it is on disk.</summary>
        Friend Function LocalPath(ByVal path As String) As String
            Dim p = path.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim folder = IO.Path.GetDirectoryName(p)
            If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Return p
            Dim found = p
            For Each f In Directory.GetFiles(folder)
                If f = p Then Return p
                If String.Equals(f, p, StringComparison.OrdinalIgnoreCase) Then found = f
            Next
            Return found
        End Function

        ''' <summary>The stand-in server's folder: POS_SQLSERVER_DIR, or "sqlserver" beside the program.</summary>
        Friend Function ServerFolder() As String
            Dim folder = Environment.GetEnvironmentVariable("POS_SQLSERVER_DIR")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sqlserver")
            Directory.CreateDirectory(folder)
            Return folder
        End Function

        ''' <summary>A path the server writes or reads: "d:\x.bak" is the server's own d folder.</summary>
        Private Function ServerPath(ByVal path As String) As String
            Dim m = Regex.Match(path, "^([A-Za-z]):[\\/]*(.*)$")
            If Not m.Success Then Return LocalPath(path)
            Return IO.Path.Combine(ServerFolder(), m.Groups(1).Value.ToLowerInvariant(), LocalPath(m.Groups(2).Value))
        End Function

        Private Function CatalogFile(ByVal name As String) As String
            For Each f In Directory.GetFiles(ServerFolder(), "*.mdf")
                If String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase) Then Return f
            Next
            Return Path.Combine(ServerFolder(), name & ".mdf")
        End Function

        ''' <summary>
        ''' One SQLite connection per file, shared by every OleDbConnection on it in this process, so
        ''' that a second connection writes while the first holds a transaction, as Jet lets it.
        ''' </summary>
        Private ReadOnly OpenFiles As New Dictionary(Of String, KeyValuePair(Of SqliteConnection, Integer))(StringComparer.Ordinal)

        Friend Function OpenFile(ByVal file As String) As SqliteConnection
            SyncLock OpenFiles
                If Not _functionsRegistered Then
                    SqliteFunction.RegisterFunction(GetType(PosIsNull))
                    _functionsRegistered = True
                End If
                Dim key = If(file = ":memory:", Nothing, Path.GetFullPath(file))
                Dim entry As KeyValuePair(Of SqliteConnection, Integer)
                If key IsNot Nothing AndAlso OpenFiles.TryGetValue(key, entry) Then
                    OpenFiles(key) = New KeyValuePair(Of SqliteConnection, Integer)(entry.Key, entry.Value + 1)
                    Return entry.Key
                End If
                Dim db As New SqliteConnection("Data Source=" & file & ";Version=3")
                db.Open()
                Run(db, "PRAGMA busy_timeout=3000")
                If key IsNot Nothing Then OpenFiles(key) = New KeyValuePair(Of SqliteConnection, Integer)(db, 1)
                Return db
            End SyncLock
        End Function

        Friend Sub CloseFile(ByVal db As SqliteConnection)
            SyncLock OpenFiles
                For Each entry In OpenFiles
                    If entry.Value.Key IsNot db Then Continue For
                    If entry.Value.Value > 1 Then
                        OpenFiles(entry.Key) = New KeyValuePair(Of SqliteConnection, Integer)(db, entry.Value.Value - 1)
                        Return
                    End If
                    OpenFiles.Remove(entry.Key)
                    Exit For
                Next
                db.Close()
            End SyncLock
        End Sub

        Friend Function OpenCatalog(ByVal name As String) As SqliteConnection
            Dim db As SqliteConnection
            If String.Equals(name, "master", StringComparison.OrdinalIgnoreCase) Then
                db = OpenFile(":memory:")
                ' master here holds only a three-column sysdatabases, filled by ListDatabases; SQL
                ' Server's sysdatabases has more columns and also lists model, msdb and tempdb.
                Run(db, "CREATE TEMP TABLE sysdatabases (name TEXT COLLATE NOCASE, dbid INTEGER, filename TEXT)")
            Else
                Dim file = CatalogFile(name)
                ' A missing catalog throws InvalidOperationException here; SqlClient reports a
                ' failed login to a database as SqlException.
                If Not IO.File.Exists(file) Then Throw New InvalidOperationException("Cannot open database """ & name & """ requested by the login. The login failed.")
                db = OpenFile(file)
            End If
            ' sysobjects here lists only user tables, each typed 'U'; SQL Server's also lists
            ' views, procedures, keys and system objects, each with its own type.
            Run(db, "CREATE TEMP VIEW IF NOT EXISTS sysobjects AS SELECT rowid AS id, name, 'U' COLLATE NOCASE AS type, 'U' COLLATE NOCASE AS xtype FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' AND name <> '" & BackupInfoTable & "'")
            Return db
        End Function

        Friend Sub Run(ByVal db As SqliteConnection, ByVal sql As String)
            Using cmd = db.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Friend Function Query(ByVal db As SqliteConnection, ByVal sql As String) As List(Of Object())
            Dim rows As New List(Of Object())
            Using cmd = db.CreateCommand()
                cmd.CommandText = sql
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        Dim row(r.FieldCount - 1) As Object
                        r.GetValues(row)
                        rows.Add(row)
                    End While
                End Using
            End Using
            Return rows
        End Function

        Private Function Unquote(ByVal name As String) As String
            If name.StartsWith("[") Then Return name.Substring(1, name.Length - 2).Replace("]]", "]")
            Return name.Trim(""""c)
        End Function

        Private Function Empty(ByVal affected As Integer) As OleDbDataReader
            Return New OleDbDataReader(New String() {}, New Type() {}, New List(Of Object()), affected)
        End Function

        ''' <summary>CREATE/BACKUP/RESTORE DATABASE, RESTORE FILELISTONLY, USE and SET on a SQL Server connection; Nothing for any other statement.</summary>
        Private Function ServerStatement(ByVal conn As OleDbConnection, ByVal sql As String) As OleDbDataReader
            Const Name As String = "(?<db>\[(?:[^\]]|\]\])+\]|[^\s\[\]]+)"
            Const Disk As String = "\s+(?:from|to)\s+disk\s*=\s*N?'(?<path>(?:[^']|'')*)'"
            Dim m = Regex.Match(sql, "^create\s+database\s+" & Name & "\s*$", Opt)
            If m.Success Then
                Dim file = CatalogFile(Unquote(m.Groups("db").Value))
                If IO.File.Exists(file) Then Throw New InvalidOperationException("Database '" & Unquote(m.Groups("db").Value) & "' already exists. Choose a different database name.")
                ' CREATE DATABASE only writes an empty SQLite file; SQL Server also creates a log
                ' file and starts the new database from model.
                IO.File.WriteAllBytes(file, New Byte() {})
                Return Empty(-1)
            End If
            m = Regex.Match(sql, "^backup\s+database\s+" & Name & Disk, Opt)
            If m.Success Then
                Dim db = Unquote(m.Groups("db").Value)
                Dim target = ServerPath(m.Groups("path").Value.Replace("''", "'"))
                Dim file = CatalogFile(db)
                If Not IO.File.Exists(file) Then Throw New InvalidOperationException("Database '" & db & "' does not exist. Make sure that the name is entered correctly.")
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                ' An existing backup file is replaced; SQL Server by default appends a new backup
                ' set to it unless WITH INIT is given.
                If IO.File.Exists(target) Then IO.File.Delete(target)
                Dim source = OpenFile(file)
                Try
                    Run(source, "VACUUM INTO '" & target.Replace("'", "''") & "'")
                Finally
                    CloseFile(source)
                End Try
                Dim copy = OpenFile(target)
                Run(copy, "CREATE TABLE " & BackupInfoTable & " (logical_name TEXT)")
                Run(copy, "INSERT INTO " & BackupInfoTable & " VALUES ('" & db.Replace("'", "''") & "')")
                CloseFile(copy)
                Return Empty(-1)
            End If
            m = Regex.Match(sql, "^restore\s+filelistonly" & Disk & "\s*$", Opt)
            If m.Success Then
                Dim logical = BackupName(ServerPath(m.Groups("path").Value.Replace("''", "'")))
                ' Only three columns come back, with bare file names; SQL Server's RESTORE
                ' FILELISTONLY returns many more columns and the full paths the data and log files
                ' had.
                Dim rows As New List(Of Object()) From {
                    New Object() {logical, logical & ".mdf", "D"},
                    New Object() {logical & "_log", logical & "_log.ldf", "L"}}
                Return New OleDbDataReader({"LogicalName", "PhysicalName", "Type"}, {GetType(String), GetType(String), GetType(String)}, rows, -1)
            End If
            m = Regex.Match(sql, "^restore\s+database\s+" & Name & Disk, Opt)
            If m.Success Then
                Dim db = Unquote(m.Groups("db").Value)
                Dim source = ServerPath(m.Groups("path").Value.Replace("''", "'"))
                BackupName(source)
                Dim file = CatalogFile(db)
                If IO.File.Exists(file) AndAlso Not Regex.IsMatch(sql, "\breplace\b", Opt) Then Throw New InvalidOperationException("The database '" & db & "' already exists. Use WITH REPLACE to overwrite it.")
                ' WITH MOVE and other options are ignored: the copy always becomes the catalog's
                ' file in the server folder, where SQL Server puts the files at the paths MOVE
                ' names or the backup records.
                IO.File.Copy(source, file, True)
                Dim restored = OpenFile(file)
                Run(restored, "DROP TABLE IF EXISTS " & BackupInfoTable)
                CloseFile(restored)
                Return Empty(-1)
            End If
            m = Regex.Match(sql, "^use\s+" & Name & "\s*$", Opt)
            If m.Success Then
                Dim db = OpenCatalog(Unquote(m.Groups("db").Value))
                CloseFile(conn.Db)
                conn.Db = db
                conn.Catalog = Unquote(m.Groups("db").Value)
                Return Empty(-1)
            End If
            ' SET options are accepted and change nothing here; in SQL Server they take effect, so
            ' with SET NOCOUNT ON SqlClient's ExecuteNonQuery returns -1.
            If Regex.IsMatch(sql, "^set\s+\w+(\s+\S+)?\s+(on|off)\s*$", Opt) Then Return Empty(-1)
            Return Nothing
        End Function

        ''' <summary>The name of the database a backup file holds; throws when the file is no backup.</summary>
        Private Function BackupName(ByVal file As String) As String
            If Not IO.File.Exists(file) Then Throw New FileNotFoundException("Cannot open backup device '" & file & "'. Operating system error 2(The system cannot find the file specified.).", file)
            Dim db = OpenFile(file)
            Try
                Dim rows = Query(db, "SELECT name FROM sqlite_master WHERE name = '" & BackupInfoTable & "'")
                If rows.Count = 0 Then Throw New InvalidOperationException("The media family on device '" & file & "' is incorrectly formed.")
                Return CStr(Query(db, "SELECT logical_name FROM " & BackupInfoTable)(0)(0))
            Finally
                CloseFile(db)
            End Try
        End Function

        Private Sub ListDatabases(ByVal db As SqliteConnection)
            Run(db, "DELETE FROM temp.sysdatabases")
            Dim id = 1
            Using cmd = db.CreateCommand()
                cmd.CommandText = "INSERT INTO temp.sysdatabases VALUES (@n, @i, @f)"
                For Each entry In {"master"}.Concat(Directory.GetFiles(ServerFolder(), "*.mdf"))
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add(New SqliteParameter("@n", Path.GetFileNameWithoutExtension(entry)))
                    cmd.Parameters.Add(New SqliteParameter("@i", id))
                    cmd.Parameters.Add(New SqliteParameter("@f", entry))
                    cmd.ExecuteNonQuery()
                    id += 1
                Next
            End Using
        End Sub

#End Region

#Region "Running a statement"

        Friend Function Execute(ByVal conn As OleDbConnection, ByVal sql As String, ByVal values() As Object) As OleDbDataReader
            Dim text = sql.Trim().TrimEnd(";"c).Trim()
            If conn.Catalog IsNot Nothing Then
                Dim done = ServerStatement(conn, text)
                If done IsNot Nothing Then Return done
            End If
            Dim markers As Integer
            Dim translated As String
            Try
                translated = Translate(text, markers)
            Catch ex As NotSupportedException
                Throw New NotSupportedException(ex.Message & " SQL: " & sql, ex)
            End Try
            ' OleDb throws OleDbException for a missing parameter value; here it is
            ' InvalidOperationException.
            If markers > values.Length Then Throw New InvalidOperationException("No value given for one or more required parameters. SQL: " & sql)
            If conn.Catalog IsNot Nothing AndAlso translated.IndexOf("sysdatabases", StringComparison.OrdinalIgnoreCase) >= 0 Then ListDatabases(conn.Db)
            ' One statement at a time on a file's shared connection, whichever thread sends it.
            SyncLock conn.Db
            Try
                Using cmd = conn.Db.CreateCommand()
                    cmd.CommandText = translated
                    For i = 0 To markers - 1
                        cmd.Parameters.Add(New SqliteParameter("@p" & i, ParameterValue(values(i))))
                    Next
                    Using r = cmd.ExecuteReader()
                        Dim n = r.FieldCount
                        Dim names(n - 1) As String, declared(n - 1) As String
                        For i = 0 To n - 1
                            names(i) = r.GetName(i)
                            declared(i) = r.GetDataTypeName(i)
                        Next
                        Dim rows As New List(Of Object())
                        While r.Read()
                            Dim row(n - 1) As Object
                            For i = 0 To n - 1
                                Try
                                    row(i) = r.GetValue(i)
                                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                                    row(i) = DBNull.Value
                                End Try
                            Next
                            rows.Add(row)
                        End While
                        Dim types(n - 1) As Type
                        Dim expressions = SelectList(translated)
                        For i = 0 To n - 1
                            Dim expression As String = Nothing
                            If Not expressions.TryGetValue(names(i), expression) Then expression = names(i)
                            types(i) = If(DeclaredType(declared(i)), InferredType(rows, i, expression.ToLowerInvariant()))
                            For Each row In rows
                                row(i) = ToType(row(i), types(i))
                            Next
                        Next
                        Return New OleDbDataReader(names, types, rows, If(n = 0, r.RecordsAffected, -1))
                    End Using
                End Using
            Catch ex As SqliteException
                ' SQLite errors surface as InvalidOperationException, not as OleDbException or
                ' SqlException with their error numbers.
                Throw New InvalidOperationException(ex.Message & " SQL: " & sql, ex)
            End Try
            End SyncLock
        End Function

        Private Function ParameterValue(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is Boolean Then Return If(CBool(value), 1L, 0L)
            ' Dates go in as text to the second, so milliseconds are lost where SQL Server's
            ' datetime keeps them; Decimal goes in as Double, losing the exactness of money and
            ' decimal columns.
            If TypeOf value Is Date Then Return CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
            If TypeOf value Is Decimal OrElse TypeOf value Is Single Then Return Convert.ToDouble(value)
            Return value
        End Function

        ''' <summary>The .NET type of a declared column type, after the word before any parenthesis; Nothing when no type is declared.</summary>
        Private Function DeclaredType(ByVal declared As String) As Type
            If String.IsNullOrEmpty(declared) Then Return Nothing
            Select Case declared.Split("("c)(0).Trim().ToUpperInvariant()
                Case "BIT", "YESNO", "BOOLEAN", "LOGICAL" : Return GetType(Boolean)
                Case "DATETIME", "DATE", "SMALLDATETIME", "TIME" : Return GetType(Date)
                Case "MONEY", "CURRENCY", "DECIMAL", "NUMERIC", "SMALLMONEY" : Return GetType(Decimal)
                ' SMALLINT and TINYINT read as Int32 and TIME as DateTime here; SqlClient gives
                ' Int16, Byte and TimeSpan, and Jet's BYTE reads as Byte.
                Case "INT", "INTEGER", "LONG", "COUNTER", "AUTOINCREMENT", "SMALLINT", "TINYINT", "BYTE" : Return GetType(Integer)
                Case "BIGINT" : Return GetType(Long)
                ' REAL and SINGLE read as Double here; SqlClient gives Single for real, and Jet
                ' gives Single for SINGLE.
                Case "FLOAT", "DOUBLE", "REAL", "SINGLE" : Return GetType(Double)
                Case "IMAGE", "BLOB", "BINARY", "VARBINARY", "LONGBINARY", "OLEOBJECT" : Return GetType(Byte())
                Case Else : Return GetType(String)
            End Select
        End Function

        ''' <summary>Each output name of a select's list with the expression it names, as far as "expression as name" shows it.</summary>
        Private Function SelectList(ByVal sql As String) As Dictionary(Of String, String)
            Dim list As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            ' The first member of a compound select names and types its columns.
            sql = Regex.Replace(sql, "^(\s*select\s+\*\s+from\s*\(\s*(?=select\b))+", "", Opt)
            Dim m = Regex.Match(sql, "^\s*select\s+(distinct\s+)?", Opt)
            If Not m.Success Then Return list
            Dim depth = 0, quoted = False, last = m.Length
            For p = m.Length To sql.Length
                Dim ch = If(p < sql.Length, sql(p), ","c)
                If ch = "'"c Then quoted = Not quoted
                If quoted Then Continue For
                If ch = "("c Then depth += 1
                If ch = ")"c Then depth -= 1
                Dim atFrom = depth = 0 AndAlso Char.IsWhiteSpace(ch) AndAlso Regex.IsMatch(sql.Substring(p), "^\s+from\b", Opt)
                If depth = 0 AndAlso (ch = ","c OrElse atFrom) Then
                    Dim item = Regex.Match(sql.Substring(last, p - last), "^\s*(?<e>.*?)\s+as\s+\[?(?<n>[^\s\[\]]+)\]?\s*$", Opt)
                    If item.Success Then list(item.Groups("n").Value) = item.Groups("e").Value
                    last = p + 1
                    If atFrom Then Exit For
                End If
            Next
            Return list
        End Function

        ''' <summary>
        ''' For an expression: counts are Int32; sums, averages, quotients and other numbers with a
        ''' fraction Decimal; other whole numbers Int32 (Int64 when too large); text of the stored
        ''' date shape DateTime.
        ''' </summary>
        Private Function InferredType(ByVal rows As List(Of Object()), ByVal i As Integer, ByVal expression As String) As Type
            If expression.StartsWith("count(") Then Return GetType(Integer)
            ' SUM and AVG always read as Decimal here; SQL Server gives SUM and AVG of an int
            ' column as int.
            If Regex.IsMatch(expression, "^(sum|avg)\(") Then Return GetType(Decimal)
            ' A text constant is a text column, as in Jet, also when no row holds it.
            If expression.StartsWith("'") Then Return GetType(String)
            Dim fraction = Regex.IsMatch(expression, "\b(sum|avg|round)\(|\*1\.0/")
            Dim result As Type = Nothing
            For Each row In rows
                Dim v = row(i)
                Dim t As Type
                If TypeOf v Is DBNull Then
                    Continue For
                ElseIf TypeOf v Is Long OrElse TypeOf v Is Integer Then
                    t = If(fraction, GetType(Decimal), If(CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue, GetType(Long), GetType(Integer)))
                ElseIf TypeOf v Is Double OrElse TypeOf v Is Decimal Then
                    t = GetType(Decimal)
                ElseIf TypeOf v Is String Then
                    t = If(Regex.IsMatch(CStr(v), "^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}$"), GetType(Date), GetType(String))
                Else
                    t = v.GetType()
                End If
                If result Is Nothing OrElse result Is t Then
                    result = t
                ElseIf (result Is GetType(Integer) OrElse result Is GetType(Long) OrElse result Is GetType(Decimal)) AndAlso (t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Decimal)) Then
                    result = If(result Is GetType(Decimal) OrElse t Is GetType(Decimal), GetType(Decimal), GetType(Long))
                Else
                    Return GetType(String)
                End If
            Next
            Return If(result, GetType(Object))
        End Function

        Private Function ToType(ByVal v As Object, ByVal t As Type) As Object
            ' A Yes/No column is never null in Jet.
            If (v Is Nothing OrElse TypeOf v Is DBNull) AndAlso t Is GetType(Boolean) Then Return False
            If v Is Nothing OrElse TypeOf v Is DBNull OrElse t Is GetType(Object) OrElse v.GetType() Is t Then Return If(v, DBNull.Value)
            Dim inv = CultureInfo.InvariantCulture
            If TypeOf v Is String Then
                Dim s = CStr(v).Trim()
                If t Is GetType(Byte()) Then Return Encoding.UTF8.GetBytes(CStr(v))
                If s = "" Then Return DBNull.Value
                If t Is GetType(Boolean) Then Return s = "1" OrElse s = "-1" OrElse s.Equals("true", StringComparison.OrdinalIgnoreCase)
                If t Is GetType(Date) Then
                    Dim d As Date
                    If Date.TryParseExact(s, {DateFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF"}, inv, DateTimeStyles.None, d) OrElse Date.TryParse(s, d) Then Return d
                    Return DBNull.Value
                End If
            End If
            If t Is GetType(String) Then
                If TypeOf v Is Date Then Return CDate(v).ToString(DateFormat, inv)
                If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
                Return Convert.ToString(v, inv)
            End If
            If t Is GetType(Date) Then Return DBNull.Value
            Try
                Return Convert.ChangeType(v, t, inv)
            Catch ex As FormatException
                Return DBNull.Value
            End Try
        End Function

#End Region

#Region "Dialect"

        ''' <summary>Jet's ISNULL(x) is "x is null"; T-SQL's ISNULL(x, y) is x unless it is null.</summary>
        <SqliteFunction(Name:="pos_isnull", Arguments:=-1, FuncType:=FunctionType.Scalar)>
        Private Class PosIsNull
            Inherits SqliteFunction

            Public Overrides Function Invoke(ByVal args() As Object) As Object
                ' Jet's ISNULL(x) gives True, which Jet holds as -1; here it gives 1, as TRUE also
                ' becomes 1 in Translate.
                If args.Length = 1 Then Return If(args(0) Is Nothing OrElse TypeOf args(0) Is DBNull, 1L, 0L)
                Return If(args(0) Is Nothing OrElse TypeOf args(0) Is DBNull, args(1), args(0))
            End Function
        End Class

        ''' <summary>Text of a date in one of the shapes the code writes, as the stored shape; Nothing when it is no date.</summary>
        Private Function DateText(ByVal s As String) As String
            If Not Regex.IsMatch(s, "^\s*(\d{4}[-/]\d{1,2}[-/]\d{1,2}|\d{1,2}/\d{1,2}/\d{4})([ T]+\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?(\s*[AaPp][Mm])?)?\s*$") Then Return Nothing
            Dim d As Date
            Dim trimmed = s.Trim()
            If Date.TryParseExact(trimmed, {"yyyy-M-d H:m:s", "yyyy-M-d", "yyyy-M-d H:m", "yyyy/M/d H:m:s", "yyyy/M/d", "yyyy/M/d H:m", "yyyy-M-dTH:m:s.FFFFFFF", "yyyy-M-dTH:m:s"}, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse Date.TryParse(trimmed, d) Then
                Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
            End If
            Return Nothing
        End Function

        ''' <summary>The date of a #date# or ###date### literal starting at i, in the stored shape; Nothing when there is none.</summary>
        Private Function DateAt(ByVal sql As String, ByVal i As Integer) As String
            Dim marks = If(sql.Substring(i).StartsWith("###"), "###", "#")
            Dim j = sql.IndexOf(marks, i + marks.Length)
            If j < 0 Then Return Nothing
            Return DateText(sql.Substring(i + marks.Length, j - i - marks.Length))
        End Function

        ''' <summary>
        ''' Turns one Jet or T-SQL statement into SQLite's: literals and bracketed names are set aside
        ''' first, so the rewriting below only sees the statement's own words. markers counts the
        ''' positional parameters (? and @name), renamed @p0, @p1, ...
        ''' </summary>
        Friend Function Translate(ByVal sql As String, ByRef markers As Integer) As String
            Dim literals As New List(Of String)
            Dim names As New List(Of String)
            Dim sb As New StringBuilder
            Dim i = 0
            While i < sql.Length
                Dim ch = sql(i)
                If ch = "'"c Then
                    Dim j = i + 1
                    While j < sql.Length AndAlso (sql(j) <> "'"c OrElse (j + 1 < sql.Length AndAlso sql(j + 1) = "'"c))
                        j += If(sql(j) = "'"c, 2, 1)
                    End While
                    If sb.Length > 0 AndAlso (sb(sb.Length - 1) = "N"c OrElse sb(sb.Length - 1) = "n"c) AndAlso (sb.Length = 1 OrElse Not Char.IsLetterOrDigit(sb(sb.Length - 2))) Then sb.Length -= 1
                    Dim literal = sql.Substring(i, Math.Min(j, sql.Length - 1) - i + 1)
                    Dim asDate = If(literal.Length > 1, DateText(literal.Substring(1, literal.Length - 2)), Nothing)
                    sb.Append(ChrW(1)).Append(literals.Count).Append(ChrW(2))
                    literals.Add(If(asDate Is Nothing, literal, "'" & asDate & "'"))
                    i = j + 1
                ElseIf ch = "#"c AndAlso DateAt(sql, i) IsNot Nothing Then
                    ' #date# as Jet writes it, or ###date### as the wrappers leave it when the text holds "0.###".
                    Dim marks = If(sql.Substring(i).StartsWith("###"), "###", "#")
                    Dim j = sql.IndexOf(marks, i + marks.Length)
                    sb.Append(ChrW(1)).Append(literals.Count).Append(ChrW(2))
                    literals.Add("'" & DateAt(sql, i) & "'")
                    i = j + marks.Length
                ElseIf ch = "["c AndAlso sql.IndexOf("]"c, i + 1) > i Then
                    Dim j = sql.IndexOf("]"c, i + 1)
                    Dim name = sql.Substring(i + 1, j - i - 1)
                    If name = "*" Then
                        sb.Append("*")
                    ElseIf name.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso j + 1 < sql.Length AndAlso sql(j + 1) = "."c Then
                        j += 1
                    Else
                        sb.Append(ChrW(3)).Append(names.Count).Append(ChrW(4))
                        names.Add(name)
                    End If
                    i = j + 1
                ElseIf ch = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                    i = sql.IndexOf(vbLf, i)
                    If i < 0 Then i = sql.Length
                ElseIf ch = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                    i = sql.IndexOf("*/", i + 2)
                    i = If(i < 0, sql.Length, i + 2)
                Else
                    sb.Append(ch)
                    i += 1
                End If
            End While
            Dim m = sb.ToString().Trim()
            m = Regex.Replace(m, "\bdbo\.", "", Opt)

            If Regex.IsMatch(m, "^(create|alter|drop)\s", Opt) Then
                m = Ddl(m, names)
                markers = 0
            Else
                m = Regex.Replace(m, "^insert\s+(?!into\b)", "insert into ", Opt)
                m = Regex.Replace(m, "\bdelete\s+\*\s*from\b", "delete from", Opt)
                m = Regex.Replace(m, "\bsys\.databases\b", "sysdatabases", Opt)
                m = Regex.Replace(m, "\bisnull\s*\(", "pos_isnull(", Opt)
                m = Regex.Replace(m, "\btrue\b", "1", Opt)
                m = Regex.Replace(m, "\bfalse\b", "0", Opt)
                m = Regex.Replace(m, "\bcast\s*\(\s*(\x01\d+\x02)\s+as\s+(date|datetime|datetime2|smalldatetime)\s*\)", "$1", Opt)
                ' + beside a text literal joins text; / divides without dropping the fraction, as Jet does.
                m = Regex.Replace(m, "\s*\+\s*(?=\x01)", " || ")
                m = Regex.Replace(m, "(?<=\x01\d+\x02)\s*\+\s*", " || ")
                ' This holds for SQL Server catalogs too, where T-SQL divides two integers without
                ' a fraction, so 7/2 gives 3.5 here and 3 on the server.
                m = m.Replace("/", "*1.0/")
                m = UnionMembers(m)
                m = Top(m)
                Dim k = 0
                m = Regex.Replace(m, "\?|@\w+", Function(x) "@p" & Threading.Interlocked.Increment(k) - 1)
                markers = k
            End If
            m = Regex.Replace(m, "\x03(\d+)\x04", Function(x) "[" & names(CInt(x.Groups(1).Value)) & "]")
            Return Regex.Replace(m, "\x01(\d+)\x02", Function(x) literals(CInt(x.Groups(1).Value)))
        End Function

        ''' <summary>"select [distinct] top n ..." becomes "select [distinct] ... limit n", the limit closing that select.</summary>
        Private Function Top(ByVal m As String) As String
            Do
                Dim t = Regex.Match(m, "\bselect\s+(distinct\s+)?(top\s+(\d+)\s+)", Opt)
                If Not t.Success Then Return m
                Dim start = t.Index
                m = m.Remove(t.Groups(2).Index, t.Groups(2).Length)
                Dim p = SegmentEnd(m, t.Groups(2).Index, True)
                Dim first = start
                Dim depth = 0
                While first > 0 AndAlso Not (depth = 0 AndAlso m(first - 1) = "("c)
                    If m(first - 1) = ")"c Then depth += 1
                    If m(first - 1) = "("c Then depth -= 1
                    first -= 1
                End While
                Dim whole = m.Substring(first, SegmentEnd(m, first, False) - first)
                If Regex.IsMatch(whole, "\bunion\b", Opt) Then
                    m = m.Substring(0, start) & "select * from (" & m.Substring(start, p - start) & " limit " & t.Groups(3).Value & ") " & m.Substring(p)
                Else
                    m = m.Substring(0, p) & " limit " & t.Groups(3).Value & m.Substring(p)
                End If
            Loop
        End Function

        ''' <summary>
        ''' "(select …) union all (select …)", as Jet and SQL Server take it: SQLite takes no member of
        ''' a compound select in parentheses, so each such member becomes "select * from (select …)".
        ''' </summary>
        Private Function UnionMembers(ByVal m As String) As String
            Const Compound As String = "\b(union(\s+all)?|except|intersect)"
            For p = m.Length - 1 To 0 Step -1
                If m(p) <> "("c OrElse Not Regex.IsMatch(m.Substring(p + 1), "^\s*select\b", Opt) Then Continue For
                Dim before = m.Substring(0, p).TrimEnd()
                Dim after = m.Substring(Math.Min(SegmentEnd(m, p + 1, False) + 1, m.Length))
                If Regex.IsMatch(before, Compound & "$", Opt) OrElse ((before = "" OrElse before.EndsWith("(")) AndAlso Regex.IsMatch(after, "^\s*" & Compound, Opt)) Then
                    m = m.Insert(p, "select * from ")
                End If
            Next
            Return m
        End Function

        ''' <summary>Where the select starting at p ends: at the ")" closing its level, a "union" on its level (when atUnion), or the end.</summary>
        Private Function SegmentEnd(ByVal m As String, ByVal p As Integer, ByVal atUnion As Boolean) As Integer
            Dim depth = 0
            While p < m.Length
                If m(p) = "("c Then
                    depth += 1
                ElseIf m(p) = ")"c Then
                    If depth = 0 Then Return p
                    depth -= 1
                ElseIf atUnion AndAlso depth = 0 AndAlso (p = 0 OrElse Not Char.IsLetterOrDigit(m(p - 1))) AndAlso Regex.IsMatch(m.Substring(p), "^union\b", Opt) Then
                    Return p
                End If
                p += 1
            End While
            Return p
        End Function

#End Region

#Region "Tables"

        Private ReadOnly TextTypes As String() = {"TEXT", "MEMO", "CHAR", "NCHAR", "VARCHAR", "NVARCHAR", "NTEXT", "LONGTEXT", "STRING", "LONGCHAR"}

        ''' <summary>CREATE TABLE, ALTER TABLE ADD/DROP COLUMN, CREATE INDEX and DROP, with the column types the code and the scripts write.</summary>
        Private Function Ddl(ByVal m As String, ByVal names As List(Of String)) As String
            Dim c = Regex.Match(m, "^create\s+table\s+(?<t>\S+)\s*\((?<body>.*)\)[^)]*$", Opt)
            If c.Success Then
                Dim items = SplitTop(c.Groups("body").Value)
                Dim auto = False
                Dim columns As New List(Of String)
                For Each item In items
                    If Regex.IsMatch(item.Trim(), "^(constraint\s+\S+\s+)?(primary\s+key|unique|foreign\s+key|check)\b", Opt) Then Continue For
                    columns.Add(Column(item, names, auto))
                Next
                For Each item In items
                    If Not Regex.IsMatch(item.Trim(), "^(constraint\s+\S+\s+)?(primary\s+key|unique|foreign\s+key|check)\b", Opt) Then Continue For
                    Dim k = Regex.Replace(item.Trim(), "\b(non)?clustered\b|\bwith\s*\([^)]*\)|\bon\s+\x03\d+\x04\s*$", "", Opt)
                    If auto Then k = Regex.Replace(k, "\bprimary\s+key\b", "unique", Opt)
                    columns.Add(k)
                Next
                Return "create table " & c.Groups("t").Value & " (" & String.Join(", ", columns) & ")"
            End If
            Dim a = Regex.Match(m, "^alter\s+table\s+(?<t>\S+)\s+add\s+(?!constraint\b)(?<cols>.*)$", Opt)
            If a.Success Then
                Dim parts As New List(Of String)
                For Each item In SplitTop(Regex.Replace(a.Groups("cols").Value, "^column\s+", "", Opt))
                    parts.Add("alter table " & a.Groups("t").Value & " add column " & Column(item, names, False))
                Next
                Return String.Join("; ", parts)
            End If
            Dim x = Regex.Match(m, "^create\s+(?<u>unique\s+)?((non)?clustered\s+)?index\s+(?<n>\S+)\s+on\s+(?<t>\S+)\s*(?<c>\([^)]*\))", Opt)
            If x.Success Then Return "create " & x.Groups("u").Value & "index " & x.Groups("n").Value & " on " & x.Groups("t").Value & " " & x.Groups("c").Value
            If Regex.IsMatch(m, "^(drop\s+(table|index|view)\b|alter\s+table\s+\S+\s+drop\s+column\b)", Opt) Then Return m
            Throw New NotSupportedException("The database stand-in cannot translate this statement.")
        End Function

        Private Function SplitTop(ByVal body As String) As List(Of String)
            Dim items As New List(Of String)
            Dim depth = 0, last = 0
            For p = 0 To body.Length - 1
                If body(p) = "("c Then depth += 1
                If body(p) = ")"c Then depth -= 1
                If body(p) = ","c AndAlso depth = 0 Then
                    items.Add(body.Substring(last, p - last))
                    last = p + 1
                End If
            Next
            items.Add(body.Substring(last))
            Return items
        End Function

        ''' <summary>One column: autonumbers become INTEGER PRIMARY KEY AUTOINCREMENT, text columns compare without regard to case.</summary>
        Private Function Column(ByVal item As String, ByVal names As List(Of String), ByRef auto As Boolean) As String
            Dim d = Regex.Match(item.Trim(), "^(?<col>\S+)\s+(?<type>[^\s(]+)\s*(?<args>\([^)]*\))?(?<rest>.*)$", Opt)
            If Not d.Success Then Throw New NotSupportedException("The database stand-in cannot translate the column '" & item & "'.")
            Dim type = Regex.Replace(d.Groups("type").Value, "\x03(\d+)\x04", Function(x) names(CInt(x.Groups(1).Value)))
            Dim args = d.Groups("args").Value
            ' The length is kept only in the declared type: SQLite never enforces it, so longer
            ' text is stored whole where Jet and SQL Server refuse it.
            If Not Regex.IsMatch(args, "^\(\s*\d+\s*(,\s*\d+\s*)?\)$") Then args = ""
            Dim rest = Regex.Replace(d.Groups("rest").Value, "\bcollate\s+\S+|\bnot\s+for\s+replication\b|\browguidcol\b", "", Opt)
            Dim word = type.ToUpperInvariant()
            If Regex.IsMatch(rest, "\bidentity\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?", Opt) OrElse word = "COUNTER" OrElse word = "AUTOINCREMENT" Then
                auto = True
                ' The seed and increment of IDENTITY(seed, increment) are dropped; AUTOINCREMENT
                ' starts at 1 and steps by 1.
                rest = Regex.Replace(rest, "\bidentity\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?|\bprimary\s+key(\s+(non)?clustered)?", "", Opt)
                Return d.Groups("col").Value & " INTEGER PRIMARY KEY AUTOINCREMENT " & rest
            End If
            ' Yes/No columns start False, as in Jet, also in the rows a column is added to.
            If (word = "BIT" OrElse word = "YESNO" OrElse word = "BOOLEAN" OrElse word = "LOGICAL") AndAlso Not Regex.IsMatch(rest, "\bdefault\b", Opt) Then rest = " DEFAULT 0" & rest
            ' Words without CHAR/TEXT in them would give SQLite numeric affinity, which turns "0123" into 123.
            If word = "MEMO" OrElse word = "LONGTEXT" OrElse word = "STRING" OrElse word = "LONGCHAR" Then type = "TEXT"
            ' SQLite's NOCASE folds only ASCII letters, so Ä and ä differ here, unlike the
            ' case-insensitive comparisons of SQL Server and Jet.
            Return d.Groups("col").Value & " " & type & args & If(Array.IndexOf(TextTypes, word) >= 0, " COLLATE NOCASE ", " ") & rest
        End Function

#End Region

    End Module

End Namespace
