' Stand-in for SQL Server's osql command-line tool, as 005's create-database job runs it:
' osql -S<server> -U<user> -P<password> -d<database> -i<script>. It runs the script against the
' database stand-in (stubs/Data, SQL Server catalogs in POS_SQLSERVER_DIR), batch by batch at each
' GO line, honouring USE, and prints each failing statement's message as osql does.
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions

Module Osql

    Function Main(ByVal args() As String) As Integer
        Dim options As New Dictionary(Of Char, String)
        For i = 0 To args.Length - 1
            Dim name = args(i)
            If name.Length < 2 OrElse name(0) <> "-"c Then Continue For
            Dim value = name.Substring(2)
            If value = "" AndAlso i + 1 < args.Length AndAlso Not args(i + 1).StartsWith("-") Then
                i += 1
                value = args(i)
            End If
            options(name(1)) = value
        Next
        Dim script As String = Nothing
        If Not options.TryGetValue("i"c, script) Then
            Console.WriteLine("usage: osql -S<server> -U<login id> -P<password> -d<database> -i<input file>")
            Return 1
        End If
        If Not File.Exists(script) Then script = SqlDialect.LocalPath(script)
        If Not File.Exists(script) Then
            Console.WriteLine("[SQL Server]Cannot open input file - " & options("i"c))
            Return 1
        End If
        Dim database As String = Nothing
        ' Without -d this opens master, whereas osql uses the login's default database.
        If Not options.TryGetValue("d"c, database) Then database = "master"
        Dim server As String = Nothing
        options.TryGetValue("S"c, server)
        ' The -U and -P values are never used here, so no login is sent; osql signs in with them.
        Dim connection As New OleDbConnection("Provider=SQLOLEDB;Data Source=" & server & ";Initial Catalog=" & database)
        Try
            connection.Open()
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return 1
        End Try
        Dim batch As New Text.StringBuilder
        For Each line In File.ReadAllLines(script)
            If line.Trim().Equals("GO", StringComparison.OrdinalIgnoreCase) Then
                RunBatch(connection, batch.ToString())
                batch.Clear()
            Else
                batch.AppendLine(line)
            End If
        Next
        RunBatch(connection, batch.ToString())
        connection.Close()
        Return 0
    End Function

    ''' <summary>A batch's statements: leading USE lines, then the rest split at the semicolons outside literals.</summary>
    Private Sub RunBatch(ByVal connection As OleDbConnection, ByVal batch As String)
        Dim use = Regex.Match(batch, "^\s*use\s+(\[[^\]]+\]|[^\s;]+)\s*;?[ \t]*(\r?\n|$)", RegexOptions.IgnoreCase)
        While use.Success
            Run(connection, use.Value)
            batch = batch.Substring(use.Length)
            use = Regex.Match(batch, "^\s*use\s+(\[[^\]]+\]|[^\s;]+)\s*;?[ \t]*(\r?\n|$)", RegexOptions.IgnoreCase)
        End While
        Dim quoted = False, last = 0
        For p = 0 To batch.Length
            If p < batch.Length AndAlso batch(p) = "'"c Then quoted = Not quoted
            ' Each statement between unquoted semicolons runs as its own command, whereas osql
            ' sends each GO batch to the server whole.
            If p = batch.Length OrElse (batch(p) = ";"c AndAlso Not quoted) Then
                Dim statement = batch.Substring(last, p - last)
                If Regex.Replace(statement, "--[^\n]*|/\*.*?\*/", "", RegexOptions.Singleline).Trim() <> "" Then Run(connection, statement)
                last = p + 1
            End If
        Next
    End Sub

    Private Sub Run(ByVal connection As OleDbConnection, ByVal statement As String)
        Try
            Dim command As New OleDbCommand(statement, connection)
            Dim affected = command.ExecuteNonQuery()
            If affected > 0 Then Console.WriteLine("(" & affected & " row" & If(affected = 1, "", "s") & " affected)")
        Catch ex As Exception
            Console.WriteLine("Msg 50000, Level 16, State 1: " & ex.Message)
        End Try
    End Sub

End Module
