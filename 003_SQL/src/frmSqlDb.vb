' A Windows form that manages a SQL Server database over one OLE DB connection through the
' SQLOLEDB provider: it creates a database and fills it from a version-specific script, backs a
' database up, or restores one from a .bak file. Every action starts with Test_Link, which opens
' _DBConn against master. Check_Dbname_Exist then runs on that open connection, so the order is
' fixed. Creation runs CREATE DATABASE, closes the connection, writes the USE-prefixed script to
' New_Sql_FN, and then hands that file to osql. Backup and restore send their T-SQL directly on
' the connection Test_Link opened.
Imports System.Data.SqlClient
Imports System.Data.OleDb 'ole db
Imports System.IO

Public Class frmSqlDb

    ''' <summary>
    ''' Shared by every method; Test_Link replaces it with a new connection to master, and
    ''' Creat_New_Sql_FN or FormClosing closes it.
    ''' </summary>
    Dim _DBConn As New OleDbConnection 'ole db
    ''' <summary>
    ''' Rebuilt before each statement; each method sets text, connection and timeout itself, so no
    ''' earlier setting carries over.
    ''' </summary>
    Dim _DBCmd As OleDbCommand

    ''' <summary>
    ''' Holds the last connection string Test_Link built, which always points at master, not at the
    ''' target database.
    ''' </summary>
    Dim sConnString As String = ""

    Private Sub frmCreatSqlDb_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Backup and restore leave the connection open, so it is closed here.
        If _DBConn.State = ConnectionState.Open Then
            _DBConn.Close()
        End If
    End Sub

    Private Sub frmCreatSqlDb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The version picked here decides both the catalog view Check_Dbname_Exist queries and the
        ' script template Creat_New_Sql_FN reads.
        cmbDbVer.Items.Clear()
        cmbDbVer.Items.Add("sql server 2000")
        cmbDbVer.Items.Add("sql server 2005")
        cmbDbVer.Items.Add("sql server 2008")
        cmbDbVer.Text = "sql server 2008"

        TxtSQLDBname.Text = SQl_Default_DbName
    End Sub

    ''' <summary>
    ''' Returns True only with an open connection to master; each failure path has already shown its
    ''' own message, so callers just stop.
    ''' </summary>
    Private Function Test_Link() As Boolean
        Try
            '建立SQL数据库连接字符串
            If _DBConn.State = ConnectionState.Open Then _DBConn.Close()

            ' Server, database name and user must be non-empty, but the password may be blank.
            If TxtSQLServerName.Text = "" Then
                MessageBox.Show("服务器地址没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If TxtSQLDBname.Text = "" Then
                MessageBox.Show("数据库名称没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If TxtSQLUsername.Text = "" Then
                MessageBox.Show("登录用户名没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            ' The database name is checked for emptiness but not placed in the connection, because
            ' the target database may not exist yet.
            Dim _Builder As New OleDbConnectionStringBuilder
            _Builder.Provider = "SQLOLEDB"
            _Builder("Data Source") = TxtSQLServerName.Text
            _Builder("User ID") = TxtSQLUsername.Text
            _Builder("Initial Catalog") = "master" '先测试连接服务器，在master是不会被删除的库里测试，最后再尝试连接主库
            _Builder("connect Timeout") = "10"
            ' A blank password is left out of the string rather than sent as an empty value.
            If Not TxtSQLPassword.Text = "" Then
                _Builder("password") = TxtSQLPassword.Text
            End If
            sConnString = _Builder.ConnectionString

            Me.Cursor = Cursors.WaitCursor
            ' A fresh connection object is made on every test, so a call made while one is open
            ' replaces it.
            _DBConn = New OleDbConnection(sConnString)
            _DBConn.Open()

            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("服务器连接失败，请检查是否填写正确！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' This runs on every return, including the Return True inside Try, so the wait cursor
            ' never stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' 检查SQL数据库的DbName是否已存在
    ''' </summary>
    ''' <param name="DbName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Check_Dbname_Exist(ByVal DbName As String) As Boolean
        ' Needs _DBConn already open from Test_Link; it returns True when the catalog has at least
        ' one row whose name matches DbName.
        Dim _DBDataReader As OleDbDataReader = Nothing
        Dim _SQL As String
        Try
            _SQL = ""
            ' SQL Server 2000 only has sysdatabases, so that choice uses the older view and every
            ' other choice uses sys.databases.
            Select Case cmbDbVer.Text.ToUpper
                Case "sql server 2000".ToUpper
                    _SQL = "select * from sysdatabases where name = ?"
                Case Else
                    '用select * from  sys.databases where name = 'TEST' ;能不区分大小写在数据库中查到sys.databases中的相关所选库名字'TEST'
                    '用select * from  sys.databases where name collate Chinese_PRC_CS_AS_WS = 'TEST' ;能区分大小写查。
                    _SQL = "select * from sys.databases where name = ?"
            End Select

            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = _SQL
            ' OLE DB binds positional "?" markers in the order parameters are added, so the name
            ' is passed as data and not spliced into the SQL.
            _DBCmd.Parameters.AddWithValue("?", DbName)
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            _DBDataReader = _DBCmd.ExecuteReader()

            ' Only the presence of a row matters; the reader is closed in Finally before the
            ' connection is reused.
            Return _DBDataReader.HasRows
        Catch ex As Exception
            MessageBox.Show("检查数据库是否存在失败！" & vbCrLf & ex.Message)
            ' A failed query reads as "does not exist", so the create path goes on and the backup
            ' path reports the database as missing.
            Return False
        Finally
            If Not IsNothing(_DBDataReader) Then _DBDataReader.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs four steps in order, and each step stops the chain on failure: connect, refuse an
    ''' existing name, create the empty database and write the script, then run the script with
    ''' osql.
    ''' </summary>
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click

        If Not Test_Link() Then
            Exit Sub
        End If

        If Check_Dbname_Exist(TxtSQLDBname.Text) = True Then
            MessageBox.Show("数据库名已存在，请录入新的数据库名！")
            Exit Sub
        End If
        If Not Creat_New_Sql_FN(TxtSQLDBname.Text) Then
            Exit Sub
        End If
        If Not Run_osql_exe() Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' 在软件目录下生成建立sql数据库的脚本文件
    ''' </summary>
    ''' <param name="DbName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Creat_New_Sql_FN(ByVal DbName As String) As Boolean
        ' The template check comes before CREATE DATABASE, so a missing template stops the flow
        ' before any empty database is created on the server.
        Dim _SQL As String

        Dim sDbSqlScriptFN As String = ""
        sDbSqlScriptFN = Application.StartupPath & "\sql数据库\"
        ' Any text other than the 2000 or 2005 entries falls through to the 2008 template.
        Select Case cmbDbVer.Text.ToUpper
            Case "sql server 2000".ToUpper
                sDbSqlScriptFN = sDbSqlScriptFN & "sqldb_2000.sql"
            Case "sql server 2005".ToUpper
                sDbSqlScriptFN = sDbSqlScriptFN & "sqldb_2005.sql"
            Case Else
                sDbSqlScriptFN = sDbSqlScriptFN & "sqldb_2008.sql"
        End Select

        '检查要创建主库的脚本文件是否存在
        If Not IO.File.Exists(sDbSqlScriptFN) Then
            MsgBox("建立数据库的文件不存在！" & vbCrLf & "文件要求：" & sDbSqlScriptFN)
            Return False
        End If

        Try
            _SQL = ""
            ' Doubling closing brackets keeps the name inside the bracket quoting, so a]b becomes
            ' [a]]b].
            _SQL = "CREATE DATABASE  [" & DbName.Replace("]", "]]") & "]"

            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = _SQL
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            _DBCmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("创建数据库失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            _DBCmd = Nothing
            ' The connection is closed whether or not creation worked, so a later action must call
            ' Test_Link again.
            If _DBConn.State = Data.ConnectionState.Open Then _DBConn.Close()
        End Try

        '生成在SQL数据库上创建新主库的脚本
        Try
            Dim sScriptStr As String = ""
            ' The template is read as UTF-16 and written back the same way, so the output file
            ' keeps the template's encoding.
            Dim _Reader As New StreamReader(sDbSqlScriptFN, System.Text.Encoding.Unicode)
            If Not _Reader Is Nothing Then
                'SQL脚本txt文件内容转到字符串里
                sScriptStr = _Reader.ReadToEnd()
                _Reader.Close()
            End If
            ' The USE line makes the script's objects land in the new database.
            sScriptStr = "USE [" & TxtSQLDBname.Text.Replace("]", "]]") & "]" & vbCrLf & sScriptStr
            ' False means New_Sql_FN is overwritten on each run rather than appended to.
            Dim _StreamWriter As New StreamWriter(New_Sql_FN, False, System.Text.Encoding.Unicode)
            '把字符内容存入txt
            _StreamWriter.WriteLine(sScriptStr)
            _StreamWriter.Flush()
            _StreamWriter.Close()
            _StreamWriter.Dispose()
            Return True
        Catch ex As Exception
            MsgBox("操作sql脚本失败！", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 为命令行参数加上引号
    ''' </summary>
    Private Function Quote_Arg(ByVal sValue As String) As String
        ' Wraps the value in double quotes and backslash-escapes inner quotes, so ab"c becomes
        ' "ab\"c".
        Return """" & sValue.Replace("""", "\""") & """"
    End Function

    ''' <summary>
    ''' 以命令行方式使用osql执行新库的脚本
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Run_osql_exe() As Boolean
        Try
            Dim sCmd As String = ""
            ' Server, user, password and database are each quoted, so values with spaces reach
            ' osql as single arguments.
            sCmd = sCmd & " -S" & Quote_Arg(TxtSQLServerName.Text) 'ip地址
            sCmd = sCmd & " -U" & Quote_Arg(TxtSQLUsername.Text) 'sql用户名
            ' The -P switch is always sent, even when the password is blank, in which case it
            ' becomes -P"".
            sCmd = sCmd & " -P" & Quote_Arg(TxtSQLPassword.Text) 'sql密码 
            '注意当登陆控制设置为"windows 身份验证"方式时，密码开头的-P后面不能空格 
            sCmd = sCmd & " -d" & Quote_Arg(TxtSQLDBname.Text) '登陆到那个数据库
            ' The script path is wrapped in quotes directly instead of through Quote_Arg.
            sCmd = sCmd & " -i""" & New_Sql_FN & """" '指定sql脚本文件
            ' Waits for osql to finish and checks its exit code. The script's output is not read
            ' here.
            Dim _Proc As Process = Process.Start("osql", sCmd)
            _Proc.WaitForExit()
            ' A non-zero exit code is the only failure signal, so script errors count only if osql
            ' reports them through its exit code.
            If _Proc.ExitCode <> 0 Then
                MessageBox.Show("使用osql执行创建SQL数据库的脚本失败！" & vbCrLf & "ExitCode: " & _Proc.ExitCode)
                Return False
            End If
            MessageBox.Show("创建数据库操作成功！" & vbCrLf & vbCrLf & "您可以现在打开大洋软件--选择数据库类型:Sql Server ，进行连接使用")
            Return True
        Catch ex As Exception
            MessageBox.Show("使用osql执行创建SQL数据库的脚本失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Refuses to back up a database that the catalog check cannot find, and asks for confirmation
    ''' before running anything.
    ''' </summary>
    Private Sub BtnBak_Sql_Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBak_Sql_Db.Click
        Try

            If Not Test_Link() Then
                Exit Sub
            End If
            If Check_Dbname_Exist(TxtSQLDBname.Text) = False Then
                MessageBox.Show("数据库：" & TxtSQLDBname.Text & " 不存在，不能备份！")
                Exit Sub
            End If

            If MessageBox.Show("这个备份是将数据库备份到服务器电脑的D盘，您现在确认要备份吗？", "备份", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' BACKUP is run by the server, so this d: path is on the server machine; the timestamp
            ' down to seconds keeps each backup file name distinct.
            Dim sBakFN As String = "d:" & "\SQL数据库备份_" & TxtSQLDBname.Text & "_" & Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".bak"

            Me.Cursor = Cursors.WaitCursor

            ' Quotes in the path are doubled for the string literal, brackets in the name are
            ' doubled, and WITH FORMAT starts new media in the target file.
            Dim _SQL As String = ""
            '将数据库备份到d盘
            _SQL = "BACKUP DATABASE [" & TxtSQLDBname.Text.Replace("]", "]]") & "] TO DISK='" & sBakFN.Replace("'", "''") & "'  WITH Format"
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = _SQL
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            _DBCmd.ExecuteNonQuery()

            Me.Cursor = Cursors.Default
            MessageBox.Show("备份成功！" & vbCrLf & "备份文件：" & vbCrLf & sBakFN)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("备份sql数据库失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores only under a name that does not exist yet; the logical file names are read from the
    ''' backup first, so MOVE can send the files to new paths.
    ''' </summary>
    Private Sub BtnRestore_Sql_Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRestore_Sql_Db.Click
        Dim _DBDataReader As OleDbDataReader = Nothing

        Try
            If Not Test_Link() Then
                Exit Sub
            End If
            If Check_Dbname_Exist(TxtSQLDBname.Text) = True Then
                MessageBox.Show("数据库：" & TxtSQLDBname.Text & " 已存在，不能恢复！")
                Exit Sub
            End If

            Dim sBakFN As String = ""
            Dim _OpenFileDialog As New OpenFileDialog
            _OpenFileDialog.InitialDirectory = "c:\"
            _OpenFileDialog.Title = "选择SQL数据库的备份文件"
            _OpenFileDialog.Filter = "SQL数据库备份文件|*.bak|所有文件|*.*"
            _OpenFileDialog.FilterIndex = 1
            ' Cancelling the dialog ends the restore before any SQL is sent.
            If _OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                sBakFN = _OpenFileDialog.FileName
            Else
                Exit Sub
            End If

            Dim _sSQL As String = ""
            ' RESTORE FILELISTONLY returns one row per file in the backup, with a LogicalName
            ' column.
            _sSQL = "restore filelistonly from disk='" & sBakFN.Replace("'", "''") & "'"
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = _sSQL
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            _DBDataReader = _DBCmd.ExecuteReader()

            '逻辑文件名
            Dim sLogicalName As String = ""
            ' The last logical name without "_log" is kept, so rows Shop and Shop_log leave
            ' sLogicalName as Shop.
            While _DBDataReader.Read
                If _DBDataReader("LogicalName").IndexOf("_log") = -1 Then
                    sLogicalName = _DBDataReader("LogicalName")
                End If
            End While
            _DBDataReader.Close()

            'MDF,LDF的文件路径固定在应用程序下，和新库同名
            Dim sMdfFN As String = Application.StartupPath & "\" & TxtSQLDBname.Text & ".mdf"
            ' The server performs the restore, so both paths must be valid and writable on the
            ' server machine.
            Dim sLdfFN As String = Application.StartupPath & "\" & TxtSQLDBname.Text & ".ldf"

            Me.Cursor = Cursors.WaitCursor

            '恢复数据库
            _sSQL = "RESTORE DATABASE [" & TxtSQLDBname.Text.Replace("]", "]]") & "] FROM DISK='" & sBakFN.Replace("'", "''") & "'  with move '" & sLogicalName.Replace("'", "''") & "' " & " to '" & sMdfFN.Replace("'", "''") & "' " & " ,move '" & sLogicalName.Replace("'", "''") & "_log" & "' to '" & sLdfFN.Replace("'", "''") & "'"
            ' The log file is moved under sLogicalName & "_log", so this works only when the
            ' backup's log logical name follows that pattern.
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = _sSQL
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            ' The RESTORE runs through a reader, which Finally closes.
            _DBDataReader = _DBCmd.ExecuteReader()

            ' The success message shows the startup folder where the .mdf and .ldf were placed.
            Me.Cursor = Cursors.Default
            MessageBox.Show("恢复成功！" & vbCrLf & "数据库存放在：" & Application.StartupPath)
        Catch ex As Exception
            MessageBox.Show("恢复sql数据库失败！" & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            ' This closes the reader from either query, whichever is still open.
            If Not IsNothing(_DBDataReader) Then _DBDataReader.Close()
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub btnTestLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestLink.Click
        ' Only success needs a message here, because Test_Link already reports each failure.
        If Test_Link() = True Then
            MessageBox.Show("连接到服务器成功！")
        Else
        End If
    End Sub
End Class
