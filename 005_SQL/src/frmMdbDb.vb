' A form for backing up and restoring two Access database files that sit in the folder shown in
' TxtDbPath. Backup copies both files into MdbDb_Bak_Path. Restore copies a chosen main backup
' over the main file. If the system backup sits beside it, restore copies that too, then opens the
' restored system file through Jet OLE DB and writes the current folder and an upgrade flag into
' its 新系统信息 table. Only restore uses the connection and command fields, and it closes the
' connection in Finally.
Imports System.Data.OleDb
Imports System.IO
Public Class frmMdbDb
    Private _DBConn As New OleDbConnection
    Private _DBCmd As OleDbCommand
    Private sConnString As String = ""

    Private Sub frmMdbDb_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Both backup and restore build their paths as this text & "\" & file name, so the folder
        ' defaults to the application's startup directory.
        TxtDbPath.Text = Application.StartupPath
    End Sub


    Private Sub BtnSelectFile_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnSelectFile.Click
        Dim fb As New FolderBrowserDialog
        fb.Description = "选择数据库文件存放的路径"
        fb.SelectedPath = TxtDbPath.Text
        Dim dres As Integer = fb.ShowDialog()
        fb.Dispose()
        ' A result of 1 is DialogResult.OK; a cancelled dialog leaves the folder text unchanged.
        If dres = 1 Then TxtDbPath.Text = fb.SelectedPath Else Exit Sub
    End Sub

    Private Sub BtnBak_Sql_Db_Click(sender As System.Object, e As System.EventArgs) Handles btnbak.Click
        Try
            If Not Directory.Exists(MdbDb_Bak_Path) Then
                Directory.CreateDirectory(MdbDb_Bak_Path)
            End If
            ' Passing True overwrites any earlier backup of the same name. If this copy throws,
            ' the second copy is skipped and the error text is shown.
            File.Copy(TxtDbPath.Text & "\" & Main_Mdb_Filename, MdbDb_Bak_Path & "\" & Main_Mdb_Bak_Fn, True)
            File.Copy(TxtDbPath.Text & "\" & Sys_Mdb_Filename, MdbDb_Bak_Path & "\" & Sys_Mdb_Bak_Fn, True)

            MessageBox.Show("备份操作成功！" & vbCrLf & "备份文件存放路径：" & MdbDb_Bak_Path)
        Catch ex As Exception
            MessageBox.Show("备份有误" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnrestore_Click(sender As System.Object, e As System.EventArgs) Handles btnrestore.Click

        Try
            Dim ofile As New OpenFileDialog
            Dim dres As Integer
            ofile.Title = "选择备份文件"
            ofile.InitialDirectory = "c:\"
            ' The pattern part of the filter is the exact main backup file name, so only a file
            ' with that name is listed.
            ofile.Filter = "数据库备份文件" & Main_Mdb_Bak_Fn & "|" & Main_Mdb_Bak_Fn
            ofile.FilterIndex = 1

            dres = ofile.ShowDialog()
            ofile.Dispose()
            If dres = 1 Then
                File.Copy(ofile.FileName, TxtDbPath.Text & "\" & Main_Mdb_Filename, True)
                ' The system backup is looked for beside the chosen main backup. When it is
                ' absent, only the main file is restored, the table updates are skipped, and
                ' success is still shown.
                If File.Exists(Path.GetDirectoryName(ofile.FileName) & "\" & Sys_Mdb_Bak_Fn) Then
                    File.Copy(Path.GetDirectoryName(ofile.FileName) & "\" & Sys_Mdb_Bak_Fn, TxtDbPath.Text & "\" & Sys_Mdb_Filename, True)

                    Dim sConnString As String = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0}", TxtDbPath.Text & "\" & Sys_Mdb_Filename)

                    sConnString = sConnString & String.Format(";User ID=admin;Jet OLEDB:Database Password={0}", "<DATABASE_PASSWORD>")

                    Dim irtn As Integer = 0
                    _DBConn = New OleDbConnection(sConnString)
                    _DBConn.Open()

                    Dim sSql As String = ""
                    ' OleDb binds ? placeholders by position, so the name given below is only a
                    ' label.
                    sSql = "update 新系统信息 set 值=? where 参数名='数据库路径'"
                    _DBCmd = New OleDbCommand
                    _DBCmd.CommandText = sSql
                    _DBCmd.Parameters.AddWithValue("@值", TxtDbPath.Text)
                    _DBCmd.Connection = _DBConn
                    _DBCmd.CommandTimeout = Con_CommandTimeout
                    irtn = _DBCmd.ExecuteNonQuery()

                    sSql = "update 新系统信息 set 值='1' where 参数名='数据库升级'"
                    _DBCmd = New OleDbCommand
                    _DBCmd.CommandText = sSql
                    _DBCmd.Connection = _DBConn
                    _DBCmd.CommandTimeout = Con_CommandTimeout
                    irtn = _DBCmd.ExecuteNonQuery()
                    ' A result of 0 means no 数据库升级 row exists, so one is inserted; either way the
                    ' flag ends up as '1'.
                    If irtn = 0 Then
                        sSql = "insert into 新系统信息  (参数名,值) values ('数据库升级','1')"
                        _DBCmd = New OleDbCommand
                        _DBCmd.CommandText = sSql
                        _DBCmd.Connection = _DBConn
                        _DBCmd.CommandTimeout = Con_CommandTimeout
                        _DBCmd.ExecuteNonQuery()
                    End If

                End If
                MessageBox.Show("数据恢复成功！")

            End If
        Catch ex As Exception
            MessageBox.Show("数据恢复失败！" & vbCrLf & ex.Message)
        Finally
            _DBCmd = Nothing
            ' The state check skips Close when the dialog was cancelled or an error came before
            ' Open.
            If _DBConn.State = ConnectionState.Open Then
                _DBConn.Close()
            End If
        End Try
    End Sub
End Class
