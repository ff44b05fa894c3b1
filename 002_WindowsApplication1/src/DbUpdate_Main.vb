Option Compare Text
Imports WindowsApplication1.MyRunTimes

Partial Module Mdl_软件更新
    ''' <summary>
    ''' Brings the main database up to the layout this build expects, as DbUpdate_Sys does for the
    ''' settings file: the offline download state table, the fixed rows of Must_Update, and the
    ''' one-off member total recount, run once per program version through 版本表. UpDB defaults
    ''' to CNmain; DbType picks the column types of a table created here.
    ''' </summary>
    Public Sub DbUpdate_Main(ByVal DbType As String, Optional ByRef UpDB As MyDB = Nothing)
        If UpDB Is Nothing Then UpDB = CNmain
        Try
            If Not UpDB.DB_Table_Check_exist("断网下载状态") Then
                Dim Ar_栏目() As String = {"2", "下载状态", "下载时间"}
                Dim Ar_类型() As String
                If DbType = "access" Then
                    Ar_类型 = New String() {"", "long", "datetime"}
                Else
                    Ar_类型 = New String() {"", "int NULL", "datetime NULL"}
                End If
                UpDB.DB_Table_add("断网下载状态", Ar_栏目, Ar_类型)
            End If
        Catch ex As Exception
            MessageBox.Show("升级主数据库失败！" & vbCrLf & ex.Message)
            Exit Sub
        End Try

        Must_Update(UpDB)

        Dim Cur_Ver As String = Mdl_加密.Get_CurSoft_Ver_Text()
        If Not VerTable_check_ver(UpDB, Cur_Ver) Then
            ' The recount reads and writes CNmain, so it runs only when that is the database being
            ' brought up to date.
            If UpDB Is CNmain Then
                If Not cmp_hy_ljjf_write_hy_table() Then Exit Sub
            End If
            VerTable_update_ver(UpDB, Cur_Ver)
        End If
    End Sub
End Module
