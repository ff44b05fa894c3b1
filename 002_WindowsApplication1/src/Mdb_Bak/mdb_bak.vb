' Backs up the main and system database files to a folder, either overwriting fixed backup files
' or writing a new timestamped folder and then pruning old ones. Auto_Bak is meant to be polled
' repeatedly; it measures minutes since startup against a configured interval and calls Bak_Db
' when a new interval slot has been reached. The mode strings, paths and limits all come from
' shared settings.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Namespace Mdb_Bak
Module mdb_bak
    Public Soft_Start_DateTime As Date = Now '记录软件启动时间,供软件自动备份数据库到D盘用
    ''' <summary>
    ''' Counts interval slots already handled by Auto_Bak, so one slot never triggers a second
    ''' backup.
    ''' </summary>
    Dim Mdb_Bak_Already_work_Num As Integer = 0  '已工作次数


    '备份数据库使用
    '输入参数为备份的目标文件夹
    Function Bak_Db(ByVal BakPath As String) As Boolean
        Dim bakpath1 As String
        Try
            Call Sysrec_Add(Now(), OC_Curr_Gh, "备份-" & LOC_Str_bak_mode)

            If System.IO.Directory.Exists(BakPath) = False Then
                System.IO.Directory.CreateDirectory(BakPath)
            End If
            Select Case LOC_Str_bak_mode
                Case "覆盖"
                    ' Overwrite mode keeps exactly one copy of each file, replacing the previous
                    ' backup.
                    System.IO.File.Copy(LOC_Str_dbpath & "\" & Main_Mdb_Filename, BakPath & "\bkdata.bak", True)
                    System.IO.File.Copy(Sys_Mdb_PathFilename, BakPath & "\bksys.bak", True)
                Case Else
                    '按日期备份 , 备份前,先删除早期的内容
                    bakpath1 = BakPath & "\" & "备份_" & Now.ToString("yyyyMMddHHmmss")
                    If System.IO.Directory.Exists(bakpath1) = False Then
                        System.IO.Directory.CreateDirectory(bakpath1)
                    End If
                    System.IO.File.Copy(LOC_Str_dbpath & "\" & Main_Mdb_Filename, bakpath1 & "\bkdata.bak", True)
                    System.IO.File.Copy(Sys_Mdb_PathFilename, bakpath1 & "\bksys.bak", True)
                    ' Pruning runs only after the new copy succeeds; an exception in copying skips
                    ' it.
                    Call Del_bak_file(BakPath)
            End Select

            Bak_Db = True
        Catch ex As Exception
            MessageBox.Show("备份有误" & vbCrLf & ex.Message)
            Bak_Db = False
        End Try
    End Function

    Private Function Del_bak_file(ByVal BakPath As String) As Boolean
        ' Any mode other than "覆盖" creates timestamped folders, but only "新增" allows deleting
        ' them.
        If LOC_Str_bak_mode <> "新增" Then
            Del_bak_file = True
            Exit Function
        End If

        If LOC_Int_Bak_new_del_flag = 0 Then
            Del_bak_file = True
            Exit Function
        End If

        If LOC_Int_Bak_new_del_day = 0 Then
            Del_bak_file = True
            Exit Function
        End If

        Dim di() As System.IO.DirectoryInfo
        Dim j As Integer
        Dim s1 As String

        Try
            di = Get_ALL_Directory(BakPath, "备份_*")
            '如果当前选择的天数为0,表示对所有的备份文件夹不做处理
            s1 = "备份_" & Now.AddDays(LOC_Int_Bak_new_del_day * -1).ToString("yyyyMMddHHmmss")

            For j = 0 To di.GetUpperBound(0)
                '因为格式为yyyyMMddHHmmss,所以可直接比较大小
                If di(j).Name < s1 Then
                    System.IO.Directory.Delete(di(j).FullName, True)
                End If
            Next

            Del_bak_file = True
        Catch ex As Exception
            MessageBox.Show("删除早期的备份文件失败!" & vbCrLf & ex.Message)
            Del_bak_file = False
        End Try
    End Function

    '自动备份
    Function Auto_Bak()
        Dim dt1 As Long, num1 As Long
        Try
            '只备份access数据库,SqlServer数据库不做备份
            If LOC_Str_DbType <> "access" Then
                Auto_Bak = True
                Exit Function
            End If

            If LOC_Int_Bak_auto_mode = 0 Then
                Auto_Bak = True
                Exit Function
            End If

            If LOC_Int_Bak_auto_time < 10 Then
                ' This raises the stored setting itself, so later calls also see at least 10
                ' minutes.
                LOC_Int_Bak_auto_time = 10 '设置备份时间间隔的下限
            End If

            '计算目前运行的时间（分钟数）
            dt1 = DateDiff(DateInterval.Minute, Soft_Start_DateTime, Now)
            '根据运行的时间数,计算应该运行的次数 
            ' 运行次数=运行时间/设定时间
            num1 = Int(dt1 / LOC_Int_Bak_auto_time)
            ' With 25 minutes elapsed and a 10-minute interval, num1 is 2; a counter of 0 gives
            ' one backup and jumps to 2, so missed slots are not replayed.
            If num1 > Mdb_Bak_Already_work_Num Then
                Bak_Db(LOC_Str_bakdbpath)
                Mdb_Bak_Already_work_Num = num1
            End If

            Auto_Bak = True
        Catch ex As Exception
            MessageBox.Show("自动备份失败！" & vbCrLf & ex.Message)
            Auto_Bak = False
        End Try
    End Function
End Module
End Namespace
