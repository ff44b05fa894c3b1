' A Windows Forms dialog that creates, backs up and restores a SQL Server database over OLE DB.
' Each button handler first calls Test_Link, which checks the form fields, connects to master and
' leaves the shared connection in _DBConn open; Check_Dbname_Exist then queries the catalog on
' that same connection. Creation runs CREATE DATABASE and closes the connection. It then puts a
' USE line in front of a script chosen by the selected version, writes the result to New_Sql_FN,
' and hands that file to osql. Backup and restore send BACKUP and RESTORE statements on the open
' connection, and the connection is closed when the form closes.
Imports System.Data.OleDb
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Public Class frmSqlDb
    ''' <summary>
    ''' Every query here runs on this connection, so Test_Link must have opened it first. Test_Link
    ''' replaces it with a new object on each call.
    ''' </summary>
    Private _DBConn As New OleDbConnection
    ''' <summary>
    ''' Shared command object, rebuilt before each statement and pointed at _DBConn.
    ''' </summary>
    Private _DBCmd As OleDbCommand
    ''' <summary>
    ''' Holds the last connection string built by Test_Link.
    ''' </summary>
    Private sConnString As String = ""
    Private Sub frmCreatSqlDb_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _DBConn.State = ConnectionState.Open Then
            _DBConn.Close()
        End If
    End Sub
    Private Sub frmCreatSqlDb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbDbVer.Items.Clear()
        cmbDbVer.Items.Add("sql server 2005")
        cmbDbVer.Items.Add("sql server 2008")
        cmbDbVer.Items.Add("sql server 2016")
        cmbDbVer.Text = "sql server 2016"
        TxtSQLDBname.Text = SQl_Default_DbName
    End Sub
    ''' <summary>
    ''' Wraps a name in brackets and doubles any closing bracket, so "a]b" becomes "[a]]b]" and the
    ''' name cannot end the identifier early.
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
    Private Shared Function QuoteArg(ByVal value As String) As String
        ' Quotes a command-line argument. Backslashes before a quote are doubled and the quote is
        ' escaped, so a"b becomes "a\"b". Trailing backslashes are doubled so they do not escape
        ' the closing quote, so C:\dir\ becomes "C:\dir\\".
        Return """" & Regex.Replace(Regex.Replace(value, "(\\*)""", "$1$1\"""), "(\\+)$", "$1$1") & """"
    End Function
    ''' <summary>
    ''' Returns True only with _DBConn open. Any earlier connection is closed first. Server,
    ''' database name and user are required; on a blank field or a connection error a message is
    ''' shown and False is returned.
    ''' </summary>
    Private Function Test_Link() As Boolean
        Try
            If _DBConn.State = ConnectionState.Open Then
                _DBConn.Close()
            End If
            If Me.TxtSQLServerName.Text = "" Then
                MessageBox.Show("服务器地址没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            If Me.TxtSQLDBname.Text = "" Then
                MessageBox.Show("数据库名称没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            If Me.TxtSQLUsername.Text = "" Then
                MessageBox.Show("登录用户名没有填写！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            ' The builder quotes values that contain separators, so typed text cannot add extra
            ' keys to the connection string.
            Dim builder As New System.Data.Common.DbConnectionStringBuilder
            builder("Provider") = "SQLOLEDB"
            builder("Data Source") = Me.TxtSQLServerName.Text
            builder("User ID") = Me.TxtSQLUsername.Text
            ' Connects to master rather than the target database, because that database may not
            ' exist yet when it is about to be created.
            builder("Initial Catalog") = "master"
            builder("connect Timeout") = "10"
            ' A blank password leaves the key out entirely.
            If Me.TxtSQLPassword.Text <> "" Then
                builder("password") = Me.TxtSQLPassword.Text
            End If
            sConnString = builder.ConnectionString
            Me.Cursor = Cursors.WaitCursor
            _DBConn = New OleDbConnection(sConnString)
            _DBConn.Open()
            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("服务器连接失败，请检查是否填写正确！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' Restores the cursor on the success path too, since Finally also runs after Return
            ' True.
            Me.Cursor = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Needs an open _DBConn. It returns True when the catalog has a row with this name; a query
    ''' error is reported and also yields False.
    ''' </summary>
    Private Function Check_Dbname_Exist(ByVal DbName As String) As Boolean
        Dim dr As OleDbDataReader = Nothing
        Try
            Dim sCmd As String = ""
            Select Case cmbDbVer.Text.ToUpper()
                Case "sql server 2000".ToUpper
                    sCmd = "select * from sysdatabases where name = ?"
                Case Else
                    sCmd = "select * from sys.databases where name = ?"
            End Select
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = sCmd
            ' OLE DB binds parameters by position to the ? marker, so only the order matters here,
            ' not the "@name" label.
            _DBCmd.Parameters.AddWithValue("@name", DbName)
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            dr = _DBCmd.ExecuteReader()
            ' HasRows is read before Finally closes the reader.
            Return dr.HasRows
        Catch ex As Exception
            MessageBox.Show("检查数据库是否存在失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(dr) Then
                dr.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Each step runs only if the one before succeeded: connect, make sure the name is free, create
    ''' the database and script, then run osql.
    ''' </summary>
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        If Not Me.Test_Link Then
            Exit Sub
        End If
        If Check_Dbname_Exist(TxtSQLDBname.Text) Then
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
    Private Function Creat_New_Sql_FN(ByVal DbName As String) As Boolean
        Dim sqlFnPath As String = "" '操作数据脚本的路径
        ' The script comes from a subfolder of the application folder. Any version text not
        ' matched below falls to the 2016 script.
        sqlFnPath = System.Windows.Forms.Application.StartupPath & "\sql数据库\"
        Select Case cmbDbVer.Text.ToUpper()
            Case "sql server 2000".ToUpper
                sqlFnPath += "sqldb_2000.sql"
            Case "sql server 2005".ToUpper
                sqlFnPath += "sqldb_2005.sql"
            Case "sql server 2008".ToUpper
                sqlFnPath += "sqldb_2008.sql"
            Case Else
                sqlFnPath += "sqldb_2016.sql"
        End Select

        Dim myStr As String = ""
        Dim sCmd As String = ""
        ' The script is checked before CREATE DATABASE runs, so a missing file does not leave an
        ' empty database behind.
        If Not System.IO.File.Exists(sqlFnPath) Then
            MsgBox("建立数据库的文件不存在！" & vbCrLf & "文件要求：" & sqlFnPath)
            Creat_New_Sql_FN = False
            Exit Function
        End If
        Try
            sCmd = ""
            sCmd = "CREATE DATABASE  " & QuoteName(DbName) & ""
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = sCmd
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            _DBCmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("创建数据库失败！" & vbCrLf & ex.Message)
            Creat_New_Sql_FN = False
            Exit Function
        Finally
            ' The connection is closed whether or not the create succeeded. osql later opens its
            ' own session.
            _DBCmd = Nothing
            If _DBConn.State = ConnectionState.Open Then
                _DBConn.Close()
            End If
        End Try

        Try
            myStr = ""
            Dim sr As StreamReader
            ' The script is read with UTF-16 as the encoding and written back the same way.
            sr = New StreamReader(sqlFnPath, System.Text.Encoding.Unicode)
            If Not sr Is Nothing Then
                myStr = sr.ReadToEnd
                sr.Close()
            End If

            ' The USE line makes the script's statements run in the new database rather than the
            ' login's default one.
            myStr = "USE " & QuoteName(TxtSQLDBname.Text) & vbCrLf & myStr

            Dim sw As System.IO.StreamWriter '声明StreamWriter 
            ' Passing False overwrites New_Sql_FN instead of appending, so each run writes a fresh
            ' script.
            sw = New System.IO.StreamWriter(New_Sql_FN, False, System.Text.Encoding.Unicode) '创建数据流，如果已经存在，则替换 
            sw.WriteLine(myStr) '写入
            sw.Flush() '释放内存缓冲区 
            sw.Close() '关闭数据流 
            sw.Dispose()
            Creat_New_Sql_FN = True
        Catch ex As Exception
            MsgBox("操作sql脚本失败！", MsgBoxStyle.Critical)
            Creat_New_Sql_FN = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Builds the osql arguments, quoting each field with QuoteArg. The script path is only wrapped
    ''' in quotes. For example, server srv and user sa give -S"srv" -U"sa", and a blank password
    ''' gives -P"".
    ''' </summary>
    Private Function Run_osql_exe() As Boolean
        Try
            Dim sCmd As String = ""
            sCmd = ""
            sCmd += " -S" & QuoteArg(Me.TxtSQLServerName.Text)
            sCmd += " -U" & QuoteArg(Me.TxtSQLUsername.Text)
            sCmd += " -P" & QuoteArg(Me.TxtSQLPassword.Text)
            sCmd += " -d" & QuoteArg(Me.TxtSQLDBname.Text)
            sCmd += " -i" & """" & New_Sql_FN & """"

            ' Waits for osql to finish and checks its exit code, so the message below comes only
            ' once the script has run. The script's output is not read here.
            Dim proc As System.Diagnostics.Process = System.Diagnostics.Process.Start("osql", sCmd)
            '说明 用户可以调用osql命令来完成创建数据库。各参数的解释如下：－S —要连接的数据库所在的服务器
            '－U —连接数据库所用的用户名，－P —连接数据库所用的密码
            '－d —要连接的数据库，－i —要执行的sql脚本文件
            proc.WaitForExit()
            ' Only exit code 0 counts as success; any other code is shown to the user.
            If proc.ExitCode <> 0 Then
                MessageBox.Show("使用osql执行创建SQL数据库的脚本失败！" & vbCrLf & "ExitCode: " & proc.ExitCode)
                Return False
            End If
            MessageBox.Show("创建数据库操作成功！" & vbCrLf & vbCrLf & "您可以现在打开星河系统--选择数据库类型:Sql Server ，进行连接使用")
            Return True
        Catch ex As Exception
            MessageBox.Show("使用osql执行创建SQL数据库的脚本失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Needs the database to exist. BACKUP runs on the server, so the D: path means the server's
    ''' drive, not the client's.
    ''' </summary>
    Private Sub BtnBak_Sql_Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBak_Sql_Db.Click
        Try
            If Not Me.Test_Link Then
                Exit Sub
            End If
            If Not Me.Check_Dbname_Exist(TxtSQLDBname.Text) Then
                MessageBox.Show("数据库：" & TxtSQLDBname.Text & " 不存在，不能备份！")
                Exit Sub
            End If
            If MessageBox.Show("这个备份是将数据库备份到服务器电脑的D盘，您现在确认要备份吗？", "备份", MessageBoxButtons.YesNo) = DialogResult.No Then
                Exit Sub
            End If
            Dim mDir As String = "d:" '默认备份到d盘
            ' The file name is built from the database name plus a timestamp down to seconds, as
            ' in SQL数据库备份_demo_yyyy_MM_dd_HH_mm_ss.bak.
            mDir = mDir & "\SQL数据库备份_" & Me.TxtSQLDBname.Text & "_" & Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".bak"
            Me.Cursor = Cursors.WaitCursor
            Dim pSQL As String = ""
            ' Single quotes in the path are doubled inside the string literal. WITH FORMAT writes
            ' a new media header on the backup file.
            pSQL = "BACKUP DATABASE " & QuoteName(Me.TxtSQLDBname.Text) & " TO DISK='" & mDir.Replace("'", "''") & "'  WITH Format"
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = pSQL
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            _DBCmd.ExecuteNonQuery()

            Me.Cursor = Cursors.Default
            MessageBox.Show("备份成功！" & vbCrLf & "备份文件：" & vbCrLf & mDir)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("备份sql数据库失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Needs the target name to be unused. The backup file is picked on this machine but read by
    ''' the server, as are the destination file paths.
    ''' </summary>
    Private Sub BtnRestore_Sql_Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRestore_Sql_Db.Click
        Dim dr As OleDbDataReader = Nothing
        Try
            If Not Me.Test_Link Then
                Exit Sub
            End If
            If Me.Check_Dbname_Exist(TxtSQLDBname.Text) Then
                MessageBox.Show("数据库：" & TxtSQLDBname.Text & " 已存在，不能恢复！")
                Exit Sub
            End If
            Dim mDir As String = ""
            Dim ofdlg As New OpenFileDialog
            ofdlg.InitialDirectory = "c:\"
            ofdlg.Title = "选择SQL数据库的备份文件"
            ofdlg.Filter = "SQL数据库备份文件|*.bak|所有文件|*.*"
            ofdlg.FilterIndex = 1
            If ofdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                mDir = ofdlg.FileName
            Else
                Exit Sub
            End If

            Dim pCmd As String = ""
            ' FILELISTONLY returns one row per logical file in the backup without restoring
            ' anything.
            pCmd = "restore filelistonly from disk='" & mDir.Replace("'", "''") & "'"
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = pCmd
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            dr = _DBCmd.ExecuteReader()
            Dim srcName As String = ""
            ' The last logical name not containing "_log" is taken as the data file. The check is
            ' case-sensitive.
            While dr.Read
                If dr("LogicalName").IndexOf("_log") = -1 Then
                    srcName = dr("LogicalName")
                End If
            End While
            ' The reader is closed here because the restore below runs on the same connection.
            dr.Close()
            ' The data and log files are placed in the application folder and named after the new
            ' database.
            Dim destMDF As String = System.Windows.Forms.Application.StartupPath & "\" & TxtSQLDBname.Text & ".mdf"
            Dim destLDF As String = System.Windows.Forms.Application.StartupPath & "\" & TxtSQLDBname.Text & ".ldf"

            Me.Cursor = Cursors.WaitCursor
            pCmd = "RESTORE DATABASE " & QuoteName(TxtSQLDBname.Text) & " FROM DISK='" & mDir.Replace("'", "''") & "'  with " & _
            "move '" & srcName.Replace("'", "''") & "'  to '" & destMDF.Replace("'", "''") & "'  " & _
            ",move '" & srcName.Replace("'", "''") & "_log' to '" & destLDF.Replace("'", "''") & "'"
            '恢复某个sql数据库
            _DBCmd = New OleDbCommand
            _DBCmd.CommandText = pCmd
            _DBCmd.Connection = _DBConn
            _DBCmd.CommandTimeout = Con_CommandTimeout
            ' The restore is run through ExecuteReader; the reader it returns is closed in
            ' Finally.
            dr = _DBCmd.ExecuteReader()

            Me.Cursor = Cursors.Default
            MessageBox.Show("恢复成功！" & vbCrLf & "数据库存放在：" & System.Windows.Forms.Application.StartupPath)
        Catch ex As Exception
            MessageBox.Show("恢复sql数据库失败！" & vbCrLf & ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            If Not IsNothing(dr) Then
                dr.Close()
            End If
        End Try

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Closing raises FormClosing, which closes any open connection.
        Me.Close()
    End Sub

    Private Sub btnTestLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestLink.Click
        ' On success the connection is left open until the next action or until the form closes.
        If Test_Link() Then
            MessageBox.Show("连接到服务器成功！")
        End If
    End Sub
End Class
