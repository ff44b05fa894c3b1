' Edits and checks the SQL Server connection settings: server, database, user name and password.
' Load fills the four boxes from stored parameters. OK first runs a test connection, then branches
' on the offline flag. Offline, it writes the values straight to storage. Online, it updates the
' LOC_ globals, calls write_gsxx and may end the program. Option Compare Text makes the = and <>
' string comparisons below ignore case.
Option Compare Text
Imports WindowsApplication1.MyProg
Public Class frmSet_db_select_SQL
    ''' <summary>
    ''' Database type passed in by the caller; the online save compares it with LOC_Str_DbType and
    ''' then stores it there.
    ''' </summary>
    Dim NewDbType As String
    Public Sub New(ByVal _NewDbType As String)
        NewDbType = LOC_Str_DbType

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        NewDbType = _NewDbType
    End Sub

    ''' <summary>
    ''' Each stored value is read by key through Read_gsxx_simp_para; only the four SQL values are
    ''' placed into the boxes.
    ''' </summary>
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Tmp_DbType As String = ""
        Dim Tmp_dbdir As String = ""
        Dim Tmp_sql_ip As String = ""
        Dim Tmp_sql_dbname As String = ""
        Dim Tmp_sql_user As String = ""
        Dim Tmp_sql_pwd As String = ""
        Tmp_DbType = Mdl_读系统表.Read_gsxx_simp_para("DbType")
        Tmp_dbdir = Mdl_读系统表.Read_gsxx_simp_para("数据库路径")
        Tmp_sql_ip = Mdl_读系统表.Read_gsxx_simp_para("SQLServerName")
        Tmp_sql_dbname = Mdl_读系统表.Read_gsxx_simp_para("SQLDBname")
        Tmp_sql_user = Mdl_读系统表.Read_gsxx_simp_para("SQLUsername")
        Tmp_sql_pwd = Mdl_读系统表.Read_gsxx_simp_para("SQLPassword")
        TxtSQLServerName.Text = Tmp_sql_ip
        TxtSQLDBname.Text = Tmp_sql_dbname
        TxtSQLUsername.Text = Tmp_sql_user
        TxtSQLPassword.Text = Tmp_sql_pwd

        '断网状态下 去掉sql数据备份按钮
        If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = True Then BtnCreat_Sql_Db.Visible = False

    End Sub
    ''' <summary>
    ''' 断网状态
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OffLine_State_Save()
        ' Offline path: a failed test connection returns before anything is written and keeps the
        ' dialog open, and the LOC_ globals are left as they were.
        Dim Save_OK_FLAG As Boolean = False

        '执行保存
        If Test_Link_SQL(TxtSQLServerName.Text, TxtSQLDBname.Text, TxtSQLUsername.Text, TxtSQLPassword.Text) = False Then
            Windows.Forms.MessageBox.Show("数据库连接失败！", "失败", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        '保存
        Write_gsxx_simp_para("SQLServerName", TxtSQLServerName.Text)
        Write_gsxx_simp_para("SQLDBname", TxtSQLDBname.Text)
        Write_gsxx_simp_para("SQLUsername", TxtSQLUsername.Text)
        Write_gsxx_simp_para("SQLPassword", TxtSQLPassword.Text)

        MessageBox.Show("保存完成！")
        ' Setting DialogResult closes the form when it was opened with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub
    Private Sub Link_State_Save()
        ' Online path: the old globals are compared with the new values before they are
        ' overwritten, because the restart decision depends on the previous values.
        Dim Save_OK_FLAG As Boolean = False

        If Test_Link_SQL(TxtSQLServerName.Text, TxtSQLDBname.Text, TxtSQLUsername.Text, TxtSQLPassword.Text) = False Then
            Windows.Forms.MessageBox.Show("数据库连接失败！", "失败", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Under Option Compare Text this ignores case, so "sql" against "SQL" counts as unchanged.
        If LOC_Str_DbType.ToUpper() <> NewDbType Then
            Save_OK_FLAG = True
        End If


        ' Only the type, server or database name raise the flag; changing only the user name or
        ' password saves without the restart prompt.
        If LOC_Str_SQLServerName <> TxtSQLServerName.Text Or LOC_Str_SQLDBname <> TxtSQLDBname.Text Then
            Save_OK_FLAG = True
        End If

        LOC_Str_DbType = NewDbType
        LOC_Str_SQLServerName = TxtSQLServerName.Text
        LOC_Str_SQLDBname = TxtSQLDBname.Text
        LOC_Str_SQLUsername = TxtSQLUsername.Text
        LOC_Str_SQLPassword = TxtSQLPassword.Text

        write_gsxx()

        MessageBox.Show("保存完成！")

        ' The restart prompt runs only when LOC_Int_first_run is 0 and the flag is set. End then
        ' stops the whole process at once, so the DialogResult line below is not reached.
        If LOC_Int_first_run = 0 Then
            If Save_OK_FLAG Then

                MessageBox.Show("您修改了数据库参数，软件需要退出后，重新运行！")
                Close_Window_Prompt_Flag = False
                End

            End If
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' The offline flag is read at click time; it is the same flag that hides the tool button
    ''' during Load.
    ''' </summary>
    Private Sub Btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnok.Click
        If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = True Then
            OffLine_State_Save()
        Else
            Link_State_Save()
        End If

    End Sub

    Private Sub Btntest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntest.Click
        If Test_Link_SQL(TxtSQLServerName.Text, TxtSQLDBname.Text, TxtSQLUsername.Text, TxtSQLPassword.Text) = True Then
            Windows.Forms.MessageBox.Show("数据库连接成功！", "成功", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Windows.Forms.MessageBox.Show("数据库连接失败！", "失败", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' One handler serves all four boxes: Enter moves focus forward in tab order, stepping into
    ''' nested containers and wrapping from the last control back to the first.
    ''' </summary>
    Private Sub TxtSQLDBname_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSQLServerName.KeyDown, TxtSQLDBname.KeyDown, TxtSQLUsername.KeyDown, TxtSQLPassword.KeyDown

        If e.KeyCode = Keys.Enter Then '如果按下的键是Enter键，将焦点移至下一个控件中
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If

    End Sub

    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        Show_Help("sql数据库")
        Return '跳出

    End Sub


    Private Sub BtnCreat_Sql_Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreat_Sql_Db.Click


        Try
            If IO.File.Exists(Application.StartupPath & "\数据库工具.exe") = False Then
                MessageBox.Show("在软件路径下没有找到【数据库工具.exe】这个文件，打开失败！")
                Return
            End If

            ' Starts the tool with the argument " /sql" and does not wait for it to finish; the
            ' 500 ms sleep blocks the UI thread. Any start failure lands in Catch and only shows a
            ' message.
            System.Diagnostics.Process.Start(Application.StartupPath & "\数据库工具.exe", " /sql")
            System.Threading.Thread.Sleep(500)

        Catch ex As Exception

            MessageBox.Show("打开数据库工具失败！" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub BtnBak_Sql_Db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim mybakfile As String
            ' For example, a database named shop gives C:\SQL备份_<yyyy_MM_dd_HH_mm_ss>_shop.bak, so
            ' each run makes a new file name.
            mybakfile = "C:\SQL备份_" & Now().ToString("yyyy_MM_dd_HH_mm_ss") & "_" & LOC_Str_SQLDBname & ".bak"

            ' Doubling ] inside the bracketed name and ' inside the quoted path stops either
            ' character from ending the identifier or literal early. WITH FORMAT writes a new
            ' media header at that path.
            CNmain.RunSql("BACKUP DATABASE [" & Replace(LOC_Str_SQLDBname, "]", "]]") & "] TO DISK='" & Replace(mybakfile, "'", "''") & "'  WITH Format")
            MessageBox.Show("备份成功！" & vbCrLf & "备份文件:" & vbCrLf & mybakfile)
        Catch ex As Exception
            MessageBox.Show("备份sql数据库失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btndisppwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndisppwd.Click
        ' PasswordChar is a Char, and setting it to Nothing gives Chr(0), which shows plain text;
        ' the next click then sees a value other than "*" and masks the box again.
        If TxtSQLPassword.PasswordChar = "*" Then
            TxtSQLPassword.PasswordChar = Nothing
            btndisppwd.Text = "隐藏密码"
        Else
            TxtSQLPassword.PasswordChar = "*"
            btndisppwd.Text = "显示密码"
        End If
    End Sub
End Class
