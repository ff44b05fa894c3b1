''' <summary>
''' Reads the product name and executable file name from soft.ini next to this program, then shows
''' the version of that executable in the installation folder beside the version of the copy next to
''' this program. Load must run Read_txt first, because Soft_Exe_Fn is the file name every later
''' path is built from. Starting the upgrade checks that the installed executable is not in use,
''' optionally runs Bak_Db, runs CopyFn, launches updb.exe from the installation folder and closes
''' the form. Any soft.ini failure disables the start button.
''' </summary>
Public Class Frmupsoft
    '变量定义
    Dim Soft_Exe_Fn As String


    '窗体加载事件
    Private Sub Frmupsoft_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '变量初始化
        lbSoftName.Text = ""
        Soft_Exe_Fn = ""
        '读取参数文件，获取软件名称
        Call Read_txt()
        '版本初始化
        LbCurVer.Text = ""
        LbNewVer.Text = ""
        txtpath.Text = ""
        '读取软件安装目录
        txtpath.Text = get_soft_install_path()
        '处理软件安装目录后面的\
        Call path_Del_Last()
        '读取当前版本
        LbCurVer.Text = Getcurversion(txtpath.Text & "\" & Soft_Exe_Fn)
        '读取升级版(当前目录的程序)
        LbNewVer.Text = Getcurversion(Application.StartupPath & "\" & Soft_Exe_Fn)
    End Sub

    '处理软件安装目录后面的\
    Private Sub path_Del_Last()
        If txtpath.Text = "" Then
            Exit Sub
        End If

        ' Drops one trailing backslash, so that appending "\" and the file name gives a single
        ' separator: "C:\App\" becomes "C:\App". The empty check above keeps Substring from
        ' getting a negative start index.
        If txtpath.Text.Substring(txtpath.Text.Length - 1, 1) = "\" Then
            txtpath.Text = txtpath.Text.Substring(0, txtpath.Text.Length - 1)
        End If
    End Sub


    '读取参数文件，获取软件名称、可执行程序的文件名
    Private Function Read_txt() As Boolean
        '当前目录下的soft.ini参数文件要存在
        Dim FnIni As String = Application.StartupPath & "\soft.ini"
        If Not IO.File.Exists(FnIni) Then
            MessageBox.Show("参数文件soft.ini不存在，升级失败！")
            btnok.Enabled = False
            Return False
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sr As IO.StreamReader
            Dim ds As String
            Dim arrAry() As String
            sr = New IO.StreamReader(FnIni, System.Text.Encoding.Default)
            If Not sr Is Nothing Then
                Do While Not sr.EndOfStream
                    ds = sr.ReadLine()
                    ' Only lines that split into exactly two parts are used. "exename=a.exe" has
                    ' upper bound 1; a line with no "=" (bound 0) or with two of them (bound 2) is
                    ' skipped. Keys match case-insensitively, and a repeated key overwrites the
                    ' earlier value.
                    arrAry = ds.Split(New Char() {"="c})
                    If arrAry.GetUpperBound(0) <> 1 Then
                        Continue Do
                    End If
                    If arrAry(0).ToUpper = "softname".ToUpper Then
                        lbSoftName.Text = arrAry(1)
                    End If

                    If arrAry(0).ToUpper = "exename".ToUpper Then
                        Soft_Exe_Fn = arrAry(1)
                    End If
                Loop
                sr.Close()
            End If

            ' Both keys must have given non-empty values, because every later path depends on
            ' them.
            If Soft_Exe_Fn = "" Or lbSoftName.Text = "" Then
                MessageBox.Show("读取参数文件soft.ini失败！")
                btnok.Enabled = False
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("读取参数文件soft.ini失败！", MsgBoxStyle.Critical)
            btnok.Enabled = False
            Return False
        Finally
            ' Restores the cursor on every exit from the Try, including the returns inside it.
            Me.Cursor = Cursors.Default
        End Try
    End Function

    '选择文件
    Private Sub BtnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectFile.Click, BtnSelectFile2.Click
        Dim op As New OpenFileDialog
        op.InitialDirectory = txtpath.Text
        ' The single filter pattern is the exact executable name, so only that file can be picked,
        ' and its folder becomes the installation path. A result of 1 is DialogResult.OK.
        op.Filter = "程序文件" & Soft_Exe_Fn & "|" & Soft_Exe_Fn
        op.FilterIndex = 1
        Dim result As Integer = op.ShowDialog
        op.Dispose()
        If result = 1 Then
            txtpath.Text = System.IO.Path.GetDirectoryName(op.FileName)
        End If
    End Sub

    '关闭窗体
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    '按钮开始升级
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click

        '按钮开始升级
        '检查是否可以升级
        Dim checkFn As String = txtpath.Text & "\" & Soft_Exe_Fn
        ' A missing executable still lets the user go on; 7 is DialogResult.No, which cancels. An
        ' existing one must pass the in-use check first.
        If Not IO.File.Exists(checkFn) Then
            Dim msgbo As Integer = MessageBox.Show("不能从软件安装路径里找到指定的程序，您确认要升级吗？", "升级", MessageBoxButtons.YesNo)
            If msgbo = 7 Then
                Exit Sub
            End If
        Else
            lbstate.Text = "检查软件是否在使用状态"
            Application.DoEvents()
            If Check_Fn_Already_Use_Flag(checkFn) = False Then
                Exit Sub
            End If
        End If

        btnok.Enabled = False
        Try
            '备份数据
            If chkbak.Checked Then
                lbstate.Text = "正在备份。。。"
                Application.DoEvents()
                ' A failed backup re-enables the button and stops before any file is copied.
                If Not Bak_Db(txtpath.Text) Then
                    btnok.Enabled = True
                    Exit Sub
                End If

            End If
            '开始升级文件复制
            lbstate.Text = "开始升级文件的复制。。。"
            Application.DoEvents()
            CopyFn(txtpath.Text)
            '开始升级操作
            lbstate.Text = "执行升级文件。。。"
            Application.DoEvents()
            IO.Directory.SetCurrentDirectory(txtpath.Text) '设置updb.exe的当前目录
            ' Shell returns without waiting, so the form closes while updb.exe may still be
            ' running.
            Shell(txtpath.Text + "\" + "updb.exe", AppWinStyle.NormalFocus)
            '完成放开按钮
            lbstate.Text = "完成升级,启动软件。。。"
            Application.DoEvents()
            btnok.Enabled = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            btnok.Enabled = True
        End Try
    End Sub


    '检查文件是否被占用，用于检查软件是否在使用状态
    Private Function Check_Fn_Already_Use_Flag(ByVal PathFN As String) As Boolean

        ' Moving the executable to a temp name and straight back throws if a running process holds
        ' it open. Any leftover temp file is deleted first, so the first move does not hit an
        ' existing target.
        Dim tmpFn As String = IO.Path.Combine(IO.Path.GetTempPath(), "升级测试.exe")
        Try
            IO.File.Delete(tmpFn)
            IO.File.Move(PathFN, tmpFn)
            IO.File.Move(tmpFn, PathFN)
            Return True
        Catch ex As Exception
            Try
                ' Puts the file back when the first move worked but the return move failed; errors
                ' here are ignored so the message still shows.
                If IO.File.Exists(tmpFn) AndAlso Not IO.File.Exists(PathFN) Then IO.File.Move(tmpFn, PathFN)
            Catch
            End Try
            MessageBox.Show(lbSoftName.Text & " 正在打开，不能升级，请先退出！")
            Return False
        End Try

    End Function
    '标签事件
    Private Sub txtpath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpath.TextChanged
        ' Runs on any path change, whether typed, picked in the dialog or trimmed by
        ' path_Del_Last.
        LbCurVer.Text = Getcurversion(txtpath.Text & "\" & Soft_Exe_Fn)
        LbNewVer.Text = Getcurversion(Application.StartupPath & "\" & Soft_Exe_Fn)
    End Sub
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

End Class
