' Supports a program upgrade. It finds the installed folder through a registry value, reads file
' versions, backs up a folder's files and copies this program's own folder over the install
' folder. The registry lookup goes from HKLM\Software to a subkey and then to a value, both
' matched by name without regard to case. Failures end as an empty string or False; only the
' backup asks the user what to do.
Imports System.IO
Module Module1
    Dim RegKeyName As String = "bksalepath"
    Dim RegValName As String = "path"

    Public Function get_soft_install_path() As String
        '根据注册表找到bksale路径
        Dim r As Microsoft.Win32.RegistryKey
        r = My.Computer.Registry.LocalMachine.OpenSubKey("Software")
        If r IsNot Nothing Then
            Try
                readValue(r)
                ' readReg searches the subkeys of Software; the Finally closes r after that result
                ' is taken.
                Return readReg(r)
            Finally
                r.Close()
            End Try
        Else
            Return ""
        End If
    End Function


    Private Function readReg(ByVal r As Microsoft.Win32.RegistryKey) As String
        Dim bksubkeyPath, subkeyPath() As String
        If r.SubKeyCount > 0 Then
            subkeyPath = r.GetSubKeyNames
            Dim i As Integer
            For i = 0 To subkeyPath.GetLength(0) - 1
                Try
                    ' The first subkey whose name matches wins, so later matches are ignored.
                    If subkeyPath(i).ToUpper = RegKeyName.ToUpper Then
                        Console.WriteLine("找到 bksale")
                        Dim bkr As Microsoft.Win32.RegistryKey
                        ' The key is opened read-only, since only its value is read.
                        bkr = r.OpenSubKey(subkeyPath(i))
                        Try
                            ' If OpenSubKey returned Nothing, readValue throws; the Catch below
                            ' turns that into an empty result.
                            bksubkeyPath = readValue(bkr)
                        Finally
                            If bkr IsNot Nothing Then bkr.Close()
                        End Try
                        Return bksubkeyPath
                    End If
                Catch ex As Exception
                    ' Any error ends the search at once instead of moving on to the remaining
                    ' subkeys.
                    Return ""
                End Try
            Next
        End If
        Return ""
    End Function

    Private Function readValue(ByVal r As Microsoft.Win32.RegistryKey) As String
        Dim subValueSupply() As String
        If r.ValueCount > 0 Then
            subValueSupply = r.GetValueNames
            Dim i As Integer
            For i = 0 To subValueSupply.GetLength(0) - 1
                If subValueSupply(i).ToString.ToUpper = RegValName.ToUpper Then
                    ' A value of any registry type is returned as its ToString form.
                    Return (r.GetValue(subValueSupply(i))).ToString
                End If
            Next
        End If
        Return ""
    End Function

    Public Function Getcurversion(ByVal filepath As String) As String
        Try
            If IO.File.Exists(filepath) = False Then Return ""
            ' FileVersion is Nothing when the file has no version resource; ToString then throws
            ' and the Catch returns "".
            Return FileVersionInfo.GetVersionInfo(filepath).FileVersion.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function Bak_Db(ByVal SouPath As String) As Boolean
        Try
            ' The stamp goes down to seconds, so two runs in the same second share a folder, and
            ' the overwrite flag below lets the second one replace files.
            Dim BakPath As String = "c:\大洋图书销售管理系统_升级前备份_" & Now.ToString("yyyy_MM_dd_HH_mm_ss")

            If IO.Directory.Exists(BakPath) = False Then
                IO.Directory.CreateDirectory(BakPath)
            End If
            Dim d As New DirectoryInfo(SouPath)
            ' Only files directly in SouPath are copied; subfolders are not.
            Dim fs As FileInfo() = d.GetFiles
            For Each ff As FileInfo In fs
                File.Copy(ff.FullName, BakPath & "\" & ff.Name, True)
            Next
            Return True
        Catch ex As Exception
            ' No aborts the upgrade; Yes returns True even though the backup may be partial.
            If MessageBox.Show("备份有误,您还要继续升级吗？" & vbCrLf & ex.Message, "提示", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                Return False
            End If
            Return True
        End Try
    End Function
    '复制升级文件
    Public Function CopyFn(ByVal SoftPath As String) As Boolean
        Try
            ' Copies the whole folder of the running program, subfolders included, replacing
            ' existing files in SoftPath.
            My.Computer.FileSystem.CopyDirectory(Application.StartupPath, SoftPath, True)
            Return True
        Catch ex As Exception
            MessageBox.Show("复制文件失败" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

End Module
