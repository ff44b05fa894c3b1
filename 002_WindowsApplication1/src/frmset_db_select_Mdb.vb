' Lets the user point the program at the folder holding the main Access database file and set how
' it is backed up, and also offers a connection test, a manual backup and a restore from backup.
' On load, the stored path and the backup globals fill the controls. On OK, control goes to
' OffLine_State_Save or Link_State_Save depending on Cur_OffLine_State_Flag; each checks the
' database before writing any setting through write_gsxx_simp_para and into the shared LOC_
' globals. A linked save that changes the database type or path, and every finished restore, ends
' the whole program. Option Compare Text makes the plain string comparisons here ignore case.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.OffLineSale

Public Class frmset_db_select_Mdb
    ''' <summary>
    ''' Starts as the current type and is replaced by the constructor argument; Link_State_Save
    ''' compares it with LOC_Str_DbType to detect a type change.
    ''' </summary>
    Dim NewDbType As String = LOC_Str_DbType
    Sub New(ByVal _NewDbType As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.NewDbType = _NewDbType
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lbmdb_fn.Text = "说明:数据库文件名是 " & Main_Mdb_Filename
        Dim db_type, mdb_path, sql_ServerName, sql_DBname As String
        db_type = ""
        mdb_path = ""
        sql_ServerName = ""
        sql_DBname = ""
        Dim sql_Username, sql_Password As String
        sql_Username = ""
        sql_Password = ""

        db_type = Read_gsxx_simp_para("DbType")
        mdb_path = Read_gsxx_simp_para("数据库路径")
        sql_ServerName = Read_gsxx_simp_para("SQLServerName")
        sql_DBname = Read_gsxx_simp_para("SQLDBname")
        sql_Username = Read_gsxx_simp_para("SQLUsername")
        sql_Password = Read_gsxx_simp_para("SQLPassword")

        ' Only the database path from the values read above is shown; the backup path comes from
        ' the global instead.
        Me.TxtDbPath.Text = mdb_path
        Me.txtbakpath.Text = LOC_Str_bakdbpath


        '*****************备份数据库文件 
        If LOC_Int_Bak_new_del_day > nudday.Maximum Then
            LOC_Int_Bak_new_del_day = nudday.Maximum
        End If
        If LOC_Int_Bak_new_del_day < nudday.Minimum Then
            LOC_Int_Bak_new_del_day = nudday.Minimum
        End If
        ' The two clamps above keep a stored value inside the control's range, because setting a
        ' NumericUpDown Value outside Minimum..Maximum throws; the clamped value is also written
        ' back to the global.
        nudday.Value = LOC_Int_Bak_new_del_day

        ' Any nonzero flag ticks the box.
        chkautodel.Checked = CBool(LOC_Int_Bak_new_del_flag)

        ' Any stored mode other than "覆盖", including an empty one, selects the dated-backup
        ' option.
        If LOC_Str_bak_mode = "覆盖" Then
            optbak_replace.Checked = True
        Else
            optbak_date.Checked = True
        End If

        ' Restore is not offered while offline.
        If Cur_OffLine_State_Flag Then
            Me.btnrestore.Visible = False
        End If

        '*****************自动备份数据库文件设置
        If LOC_Int_Bak_auto_time < nudBak_auto_time.Minimum Then
            LOC_Int_Bak_auto_time = nudBak_auto_time.Minimum
        End If
        If LOC_Int_Bak_auto_time > nudBak_auto_time.Maximum Then
            LOC_Int_Bak_auto_time = nudBak_auto_time.Maximum
        End If
        ' Clamped the same way as the retention days above, for the same reason.
        nudBak_auto_time.Value = LOC_Int_Bak_auto_time

        ' Only 1 means automatic backup; every other value selects backup-on-exit, which matches
        ' how the save methods write 0 or 1.
        If LOC_Int_Bak_auto_mode = 1 Then
            OptBak_auto_mode_auto.Checked = True
        Else
            optBak_auto_mode_exit.Checked = True
        End If

    End Sub

    Private Sub Btntest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntest.Click
        ' One trailing backslash is dropped so the joined path has a single separator, e.g.
        ' "D:\data\" becomes "D:\data", then "D:\data\" & Main_Mdb_Filename is tested.
        If Me.TxtDbPath.Text.Length > 0 AndAlso Me.TxtDbPath.Text.Substring(TxtDbPath.Text.Length - 1, 1) = "\" Then Me.TxtDbPath.Text = Me.TxtDbPath.Text.Substring(0, TxtDbPath.Text.Length - 1)
        If Test_Link_Mdb(Me.TxtDbPath.Text + "\" & Main_Mdb_Filename) Then
            MessageBox.Show("数据库连接成功！", "成功", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            MessageBox.Show("数据库连接失败！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Writes nothing unless both the connection test and Check_MainDB_valid_flag pass; on failure
    ''' DialogResult stays unset, so the dialog stays open. Unlike the linked save, it does not
    ''' write DbType or update LOC_Str_dbpath.
    ''' </summary>
    Private Sub OffLine_State_Save()
        Dim DB_path_Channged As Boolean = False
        '主数据库
        If Me.TxtDbPath.Text.Length > 0 AndAlso Me.TxtDbPath.Text.Substring(TxtDbPath.Text.Length - 1, 1) = "\" Then Me.TxtDbPath.Text = Me.TxtDbPath.Text.Substring(0, TxtDbPath.Text.Length - 1)
        If Test_Link_Mdb(Me.TxtDbPath.Text + "\" & Main_Mdb_Filename) = False Then
            MessageBox.Show("数据库连接失败！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not (Check_MainDB_valid_flag(Me.TxtDbPath.Text + "\" & Main_Mdb_Filename)) Then Exit Sub
        write_gsxx_simp_para("数据库路径", Me.TxtDbPath.Text)
        LOC_Str_bakdbpath = Me.txtbakpath.Text
        write_gsxx_simp_para("备份数据库路径", LOC_Str_bakdbpath.ToString())

        If Me.optbak_replace.Checked Then
            LOC_Str_bak_mode = "覆盖"
        Else
            LOC_Str_bak_mode = "新增"
        End If
        write_gsxx_simp_para("备份方式", LOC_Str_bak_mode.ToString())

        ' IIf returns Object, so the 1 or 0 is converted implicitly when stored in the integer
        ' global.
        LOC_Int_Bak_new_del_flag = IIf(Me.chkautodel.Checked, 1, 0)
        write_gsxx_simp_para("删除早期备份文件", LOC_Int_Bak_new_del_flag.ToString())

        LOC_Int_Bak_new_del_day = nudday.Value
        write_gsxx_simp_para("删除早期备份文件_天数", LOC_Int_Bak_new_del_day.ToString())

        ' Inverse of the load logic: the exit option stores 0, the automatic option stores 1.
        LOC_Int_Bak_auto_mode = IIf(Me.optBak_auto_mode_exit.Checked, 0, 1)
        write_gsxx_simp_para("mdb自动备份", LOC_Int_Bak_auto_mode.ToString())

        LOC_Int_Bak_auto_time = nudBak_auto_time.Value
        write_gsxx_simp_para("mdb自动备份间隔时间", LOC_Int_Bak_auto_time.ToString())

        MessageBox.Show("保存完成！")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Same checks and backup settings as the offline save, and it also records the database type
    ''' and path and decides whether a restart is needed.
    ''' </summary>
    Private Sub Link_State_Save()
        Dim DB_path_Channged As Boolean = False
        '主数据库
        If Me.TxtDbPath.Text.Length > 0 AndAlso Me.TxtDbPath.Text.Substring(TxtDbPath.Text.Length - 1, 1) = "\" Then Me.TxtDbPath.Text = Me.TxtDbPath.Text.Substring(0, TxtDbPath.Text.Length - 1)
        If Test_Link_Mdb(Me.TxtDbPath.Text + "\" & Main_Mdb_Filename) = False Then
            MessageBox.Show("数据库连接失败！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not (Check_MainDB_valid_flag(Me.TxtDbPath.Text + "\" & Main_Mdb_Filename)) Then Exit Sub

        ' Both comparisons must run before the globals are overwritten below, otherwise a change
        ' could never be detected; ToUpper makes them ignore case, so "D:\Data" and "d:\data"
        ' count as the same path.
        If LOC_Str_DbType.ToUpper <> NewDbType.ToUpper Then
            DB_path_Channged = True
        End If
        If LOC_Str_dbpath.ToUpper <> Me.TxtDbPath.Text.ToUpper Then
            DB_path_Channged = True
        End If

        LOC_Str_DbType = NewDbType
        write_gsxx_simp_para("DbType", LOC_Str_DbType.ToString())
        LOC_Str_dbpath = Me.TxtDbPath.Text
        write_gsxx_simp_para("数据库路径", LOC_Str_dbpath.ToString())

        LOC_Str_bakdbpath = Me.txtbakpath.Text
        write_gsxx_simp_para("备份数据库路径", LOC_Str_bakdbpath.ToString())

        If Me.optbak_replace.Checked Then
            LOC_Str_bak_mode = "覆盖"
        Else
            LOC_Str_bak_mode = "新增"
        End If
        write_gsxx_simp_para("备份方式", LOC_Str_bak_mode.ToString())

        LOC_Int_Bak_new_del_flag = IIf(Me.chkautodel.Checked, 1, 0)
        write_gsxx_simp_para("删除早期备份文件", LOC_Int_Bak_new_del_flag.ToString())

        LOC_Int_Bak_new_del_day = nudday.Value
        write_gsxx_simp_para("删除早期备份文件_天数", LOC_Int_Bak_new_del_day.ToString())

        LOC_Int_Bak_auto_mode = IIf(Me.optBak_auto_mode_exit.Checked, 0, 1)
        write_gsxx_simp_para("mdb自动备份", LOC_Int_Bak_auto_mode.ToString())

        LOC_Int_Bak_auto_time = nudBak_auto_time.Value
        write_gsxx_simp_para("mdb自动备份间隔时间", LOC_Int_Bak_auto_time.ToString())


        MessageBox.Show("保存完成！")

        ' Only outside a first run does a changed type or path end the process with End, after the
        ' settings are already saved; the prompt flag is cleared first.
        If LOC_Int_first_run = 0 Then
            If DB_path_Channged Then
                MessageBox.Show("您修改了数据库参数，软件需要退出后，重新运行！")
                Close_Window_Prompt_Flag = False
                End
            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' The offline flag picks which save runs; neither save runs both paths.
    ''' </summary>
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click

        If Cur_OffLine_State_Flag Then
            OffLine_State_Save()
        Else
            Link_State_Save()
        End If
    End Sub

    Private Sub BtnSelectFile_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectFile.Click

        Dim openfiledialog As New OpenFileDialog()
        openfiledialog.InitialDirectory = Me.TxtDbPath.Text
        ' The filter only lists files named exactly Main_Mdb_Filename.
        openfiledialog.Filter = "主数据库文件" + Main_Mdb_Filename + "|" + Main_Mdb_Filename
        openfiledialog.FilterIndex = 1
        Dim _result As Integer
        _result = openfiledialog.ShowDialog()
        openfiledialog.Dispose()
        If _result = DialogResult.OK Then
            ' Only the folder is kept, since the file name is always Main_Mdb_Filename.
            Me.TxtDbPath.Text = System.IO.Path.GetDirectoryName(openfiledialog.FileName)
        Else
            Return
        End If
    End Sub

    Private Sub btnselectpath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectpath.Click
        Dim fdbrowser As FolderBrowserDialog
        fdbrowser = New FolderBrowserDialog()
        If (fdbrowser.ShowDialog() = DialogResult.OK) Then
            ' Nothing changes if the folder dialog is cancelled.
            txtbakpath.Text = fdbrowser.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Restores a chosen bkdata.bak over the live database. The connections are closed before each
    ''' copy so the target files can be overwritten. Then the system database is reopened, the path
    ''' is rewritten and an upgrade is flagged before the program ends.
    ''' </summary>
    Private Sub btnrestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrestore.Click
        Dim openfiledialog As New OpenFileDialog()
        openfiledialog.InitialDirectory = txtbakpath.Text
        openfiledialog.Filter = "主数据库文件bkdata.bak|bkdata.bak"
        openfiledialog.FilterIndex = 1
        Dim _result As Integer
        _result = openfiledialog.ShowDialog()
        openfiledialog.Dispose()
        If _result = DialogResult.OK Then

            '*****************恢复备份的数据库 
            If Not Check_MainDB_valid_flag(openfiledialog.FileName) Then Exit Sub


            '主数据库
            CNmain.Close()
            ' The main backup always lands as bkdata.mdb in the current database folder,
            ' overwriting the existing file.
            System.IO.File.Copy(openfiledialog.FileName, LOC_Str_dbpath & "\bkdata.mdb", True)
            '系统设置数据库
            If System.IO.File.Exists(System.IO.Path.GetDirectoryName(openfiledialog.FileName) & "\bksys.bak") Then
                CNsys.Close()
                ' The settings database is restored only when bksys.bak sits beside the chosen
                ' backup; its target is the application startup folder.
                System.IO.File.Copy(System.IO.Path.GetDirectoryName(openfiledialog.FileName) & "\bksys.bak", System.Windows.Forms.Application.StartupPath & "\bksys.mdb", True)
            End If
            ' If the settings database cannot be reopened, the updates below cannot run, so the
            ' form just closes.
            If Not DbSys_open() Then
                Me.Close()
                Exit Sub
            End If

            ' Single quotes are doubled for the SQL literal, e.g. D:\o'k becomes D:\o''k.
            CNsys.RunSql("update 新系统信息 set 值='" + Replace(LOC_Str_dbpath, "'", "''") + "' where 参数名='数据库路径'")


            '备份恢复后执行一次数据库升级
            Dim reccc As Integer = 0
            ' reccc is passed to RunSql for the row count; when the update reports zero rows the
            ' setting does not exist yet, so it is inserted instead.
            CNsys.RunSql("update 新系统信息 set 值='1' where 参数名='数据库升级'", reccc)
            If reccc = 0 Then CNsys.RunSql("insert into 新系统信息  (参数名,值) values ('数据库升级','1')")


            MessageBox.Show("数据恢复成功,系统将自动终止，请重新进入！")
            ' The prompt flag is cleared before End terminates the process.
            Close_Window_Prompt_Flag = False
            End
            '************************
        Else
            Return
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Closes the dialog with Cancel and leaves every setting unsaved.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnbak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbak.Click
        ' Backs up to the folder currently typed in, even if it has not been saved yet.
        Mdb_Bak.mdb_bak.Bak_Db(txtbakpath.Text)
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Show_Help("mdb数据库")
    End Sub
End Class
