' Recomputes each member's cumulative points from the points ledger and stores them on the member
' record, and keeps a version table used to gate and record database updates. The points rebuild
' reads all totals before issuing any updates. The version helpers run against the database object
' passed to them, and each reports failure by returning False instead of throwing.
Option Compare Text

Imports System.Data.OleDb
Imports EvlebexMis09
Imports LitJson


Partial Module Mdl_软件更新
    Private Function cmp_hy_ljjf_write_hy_table() As Boolean

        Dim sqlstr As String = ""
        Dim dbread As OleDbDataReader = Nothing



        Dim hy_class As New Class_hy
        Dim idx As Integer = -1
        Dim aryhkh() As String = Nothing

        Dim arylj() As Decimal = Nothing
        Try

            '统合会员积分
            Dim add_yw As String = "'" & hy_class.Jf_Add_Dec_Ywlx.AddJf & "','" & hy_class.Jf_Add_Dec_Ywlx.LsAddJf & "'"
            ' Only rows whose 业务 is one of the two "add" business types from Class_hy are summed,
            ' so deductions never lower the total; one row per card number.
            sqlstr = "select 会员卡号, sum(积分变化) as ljjf from 会员积分表 where 业务 in (" & add_yw & ") group by 会员卡号"
            CNmain.RunSql(sqlstr, dbread)
            ' Totals are buffered into parallel arrays so the reader is closed before the per-card
            ' update statements run.
            Do While dbread.Read
                idx += 1

                ReDim Preserve aryhkh(idx)
                aryhkh(idx) = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(dbread.Item("会员卡号"))
                ReDim Preserve arylj(idx)
                arylj(idx) = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(dbread.Item("ljjf"))
            Loop
            dbread.Close()
            ' With no rows, idx stays -1 and no update runs; members without add records keep
            ' their current 累计积分.
            For i As Integer = 0 To idx
                sqlstr = "update 会员信息 set 累计积分=" & arylj(i) & " where 会员卡号='" & Replace(aryhkh(i), "'", "''") & "'"
                CNmain.RunSql(sqlstr)
            Next


            Return True
        Catch ex As Exception
            MessageBox.Show("更新会员的累计积分失败!" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(dbread) AndAlso Not dbread.IsClosed Then
                dbread.Close()
            End If
        End Try

    End Function

    Private Function VerTable_check_ver(ByRef UpDB As MyDB, ByVal check_ver As String) As Boolean
        Dim dbread As OleDbDataReader = Nothing

        Try
            If Not IsNothing(dbread) Then
                dbread.Close()
            End If
            ' True only when no stored version sorts below check_ver as text; any exception also
            ' yields False.
            UpDB.RunSql("select 版本号 from 版本表 where 版本号 < '" & Replace(check_ver, "'", "''") & "'", dbread)
            Return Not dbread.HasRows

        Catch ex As Exception
            Return False
        Finally
            If Not IsNothing(dbread) Then
                dbread.Close()
            End If
        End Try

    End Function

    Private Function VerTable_update_ver(ByRef UpDB As MyDB, ByVal new_ver As String) As Boolean

        Try
            Dim iRow As Integer = 0

            ' The update has no WHERE clause, so it rewrites every row; iRow receives the affected
            ' count, and zero means an empty table, which triggers the insert.
            UpDB.RunSql("update 版本表 set 版本号='" & Replace(new_ver, "'", "''") & "',备注='" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "'", iRow)
            If iRow = 0 Then
                UpDB.RunSql("insert into 版本表 (版本号,备注) values ('" & Replace(new_ver, "'", "''") & "','" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "')")
            End If

            Return True
        Catch ex As Exception

            Return False
        End Try

    End Function


End Module
