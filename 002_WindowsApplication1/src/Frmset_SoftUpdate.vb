Option Compare Text
Imports LitJson
Imports System.Net
Imports System.IO
Imports System.Threading
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Web
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyProg


''' <summary>
''' Checks a remote FTP server for a newer build of the program and, on confirmation, downloads and
''' starts its upgrade package. The OK button first consults
''' Class_ocean.Get_ocean_ftp_sql_http_info, then starts a thread whose only job is to post
''' softUpdate back onto the UI thread, so the downloads themselves run on the UI thread. softUpdate
''' downloads a key=value version file, reads it through Read_txt, compares the result with the
''' local file version, and calls updateXMl and downfile to fetch the package into a freshly emptied
''' update folder. downfile and getFileSize share the reqftp field, and Only_Check_NewVer makes
''' softUpdate stop after the version check and silences most message boxes.
''' </summary>
Public Class FrmSet_SoftUpdate

    Dim LOA_Int_INTERNET_DEFAULT_FTP_PORT_DSR As Integer
    Dim reqftp As FtpWebRequest
    Dim oldversion As String
    Dim MyThread As Thread

	''' <summary>
	''' Returns the value stored under the "新版本" key of the version file, or "" when the file or key
	''' is missing.
	''' </summary>
	Private Function Get_New_Ver(ByVal Fn As String) As String

		Return Read_txt(Fn, "新版本")

	End Function

	Private Function Get_New_UpdateFileName(ByVal Fn As String) As String

		Return Read_txt(Fn, "升级包")

	End Function

    Private Function Read_txt(ByVal Fn As String, ByVal ReadItemName As String) As String
        If Fn <> "" Then
            If System.IO.File.Exists(Fn) = False Then
                If Only_Check_NewVer <> True Then
                    MsgBox("版本信息文件不存在,请检查网络是否连接正常！")
                End If
                Return ""
            End If
        Else
            If Only_Check_NewVer <> True Then
                MsgBox("版本信息文件不存在,请检查网络是否连接正常！")
            End If
            Return ""
        End If
        Try
            Dim sr As New StreamReader(Fn, System.Text.Encoding.Default)
            If sr IsNot Nothing Then
                Dim strline As String, SA As String()
                Do While sr.EndOfStream <> True
                    strline = sr.ReadLine()
                    SA = strline.Split(New Char() {"="})
                    ' A line that is exactly the key with no "=" has no second element, so SA(1)
                    ' throws and the Catch reports a read failure and returns "".
                    If SA(0).ToUpper = ReadItemName.ToUpper Then
                        sr.Close() : Return SA(1)
                    End If
                Loop
            End If
            sr.Close() : Return ""
        Catch ex As Exception
            MsgBox("读取版本信息失败！", MsgBoxStyle.Critical) : Return ""
        End Try
    End Function

	''' <summary>
	''' When True, softUpdate returns right after filling the new-version label, and the
	''' missing-file and update-failure messages are suppressed.
	''' </summary>
	Public Only_Check_NewVer As Boolean = False

    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' Getcurversion returns Nothing when the executable cannot be read, which leaves this
        ' label empty.
        lboldversion.Text = Getcurversion(OCEAN_ftp_startpath + "\" + OCEAN_ftp_softname)
        lbnewversion.Text = "待检测。。。"
    End Sub

    Private Sub btnok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim tempret As String = "noproc"
        ' A False result whose tempret is "breakfunction" abandons the update and "endsoft" ends
        ' the program; any other tempret still falls through and starts the update.
        If Class_ocean.Get_ocean_ftp_sql_http_info("softup", tempret) = False Then
            Select Case tempret
                Case "breakfunction"
                    Exit Sub
                Case "endsoft"
                    Call WindowsApplication1.MyRunTimes.End_Soft("")
                    Exit Sub
            End Select
        End If

        MyThread = New Thread(AddressOf sum)
        MyThread.Start()
    End Sub

    Private Delegate Sub myDelegate(ByVal myString As String)

    ''' <summary>
    ''' Runs on the worker thread only long enough to queue softUpdate with BeginInvoke, so
    ''' softUpdate runs on the UI thread and its Boolean result is discarded.
    ''' </summary>
    Private Sub sum()
        Me.BeginInvoke(New myDelegate(AddressOf softUpdate), "")
    End Sub

    Public Function softUpdate(ByVal myString As String) As Boolean
        Try
            lbnewversion.Text = ""
            btnok.Enabled = False
            btnLookUpdateHistory.Enabled = False
            btncancel.Enabled = False
            ' Removes a leftover version file from the startup folder before a fresh download.
            Dim filelistinfo As String = Application.StartupPath + "\" + OCEAN_ftp_VerInfoFileName
            If System.IO.File.Exists(filelistinfo) Then
                System.IO.File.Delete(filelistinfo)
            End If
            TextBox1.Text = ""
            ' Wipes and recreates the update folder so the package is saved into an empty
            ' directory.
            If System.IO.Directory.Exists(OCEAN_ftp_updatepath) Then
                DeleteDir(OCEAN_ftp_updatepath)
            End If
            TextBox1.AppendText("创建临时更新文件夹:update" & vbCrLf)
            System.IO.Directory.CreateDirectory(OCEAN_ftp_updatepath)
            ' The download result is ignored here; a failed download leaves no local version file,
            ' so Get_New_Ver returns "" and the next check returns False.
            downfile(OCEAN_ftp_listupdate, OCEAN_ftp_LocalVerInfoFileName, ProgressBar1, "得到版本信息")
            lbnewversion.Text = Get_New_Ver(OCEAN_ftp_LocalVerInfoFileName)
            ' Lets the label repaint, since this code blocks the UI thread.
            Application.DoEvents()
            If lbnewversion.Text = "" Then
                Return False
            End If
            If Only_Check_NewVer = True Then
                Return True
            End If
            ' A case-insensitive text comparison, not a numeric one: any difference, including a
            ' lower server version, is treated as new. An equal version only continues if the
            ' selection dialog returns OK.
            If lbnewversion.Text.ToUpper = lboldversion.Text.ToUpper Then
                Dim tempwin As New Frmset_SoftUpdate_select
                If tempwin.ShowDialog = Windows.Forms.DialogResult.OK Then
                    '  ok
                Else
                    Return False
                End If
            Else
                If MessageBox.Show("检测到有新版本 ，您现在要更新软件吗？" + vbCrLf + "当前版本:" + lboldversion.Text + vbCrLf + "最新版本:" + lbnewversion.Text + vbCrLf + vbCrLf + "注:更新过程会自动退出软件，请在更新前做好保存", "更新提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                    Return False
                End If
            End If

            If updateXMl(OCEAN_ftp_LocalVerInfoFileName) = False Then
                TextBox1.AppendText("下载文件失败，更新失败..." + vbCrLf)
                Return False
            Else
                TextBox1.AppendText("开始执行升级包..." + vbCrLf)
                ' Starts the downloaded package by its file name and does not wait for it to
                ' finish.
                System.Diagnostics.Process.Start(OCEAN_ftp_updatepath & "\" & Get_New_UpdateFileName(OCEAN_ftp_LocalVerInfoFileName))
                TextBox1.AppendText("升级完毕！" + vbCrLf)
            End If

            ' Kills any running processes with this name, then End terminates this application.
            For Each myp As System.Diagnostics.Process In System.Diagnostics.Process.GetProcessesByName("DoubleBallUpdate")
                myp.Kill()
            Next
            End


            Return True
        Catch ex As Exception
            If Only_Check_NewVer <> True Then MsgBox("更新失败！" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            ' Runs on every exit from the Try, so the buttons are re-enabled even after an early
            ' Return False or an exception.
            btnok.Enabled = True
            btnLookUpdateHistory.Enabled = True
            btncancel.Enabled = True
        End Try
    End Function

    ''' <summary>
    ''' Opens a download request, asks getFileSize for the total size to set the progress bar's
    ''' maximum, then copies the response stream to savepath in chunks of up to 1024 bytes. Any
    ''' exception closes whatever streams were opened, logs a failure and returns False.
    ''' </summary>
    Private Function downfile(ByVal filepath As String, ByVal savepath As String, ByVal Prog As ProgressBar, ByVal downname As String) As Boolean
        TextBox1.AppendText("开始下载:" + downname)
        Dim responseStream As Stream = Nothing, fs As FileStream = Nothing
        Dim response As FtpWebResponse = Nothing
        Try
            reqftp = FtpWebRequest.Create(New Uri(filepath))
            reqftp.Method = WebRequestMethods.Ftp.DownloadFile
            reqftp.UseBinary = True
            reqftp.Credentials = New NetworkCredential(OCEAN_ftp_userid, OCEAN_ftp_ftppw)
            Dim ftpfilesize As Long
            response = reqftp.GetResponse
            ' getFileSize reassigns reqftp, but the download response is already held in a local
            ' variable.
            ftpfilesize = getFileSize(filepath)
            Prog.Maximum = ftpfilesize
            Dim contentLen As Long = 0
            Dim bufferSize As Integer = 1024
            ' VB array bounds are inclusive, so this allocates 1025 bytes, while each Read asks
            ' for at most 1024.
            Dim buffer As Byte() = New Byte(bufferSize) {}
            fs = New FileStream(savepath, FileMode.Create)
            responseStream = response.GetResponseStream()
            Dim datalen As Integer = responseStream.Read(buffer, 0, bufferSize)
            Do While datalen > 0
                contentLen = datalen + contentLen
                ' When the size lookup failed and returned 0, the maximum is 0 and the bar never
                ' moves.
                If contentLen <= Prog.Maximum Then Prog.Value = contentLen
                fs.Write(buffer, 0, datalen)
                datalen = responseStream.Read(buffer, 0, bufferSize)
            Loop
            responseStream.Close()
            fs.Close()
            response.Close()
            TextBox1.AppendText(" OK!" & vbCrLf)
            Return True
        Catch ex As Exception
            If fs IsNot Nothing Then fs.Close()
            If responseStream IsNot Nothing Then responseStream.Close()
            If response IsNot Nothing Then response.Close()
            TextBox1.AppendText(" 失败!" & vbCrLf)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends a separate GetFileSize request whose response ContentLength carries the remote size;
    ''' any error yields 0.
    ''' </summary>
    Private Function getFileSize(ByVal filepath As String) As Long
        Try
            reqftp = FtpWebRequest.Create(New Uri(filepath))
            reqftp.Method = WebRequestMethods.Ftp.GetFileSize
            reqftp.UseBinary = True
            reqftp.Credentials = New NetworkCredential(OCEAN_ftp_userid, OCEAN_ftp_ftppw)
            Dim response As FtpWebResponse = reqftp.GetResponse
            Dim size As Long = response.ContentLength
            response.Close()
            Return size
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the FileVersion string embedded in the file, or Nothing if the file is missing or
    ''' has no version resource.
    ''' </summary>
    Private Function Getcurversion(ByVal filepath As String) As String
        Try
            Return FileVersionInfo.GetVersionInfo(filepath).FileVersion.ToString
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    '复制文件夹
    Public Shared Sub CopyDir(ByVal srcPath As String, ByVal aimPath As String)
        ' Copies srcPath into aimPath recursively, overwriting existing files; a missing source
        ' does nothing. The first exception shows a message box and stops the rest of the copy.
        Try
            ' 检查目标目录是否以目录分割字符结束如果不是则添加之
            If aimPath(aimPath.Length - 1) <> IO.Path.DirectorySeparatorChar Then
                aimPath += IO.Path.DirectorySeparatorChar
            End If
            ' 判断目标目录是否存在如果不存在则新建之
            If IO.Directory.Exists(srcPath) = False Then
                Exit Sub
            End If
            If IO.Directory.Exists(aimPath) = False Then
                IO.Directory.CreateDirectory(aimPath)
            End If
            Dim fileList As String()
            fileList = IO.Directory.GetFileSystemEntries(srcPath)
            ' 遍历所有的文件和目录
            For Each File As String In fileList
                ' 先当作目录处理如果存在这个目录就递归Copy该目录下面的文件
                If IO.Directory.Exists(File) Then
                    ' Subdirectories recurse with a target path built from their own name.
                    CopyDir(File, aimPath & IO.Path.GetFileName(File))
                    ' 否则直接copy文件
                Else
                    IO.File.Copy(File, aimPath & IO.Path.GetFileName(File), True)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Public Shared Sub DeleteDir(ByVal aimPath As String)
        ' Deletes files one by one, recursing into subfolders, then removes the folder itself; a
        ' missing folder is left alone and the first exception is shown in a message box.
        Try
            ' 检查目标目录是否以目录分割字符结束如果不是则添加之
            If aimPath(aimPath.Length - 1) <> IO.Path.DirectorySeparatorChar Then
                aimPath += IO.Path.DirectorySeparatorChar
            End If
            ' 判断目标目录是否存在如果存在则删除之
            If IO.Directory.Exists(aimPath) = False Then
                Exit Sub
            End If
            ' 得到源目录的文件列表，该里面是包含文件以及目录路径的一个数组
            Dim fileList As String()
            fileList = IO.Directory.GetFileSystemEntries(aimPath)
            ' 遍历所有的文件和目录
            For Each File As String In fileList
                ' 先当作目录处理如果存在这个目录就递归删除该目录下面的文件
                If IO.Directory.Exists(File) Then
                    DeleteDir(aimPath & IO.Path.GetFileName(File))
                    ' 否则直接Delete文件
                Else
                    IO.File.Delete(aimPath & IO.Path.GetFileName(File))
                End If
            Next
            ' 删除文件夹
            IO.Directory.Delete(aimPath, True)
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Reads the package name from the local version file and builds both the FTP URL and the save
    ''' path from it; with a name of "setup.exe" the save path is OCEAN_ftp_updatepath\setup.exe.
    ''' </summary>
    Public Function updateXMl(ByVal allpath As String) As Boolean
        Dim ok As Boolean = False
        TextBox1.AppendText("下载更新包:" + Get_New_UpdateFileName(OCEAN_ftp_LocalVerInfoFileName) & vbCrLf)
        Dim ftpfilePath As String = OCEAN_ftp_ftppath & Get_New_UpdateFileName(OCEAN_ftp_LocalVerInfoFileName)
        Dim savepath As String = OCEAN_ftp_updatepath & "\" & Get_New_UpdateFileName(OCEAN_ftp_LocalVerInfoFileName)
        ' Refuses a package name that resolves outside the update folder, such as one containing
        ' "..\".
        If IsInsideFolder(OCEAN_ftp_updatepath, savepath) = False Then
            Return False
        End If
        If downfile(ftpfilePath, savepath, ProgressBar1, "下载升级包") = False Then
            Return False
        End If
        Return True
    End Function


    Private Shared Function IsInsideFolder(ByVal baseDir As String, ByVal candidate As String) As Boolean
        Try
            Dim root As String = Path.GetFullPath(baseDir).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
            Return Path.GetFullPath(candidate).StartsWith(root, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

	Private Sub btnLookUpdateHistory_Click(sender As Object, e As EventArgs) Handles btnLookUpdateHistory.Click

		' Opens the update history page in the default browser, built from the configured HTTP
		' host.
		System.Diagnostics.Process.Start("http://" & MyVal.OCEAN_http_url & "/soft_bk_netu.html")

	End Sub
End Class
