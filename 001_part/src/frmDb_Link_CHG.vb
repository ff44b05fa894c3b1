' Lets an authorised user view and change the database connection settings kept in the 新系统信息 table
' of the local settings Access file, and switch the 启用断网销售 flag. Load asks for the authorisation
' code, opens SysDb on the settings file, reads DbType, then shows only the Access-path panel or
' only the SQL Server fields, filled from stored rows. Each save button writes its fields back as
' UPDATE statements through the same SysDb connection. That connection is opened only in Load, so
' the button handlers depend on Load having run first.
Imports System.Data.OleDb
Public Class frmDb_Link_CHG
    ''' <summary>
    ''' Connection to the settings file, shared by the load routine and every save handler.
    ''' </summary>
    Dim SysDb As New MyDB

    Private Sub frmDb_Link_CHG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' End closes the whole application, not just this form, when the code is wrong.
        If Not Check_pass() Then End

        ' The settings file must sit in the program's startup folder; otherwise the application
        ' ends.
        If Not System.IO.File.Exists(Application.StartupPath & "\" & Sys_Mdb_Filename) Then
            MessageBox.Show("不能找到参数设置文件 " & Sys_Mdb_Filename & " !" & vbCrLf & "请将此软件放到参数文件相同的路径里!")
            End
        End If
        '数据库的初始化参数
        SysDb.OpenDb("access", Application.StartupPath & "\" & Sys_Mdb_Filename, "admin", "<db-password>", "")

        Dim mydr As OleDbDataReader = Nothing
        Dim sql As String


        Try
            sql = "select * from 新系统信息 where 参数名='DbType'"
            SysDb.RunSql(sql, mydr)
            ' If there is no DbType row, the form stays open with both panels visible and no
            ' fields filled; Finally still closes the reader.
            If Not mydr.HasRows Then
                MessageBox.Show("不能找到参数值，失败！")
                Exit Sub
            End If

            Dim DbType As String
            mydr.Read()
            DbType = mydr.Item("值")

            ' The comparison ignores case. Any value other than "access" is treated as the SQL
            ' Server layout.
            Select Case DbType.ToUpper
                Case "access".ToUpper
                    PanSql.Visible = False
                    ' Each reader is closed before RunSql fills mydr again for the next parameter
                    ' row; the last one is closed in Finally.
                    If Not IsNothing(mydr) Then mydr.Close()

                    sql = "select * from 新系统信息 where 参数名='数据库路径'"
                    SysDb.RunSql(sql, mydr)
                    mydr.Read()
                    Me.TxtDbPath.Text = mydr.Item("值")

                Case Else
                    PanMdb.Visible = False

                    If Not IsNothing(mydr) Then mydr.Close()

                    sql = "select * from 新系统信息 where 参数名='SQLServerName'"
                    SysDb.RunSql(sql, mydr)
                    mydr.Read()
                    Me.TxtSQLServerName.Text = mydr.Item("值")

                    If Not IsNothing(mydr) Then mydr.Close()

                    sql = "select * from 新系统信息 where 参数名='SQLDBname'"
                    SysDb.RunSql(sql, mydr)
                    mydr.Read()
                    Me.TxtSQLDBname.Text = mydr.Item("值")

                    If Not IsNothing(mydr) Then mydr.Close()

                    sql = "select * from 新系统信息 where 参数名='SQLUsername'"
                    SysDb.RunSql(sql, mydr)
                    mydr.Read()
                    Me.TxtSQLUsername.Text = mydr.Item("值")

                    If Not IsNothing(mydr) Then mydr.Close()

                    sql = "select * from 新系统信息 where 参数名='SQLPassword'"
                    SysDb.RunSql(sql, mydr)
                    mydr.Read()
                    Me.TxtSQLPassword.Text = mydr.Item("值")

            End Select

        Catch ex As Exception
            MessageBox.Show("参数设置文件 " & Sys_Mdb_Filename & " 有误！" & vbCrLf & ex.Message)
            Exit Sub
        Finally
            If Not IsNothing(mydr) Then mydr.Close()
        End Try
    End Sub

    Private Sub BtnSelectFile_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectFile.Click
        Dim objfolderdialog As New OpenFileDialog '创建对象
        Dim objresult As DialogResult '获取返回值
        objfolderdialog.InitialDirectory = Me.TxtDbPath.Text '设置默认路径
        ' The filter only matches the main database file name, so the user picks that file, but
        ' only its folder is kept.
        objfolderdialog.Filter = "参数文件" & "|" & Main_Mdb_Filename '设置过滤信息
        objfolderdialog.FilterIndex = 1 '设置默认的过滤方式
        objresult = objfolderdialog.ShowDialog '显示窗体
        objfolderdialog.Dispose() '释放资源
        If objresult = Windows.Forms.DialogResult.OK Then
            Me.TxtDbPath.Text = System.IO.Path.GetDirectoryName(objfolderdialog.FileName) '如果单击确定,则将选择的路径显示到文本框中
        Else
            Exit Sub
        End If
    End Sub

    Private Sub BtnSave_Sql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave_Sql.Click
        If MessageBox.Show("您现在确认要修改吗？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            ' Single quotes are doubled, so a value such as O'Neil is stored as typed and does not
            ' end the SQL literal.
            SysDb.RunSql("update  新系统信息 set 值='" & Me.TxtSQLServerName.Text.Replace("'", "''") & "' where 参数名='SQLServerName'")
            SysDb.RunSql("update  新系统信息 set 值='" & Me.TxtSQLDBname.Text.Replace("'", "''") & "' where 参数名='SQLDBname'")
            SysDb.RunSql("update  新系统信息 set 值='" & Me.TxtSQLUsername.Text.Replace("'", "''") & "' where 参数名='SQLUsername'")
            SysDb.RunSql("update  新系统信息 set 值='" & Me.TxtSQLPassword.Text.Replace("'", "''") & "' where 参数名='SQLPassword'")
            MessageBox.Show("更新完成！")
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("更新失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub BtnSave_Mdb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave_Mdb.Click
        If MessageBox.Show("您现在确认要修改吗？", "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            ' Drops a trailing backslash so the path joins cleanly, e.g. "D:\data\" becomes
            ' "D:\data" and then "D:\data\" & Main_Mdb_Filename. If the box is empty, Substring
            ' throws, and the Catch shows the failure message.
            If Me.TxtDbPath.Text.Substring(Me.TxtDbPath.Text.Length - 1, 1) = "\" Then
                Me.TxtDbPath.Text = Me.TxtDbPath.Text.Substring(0, Me.TxtDbPath.Text.Length - 1)
            End If

            ' The folder is saved only if the main database file is actually in it.
            If Not System.IO.File.Exists(Me.TxtDbPath.Text & "\" & Main_Mdb_Filename) Then
                MessageBox.Show("数据库文件不能找到！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            SysDb.RunSql("update  新系统信息 set 值='" & Me.TxtDbPath.Text.Replace("'", "''") & "' where 参数名='数据库路径'")
            MessageBox.Show("更新完成！")
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("更新失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Function Check_pass() As Boolean
        Dim mypass As String = ""

        mypass = InputBox("请录入操作的授权代码：", "授权")

        ' The check ignores case. If the input box is cancelled it returns an empty string, which
        ' fails.
        If Not (mypass.ToUpper = "<auth-code>".ToUpper) Then
            MessageBox.Show("授权失败，不能操作！")
            Return False
        End If

        Return True
    End Function
    Private Sub btndwxs_Click(sender As System.Object, e As System.EventArgs) Handles btndwxs.Click
        Dim myStr As String = ""

        If chkdwxs.Checked Then
            myStr = "您现在确认要【启用断网销售】吗？"
        Else
            myStr = "您现在确认要【关闭断网销售】吗？"
        End If

        If MessageBox.Show(myStr, "保存", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            ' The flag is stored as the text '1' when the box is ticked and '0' when it is not.
            SysDb.RunSql("update  新系统信息 set 值='" & IIf(chkdwxs.Checked, 1, 0) & "' where 参数名='启用断网销售'")
            MessageBox.Show("更新完成！")
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("更新失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub
End Class
