' Copies product records from an old database, read through OleDb readers on olddb, into the main
' database through Class_SP or SQL run on CNmain. Each import function follows the same pattern.
' It counts the source rows, adds a progress row to the form's dt table and selects it in dgv,
' then reads the source rows one at a time. Each row updates the 进度 cell, and the UI gets a chance
' to repaint every 50 rows. A function returns True when it finishes; an exception shows a message
' box, returns False, and the Finally block closes any open reader.
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Partial Public Class FrmSet_In_old_mdb

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports the bookinfo products, adding each one through Class_SP.SP_Add with its category
    ''' name resolved from the old 类别 table.
    ''' </summary>
    Private Function IN_sp(ByVal olddb As MyDB) As Boolean
        Dim dr_old As OleDbDataReader = Nothing, dr_old_ As OleDbDataReader = Nothing

        Dim NO As Integer = 0
        Dim sql As String = ""

        Try
            Dim Sp As New Class_SP

            ' Uses the same 加权数量 <> 1 filter as the main query so 总数 matches the rows processed;
            ' under SQL comparison rules, rows whose 加权数量 is NULL are left out of both.
            olddb.RunSql("select count(*) as spnum from bookinfo  where 加权数量 <> 1 ", dr_old)
            dr_old.Read()
            dr = dt.NewRow
            dr("项目") = "导入商品"
            dr("总数") = dr_old("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            ' Moves the current cell to the newly added row so the grid shows the step now
            ' running.
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            ' The count reader is closed here, before dr_old is given the main query's reader, so
            ' it is not left open.
            If Not IsNothing(dr_old) Then dr_old.Close()

            ' The subquery keeps only categories whose 项目 is 商品; the left join still returns
            ' products with no matching category, and their 类别名称 is null.
            sql = "select 类别编号,类别 from 类别 where 项目='商品'"
            olddb.RunSql("select  sp.*,lb.类别 as 类别名称 from bookinfo sp left join (" & sql & ") lb on sp.类别=lb.类别编号 where sp.加权数量<>1 order by sp.book_id", dr_old)

            Do While dr_old.Read

                NO += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = NO
                ' NO / 50 is a floating-point division, so it equals Int(NO / 50) only on
                ' multiples of 50. For example, NO = 100 gives 2 = 2 and calls DoEvents, while NO
                ' = 101 gives 2.02 against 2 and skips it.
                If NO / 50 = Int(NO / 50) Then Application.DoEvents()

                ' The single Sp object is reused for every row, so SP_Init is called on Spxx
                ' before the fields are filled.
                Sp.SP_Init(Sp.Spxx)
                Sp.Spxx.Bkid = dr_old("book_id")
                Sp.Spxx.Spmc = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("书名")))
                Sp.Spxx.Txm = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("条形码")))
                Sp.Spxx.Sh = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("订货号")))
                Sp.Spxx.Lb = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("类别名称")))
                Sp.Spxx.Dw = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("单位")))
                ' The Cbs value is not read from a source column; it is derived from the barcode
                ' just cleaned on the line above, so it must come after Txm is set.
                Sp.Spxx.Cbs = Sp.Get_Cbs_From_Txm(Sp.Spxx.Txm)
                Sp.Spxx.ZZ = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("著作")))
                Sp.Spxx.Dj = OC_DbFiledVal_Ret_DecimalVal(dr_old("单价"))
                Sp.Spxx.Lszk = OC_DbFiledVal_Ret_DecimalVal(dr_old("零售折扣"))
                ' Both wholesale discount levels, Pfzk1 and Pfzk2, are filled from the one 批发折扣
                ' column.
                Sp.Spxx.Pfzk1 = OC_DbFiledVal_Ret_DecimalVal(dr_old("批发折扣"))
                Sp.Spxx.Pfzk2 = OC_DbFiledVal_Ret_DecimalVal(dr_old("批发折扣"))
                Sp.Spxx.Jhzk = OC_DbFiledVal_Ret_DecimalVal(dr_old("进货折扣"))
                Sp.Spxx.ZdLszk = OC_DbFiledVal_Ret_DecimalVal(dr_old("最低零售折扣"))
                Sp.Spxx.ZdPfzk = OC_DbFiledVal_Ret_DecimalVal(dr_old("最低批发折扣"))
                ' A flag is True only when the column's numeric value is exactly 1; 0, 2 or any
                ' other value gives False. The same rule applies to every _Flag field below.
                Sp.Spxx.Kctx_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr_old("库存提示")) = 1, True, False)
                Sp.Spxx.TZS_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr_old("套装")) = 1, True, False)
                Sp.Spxx.Jfsp_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr_old("积分")) = 1, True, False)
                Sp.Spxx.Stop_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr_old("停用")) = 1, True, False)
                Sp.Spxx.QK_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr_old("期刊")) = 1, True, False)
                Sp.Spxx.online_Flag = 0
                Sp.Spxx.online_no = 0
                Sp.Spxx.Hyzk = OC_DbFiledVal_Ret_DecimalVal(dr_old("会员折扣"))
                Sp.Spxx.KcXx = OC_DbFiledVal_Ret_DecimalVal(dr_old("最低库存"))
                Sp.Spxx.KcSx = 0
                Sp.Spxx.Cbj = OC_DbFiledVal_Ret_DecimalVal(dr_old("加权平均价"))
                Sp.Spxx.Zhjhj = OC_DbFiledVal_Ret_DecimalVal(dr_old("最后进货价"))
                ' ToString turns a DBNull date into an empty string and formats any other date by
                ' the current culture.
                Sp.Spxx.Zhjhsj = dr_old("最后进货日期").ToString
                Sp.Spxx.Zhchgsj = dr_old("最后变更时间").ToString
                Sp.Spxx.Zhsalesj = ""
                Sp.Spxx.TotalSaleSL = 0
                Sp.Spxx.TotalJhSL = 0
                Sp.Spxx.Pic_Path_Filename = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("图片路径")))
                Sp.Spxx.Spjj = OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("商品简介")))
                Sp.Spxx.Xgsp_Flag = IIf(OC_DbFiledVal_Ret_DecimalVal(dr_old("限购数量_flag")) = 1, True, False)
                Sp.Spxx.Xgsl = OC_DbFiledVal_Ret_DecimalVal(dr_old("限购数量"))
                Sp.Spxx.Kcsl = OC_DbFiledVal_Ret_DecimalVal(dr_old("库存数"))
                Sp.Spxx.Qtsx1 = ""
                Sp.Spxx.Qtsx2 = ""
                Sp.Storenamejg = Nothing

                ' An exception from SP_Add jumps to the Catch and ends the loop, so products after
                ' the failing one are not imported.
                Sp.SP_Add("旧版导入", False, 0L)

            Loop

            IN_sp = True

        Catch ex As Exception
            MessageBox.Show("导入bookinfo失败！" & vbCrLf & ex.Message)
            IN_sp = False
        Finally
            If Not IsNothing(dr_old) Then dr_old.Close()
            If Not IsNothing(dr_old_) Then dr_old_.Close()
        End Try


    End Function

    ''' <summary>
    ''' Copies stock quantities per warehouse. It updates existing [book仓库] rows in the main
    ''' database rather than inserting them, so a source row with no matching bkid and 仓库 changes
    ''' nothing.
    ''' </summary>
    Private Function IN_sp_kc(ByVal olddb As MyDB) As Boolean
        Dim dr_old As OleDbDataReader = Nothing, dr_old_ As OleDbDataReader = Nothing

        Dim NO As Integer = 0
        Dim sql As String = ""

        Try
            Dim Sp As New Class_SP

            ' Unlike IN_sp, the count and the main query here take every row with no filter.
            olddb.RunSql("select count(*) as spnum from book仓库    ", dr_old)
            dr_old.Read()
            dr = dt.NewRow
            dr("项目") = "导入商品库存"
            dr("总数") = dr_old("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            If Not IsNothing(dr_old) Then dr_old.Close()

            olddb.RunSql("select  * from book仓库", dr_old)

            Do While dr_old.Read

                NO += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = NO
                If NO / 50 = Int(NO / 50) Then Application.DoEvents()

                ' Values are joined straight into the SQL text, and only the warehouse name passes
                ' through OC_Str_Rules. For example, book_id 15, 仓库 A and 数量 3 give: update
                ' [book仓库] set 数量=3 where bkid=15 and 仓库='A'.
                sql = "update [book仓库] set 数量=" & OC_DbFiledVal_Ret_DecimalVal(dr_old("数量")) &
                    " where bkid=" & CLng(dr_old("book_id")) & "  and 仓库='" & OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("仓库"))) & "'"
                CNmain.RunSql(sql)
            Loop
            IN_sp_kc = True
        Catch ex As Exception
            MessageBox.Show("导入仓库数量失败！" & vbCrLf & ex.Message)
            IN_sp_kc = False
        Finally
            If Not IsNothing(dr_old) Then dr_old.Close()
            If Not IsNothing(dr_old_) Then dr_old_.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts each row of the old book批发折扣 table, the per-customer discounts, into the main
    ''' database's table of the same name, keyed by bkid and 客户编号.
    ''' </summary>
    Private Function IN_sp_khjg(ByVal olddb As MyDB) As Boolean
        Dim dr_old As OleDbDataReader = Nothing, dr_old_ As OleDbDataReader = Nothing

        Dim NO As Integer = 0
        Dim sql As String = ""

        Try
            Dim Sp As New Class_SP

            olddb.RunSql("select count(*) as spnum from book批发折扣    ", dr_old)
            dr_old.Read()
            dr = dt.NewRow
            dr("项目") = "导入商品对应客户的折扣"
            dr("总数") = dr_old("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            If Not IsNothing(dr_old) Then dr_old.Close()

            olddb.RunSql("select  * from book批发折扣", dr_old)

            Do While dr_old.Read

                NO += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = NO
                If NO / 50 = Int(NO / 50) Then Application.DoEvents()

                ' The 日期 column is always written as an empty string, whatever the source row
                ' holds.
                sql = "insert into [book批发折扣] (bkid,客户编号,折扣,数量,日期) " &
               " values (" & CLng(dr_old("book_id")) & ",'" & OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("客户编号"))) &
                    "'," & OC_DbFiledVal_Ret_DecimalVal(dr_old("折扣")) & "," & OC_DbFiledVal_Ret_DecimalVal(dr_old("数量")) & ",'')"
                CNmain.RunSql(sql)
            Loop
            IN_sp_khjg = True
        Catch ex As Exception
            MessageBox.Show("导入商品对应客户的折扣失败！" & vbCrLf & ex.Message)
            IN_sp_khjg = False
        Finally
            If Not IsNothing(dr_old) Then dr_old.Close()
            If Not IsNothing(dr_old_) Then dr_old_.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts the per-supplier purchase discounts from book进货折扣 in the same way, with 供应商编号 in
    ''' place of 客户编号.
    ''' </summary>
    Private Function IN_sp_gysjg(ByVal olddb As MyDB) As Boolean
        Dim dr_old As OleDbDataReader = Nothing, dr_old_ As OleDbDataReader = Nothing

        Dim NO As Integer = 0
        Dim sql As String = ""

        Try
            Dim Sp As New Class_SP

            olddb.RunSql("select count(*) as spnum from book进货折扣    ", dr_old)
            dr_old.Read()
            dr = dt.NewRow
            dr("项目") = "导入商品对应供应商的折扣"
            dr("总数") = dr_old("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            If Not IsNothing(dr_old) Then dr_old.Close()

            olddb.RunSql("select  * from book进货折扣", dr_old)

            Do While dr_old.Read

                NO += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = NO
                If NO / 50 = Int(NO / 50) Then Application.DoEvents()

                ' As in IN_sp_khjg, 日期 is written as an empty string and the numeric values are
                ' joined into the SQL text unquoted.
                sql = "insert into [book进货折扣] (bkid,供应商编号,折扣,数量,日期) " &
                 " values (" & CLng(dr_old("book_id")) & ",'" & OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("供应商编号"))) &
                    "'," & OC_DbFiledVal_Ret_DecimalVal(dr_old("折扣")) & "," & OC_DbFiledVal_Ret_DecimalVal(dr_old("数量")) & ",'')"
                CNmain.RunSql(sql)
            Loop
            IN_sp_gysjg = True
        Catch ex As Exception
            MessageBox.Show("导入商品对应供应商的折扣失败！" & vbCrLf & ex.Message)
            IN_sp_gysjg = False
        Finally
            If Not IsNothing(dr_old) Then dr_old.Close()
            If Not IsNothing(dr_old_) Then dr_old_.Close()
        End Try

    End Function

    ''' <summary>
    ''' Inserts member-category discounts from book会员折扣; unlike the other imports it creates no
    ''' Class_SP.
    ''' </summary>
    Private Function IN_sp_hyzk(ByVal olddb As MyDB) As Boolean
        Dim dr_old As OleDbDataReader = Nothing, dr_old_ As OleDbDataReader = Nothing

        Dim NO As Integer = 0
        Dim sql As String = ""

        Try

            olddb.RunSql("select count(*) as spnum from book会员折扣    ", dr_old)
            dr_old.Read()
            dr = dt.NewRow
            dr("项目") = "导入会员折扣"
            dr("总数") = dr_old("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            If Not IsNothing(dr_old) Then dr_old.Close()

            olddb.RunSql("select  * from book会员折扣", dr_old)

            Do While dr_old.Read

                NO += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = NO
                If NO / 50 = Int(NO / 50) Then Application.DoEvents()

                ' The 会员类别 text is passed through OC_Str_Rules before being quoted, while bkid and
                ' 折扣 are written unquoted.
                sql = "insert into [book会员折扣] (bkid,会员类别,折扣) values (" & CLng(dr_old("book_id")) & ",'" & OC_Str_Rules(OC_DbFiledVal_Ret_StrVal(dr_old("会员类别"))) & "'," & OC_DbFiledVal_Ret_DecimalVal(dr_old("折扣")) & ")"
                CNmain.RunSql(sql)
            Loop
            IN_sp_hyzk = True
        Catch ex As Exception
            MessageBox.Show("导入会员折扣失败！" & vbCrLf & ex.Message)
            IN_sp_hyzk = False
        Finally
            If Not IsNothing(dr_old) Then dr_old.Close()
            If Not IsNothing(dr_old_) Then dr_old_.Close()
        End Try

    End Function

End Class
