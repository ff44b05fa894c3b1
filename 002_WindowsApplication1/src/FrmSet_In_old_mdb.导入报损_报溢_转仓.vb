' Copies 报损, 报溢 and 转仓 records dated on or after the DTPrq date from an old database (olddb) into
' the main database, and handles the form's close, connection-test, clear-data and backup buttons.
' Each import function runs in two phases. First it reads matching olddb rows and writes one
' document line plus stock ledger entries per row. Then it walks every distinct 单据编号 in the main
' table and writes the summed totals back onto that document's lines. The summing phase must come
' second so the totals include the lines just added. Progress goes into a new dt row and the last
' dgv row's 进度 cell.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when both phases finish. Any exception shows a message box and returns False,
    ''' and this method does not undo lines already written before the failure. olddb supplies the
    ''' source rows, while Mdl_数据库相关.CNmain runs the summing queries.
    ''' </summary>
    Private Function IN_KCBSD(ByVal olddb As MyDB) As Boolean
        Dim o1 As MyDJ.Mdl_金额_收款单_付款单._DJStruct_BSD
        Dim tmpint As Integer
        Dim T_sp As New Class_SP
        Dim dr1 As OleDbDataReader = Nothing
        Dim dr2 As OleDbDataReader = Nothing
        Dim dr_DJ As OleDbDataReader = Nothing
        tmpint = 0
        Dim tmpstring As New System.Text.StringBuilder
        Try
            Dim myfunc As New Class_hy

            If Not IsNothing(dr_DJ) Then dr_DJ.Close()
            ' Counts the rows first so the progress row's 总数 shows how many will be copied. Only
            ' rows whose 盘点方式 is '报损' are counted, and the date is formatted with
            ' OC_format_DateTime and placed between the ### delimiters.
            olddb.RunSql("select count(*) as spnum from 盘点记录表 where 盘点方式='报损' and 盘点时间 >= ###" & DTPrq.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###", dr_DJ)
            ' A count query returns exactly one row, so the single Read positions on it without
            ' testing the result.
            dr_DJ.Read()
            dr = dt.NewRow
            dr.Item("项目") = "报损单"
            dr.Item("总数") = dr_DJ.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            ' Moving the current cell to the newest grid row keeps the progress line in view while
            ' the loop updates it.
            Me.dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            ' The count reader is closed before RunSql reuses dr_DJ. The filter here must match
            ' the count query, or 总数 and 进度 will disagree.
            If Not IsNothing(dr_DJ) Then dr_DJ.Close()
            olddb.RunSql("select * from 盘点记录表 where 盘点方式='报损' and 盘点时间 >= ###" & DTPrq.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###", dr_DJ)
            Do While dr_DJ.Read()
                tmpint = tmpint + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = tmpint
                ' Yields to the message loop only when tmpint is a multiple of 50. At 100, 100/50
                ' = 2 equals Int(2); at 101, the quotient 2.02 differs from 2. This keeps the form
                ' responsive without calling DoEvents on every row.
                If (tmpint / 50) = Int(tmpint / 50) Then
                    Application.DoEvents()
                End If
                o1.djbh = dr_DJ.Item("盘点编号").ToString
                o1.Djzt = Mdl_全局变量.YwDj_Zt.YXDJ
                ' The document time is built from the date part of 盘点时间 and the time of day in
                ' 盘点时间time, joined as text and parsed back by CDate. Both columns must therefore
                ' hold values CDate can convert.
                o1.Rq = CDate(CDate(dr_DJ.Item("盘点时间")).ToString("yyyy-MM-dd") & " " & CDate(dr_DJ.Item("盘点时间time")).ToString("HH:mm:ss"))
                o1.Ck = dr_DJ.Item("仓库").ToString
                o1.Gh = dr_DJ.Item("工号").ToString
                ' The document's StoreName and Jqbh both come from the source 机器编号, whereas the
                ' ledger entry below uses the current store and machine globals.
                o1.StoreName = dr_DJ.Item("机器编号").ToString
                o1.Jqbh = dr_DJ.Item("机器编号").ToString
                o1.Hjsl = 0
                o1.Hjmy = 0
                o1.Hjsy = 0
                o1.DjBz = ""
                o1.Bkid = dr_DJ.Item("book_id")
                o1.sl = dr_DJ.Item("盘点数")
                o1.bssy = dr_DJ.Item("成本价")

                ' Unit cost is 成本价 divided by quantity: 成本价 30 with 盘点数 3 gives Cbdj 10. A zero
                ' quantity keeps the total as the unit cost instead of dividing by zero.
                If o1.sl <> 0 Then
                    o1.Cbdj = o1.bssy / o1.sl
                Else
                    o1.Cbdj = o1.bssy
                End If
                ' The 码洋 value is quantity times the price returned by Get_Sp_Dj: 3 × 25 = 75. The
                ' price is looked up now, not read from the source row.
                o1.bsmy = o1.sl * T_sp.Get_Sp_Dj(o1.Bkid)
                o1.bz = ""
                '插入报损单 并且插入商品库存明细账
                MyDJ.Mdl_金额_收款单_付款单.KCBSD_ADD(o1, Mdl_全局变量.YwDj_Type.Bs_zsd)
                ' T_sp.Kcdtb is one shared buffer reused for every row, so each field is
                ' reassigned before kcdtb_add. Leaving a field out would carry the previous row's
                ' value into the new ledger entry.
                T_sp.Kcdtb.djbh = o1.djbh
                T_sp.Kcdtb.dwbh = ""
                T_sp.Kcdtb.dwmc = ""
                T_sp.Kcdtb.rq = o1.Rq
                T_sp.Kcdtb.ywlx = Mdl_全局变量.YwDj_Type.Bs_zsd
                T_sp.Kcdtb.ck = o1.Ck
                T_sp.Kcdtb.Bkid = o1.Bkid
                ' A loss posts negated quantity and amounts while unit prices stay positive.
                ' Quantity 3 with cost 30 posts -3 and -30 at Dj 10.
                T_sp.Kcdtb.sl = o1.sl * (-1)
                T_sp.Kcdtb.je = o1.bssy * (-1)
                T_sp.Kcdtb.Dj = o1.Cbdj
                T_sp.Kcdtb.cbdj = o1.Cbdj
                T_sp.Kcdtb.cbje = o1.bssy * (-1)
                T_sp.Kcdtb.gh = o1.Gh
                T_sp.Kcdtb.Ywy = ""
                T_sp.Kcdtb.Tcje = 0
                T_sp.Kcdtb.StoreName = Mdl_全局变量.OC_Curr_StoreName
                T_sp.Kcdtb.Jqbh = Mdl_全局变量.OC_Curr_jqbh
                T_sp.Kcdtb.Zk = 1
                T_sp.Kcdtb.Zhdj = o1.Cbdj
                T_sp.kcdtb_add(T_sp.Kcdtb)

            Loop

            '汇总报损单 
            If Not IsNothing(dr1) Then dr1.Close()
            ' Counts distinct 单据编号 across the whole main 报损单 table, including documents that were
            ' there before this import.
            Mdl_数据库相关.CNmain.RunSql("select count(*) as spnum from   (select distinct 单据编号   from 报损单  )  as BSD ", dr1)

            dr = dt.NewRow
            dr.Item("项目") = "报损汇总"
            dr1.Read()
            dr.Item("总数") = dr1.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            Me.dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            tmpint = 0
            If Not IsNothing(dr1) Then dr1.Close()
            Mdl_数据库相关.CNmain.RunSql(" select distinct 单据编号   from 报损单  ", dr1)
            Do While dr1.Read()
                tmpint = tmpint + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = tmpint
                ' Unlike the copy loop, this loop calls DoEvents on every document number.
                Application.DoEvents()

                If Not IsNothing(dr2) Then dr2.Close()
                ' Sums quantity, 码洋 and 实洋 over all lines of one document. Single quotes in the
                ' number are doubled so it stays a valid SQL string literal.
                Mdl_数据库相关.CNmain.RunSql("select sum(报损数量) as hjsl,sum(码洋) as hjmy ,sum(实洋) as hjsy from 报损单  where 单据编号='" & dr1.Item("单据编号").ToString.Replace("'", "''") & "'", dr2)
                dr2.Read()
                ' Writes the sums into 合计数量, 合计码洋 and 合计实洋 on every line of that document, so each
                ' line carries the document totals. The sums are concatenated as text, so their
                ' string form becomes the SQL number literal.
                Mdl_数据库相关.CNmain.RunSql("update 报损单 set 合计数量=" & dr2.Item("hjsl") & ",合计码洋=" & dr2.Item("hjmy") & ",合计实洋=" & dr2.Item("hjsy") & "   where 单据编号='" & dr1.Item("单据编号").ToString.Replace("'", "''") & "'")

            Loop

            IN_KCBSD = True
        Catch ex As Exception
            MessageBox.Show("导入报损单记录表失败！" & vbCrLf & ex.Message)
            IN_KCBSD = False
        Finally
            ' Closes whichever readers were opened, on success or failure, so no reader stays open
            ' after the method returns.
            If Not IsNothing(dr1) Then dr1.Close()
            If Not IsNothing(dr2) Then dr2.Close()
            If Not IsNothing(dr_DJ) Then dr_DJ.Close()
        End Try

    End Function
    ''' <summary>
    ''' Mirrors IN_KCBSD for rows whose 盘点方式 is '报溢' and for the 报溢单 table, with the same True/False
    ''' result and progress rows. It differs in the struct type, the document type By_zsd and the
    ''' ledger sign.
    ''' </summary>
    Private Function IN_KCBYD(ByVal olddb As MyDB) As Boolean
        Dim o1 As MyDJ.Mdl_金额_收款单_付款单._DJStruct_BYD
        Dim tmpint As Integer
        Dim T_sp As New Class_SP
        Dim dr1 As OleDbDataReader = Nothing
        Dim dr2 As OleDbDataReader = Nothing
        Dim dr_DJ As OleDbDataReader = Nothing
        tmpint = 0
        Dim tmpstring As New System.Text.StringBuilder
        Try
            Dim myfunc As New Class_hy

            If Not IsNothing(dr_DJ) Then dr_DJ.Close()
            olddb.RunSql("select count(*) as spnum from 盘点记录表 where 盘点方式='报溢' and 盘点时间 >= ###" & DTPrq.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###", dr_DJ)
            dr_DJ.Read()
            dr = dt.NewRow
            dr.Item("项目") = "报溢单"
            dr.Item("总数") = dr_DJ.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            Me.dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            If Not IsNothing(dr_DJ) Then dr_DJ.Close()
            olddb.RunSql("select * from 盘点记录表 where 盘点方式='报溢' and 盘点时间 >= ###" & DTPrq.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###", dr_DJ)
            Do While dr_DJ.Read()
                tmpint = tmpint + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = tmpint
                If (tmpint / 50) = Int(tmpint / 50) Then
                    Application.DoEvents()
                End If
                o1.djbh = dr_DJ.Item("盘点编号").ToString
                o1.Djzt = Mdl_全局变量.YwDj_Zt.YXDJ
                o1.Rq = CDate(CDate(dr_DJ.Item("盘点时间")).ToString("yyyy-MM-dd") & " " & CDate(dr_DJ.Item("盘点时间time")).ToString("HH:mm:ss"))
                o1.Ck = dr_DJ.Item("仓库").ToString
                o1.Gh = dr_DJ.Item("工号").ToString
                o1.StoreName = dr_DJ.Item("机器编号").ToString
                o1.Jqbh = dr_DJ.Item("机器编号").ToString
                o1.Hjsl = 0
                o1.Hjmy = 0
                o1.Hjsy = 0
                o1.DjBz = ""
                o1.Jqbh = dr_DJ.Item("机器编号").ToString
                o1.Bkid = dr_DJ.Item("book_id")
                o1.sl = dr_DJ.Item("盘点数")
                o1.bysy = dr_DJ.Item("成本价")
                ' 码洋 is computed before the unit cost here, but neither value depends on the
                ' other, so the order does not change the result.
                o1.bymy = o1.sl * T_sp.Get_Sp_Dj(o1.Bkid)
                If o1.sl <> 0 Then
                    o1.Cbdj = o1.bysy / o1.sl
                Else
                    o1.Cbdj = o1.bysy
                End If
                o1.bz = ""
                '插入报溢单 并且插入商品库存明细账
                MyDJ.Mdl_金额_收款单_付款单.KCBYD_ADD(o1, Mdl_全局变量.YwDj_Type.By_zsd)
                T_sp.Kcdtb.djbh = o1.djbh
                T_sp.Kcdtb.dwbh = ""
                T_sp.Kcdtb.dwmc = ""
                T_sp.Kcdtb.rq = o1.Rq
                T_sp.Kcdtb.ywlx = Mdl_全局变量.YwDj_Type.By_zsd
                T_sp.Kcdtb.ck = o1.Ck
                T_sp.Kcdtb.Bkid = o1.Bkid
                ' A gain posts positive quantity and amounts: 盘点数 2 with 成本价 20 posts +2 and +20
                ' at Dj 10.
                T_sp.Kcdtb.sl = o1.sl
                T_sp.Kcdtb.je = o1.bysy
                T_sp.Kcdtb.Dj = o1.Cbdj
                T_sp.Kcdtb.cbdj = o1.Cbdj
                T_sp.Kcdtb.cbje = o1.bysy
                T_sp.Kcdtb.gh = o1.Gh
                T_sp.Kcdtb.Ywy = ""
                T_sp.Kcdtb.Tcje = 0
                T_sp.Kcdtb.StoreName = Mdl_全局变量.OC_Curr_StoreName
                T_sp.Kcdtb.Jqbh = Mdl_全局变量.OC_Curr_jqbh
                T_sp.Kcdtb.Zk = 1
                T_sp.Kcdtb.Zhdj = o1.Cbdj


                T_sp.kcdtb_add(T_sp.Kcdtb)

            Loop

            '汇总报溢单 
            If Not IsNothing(dr1) Then dr1.Close()
            ' As with losses, the summary covers every document number in 报溢单, not only those
            ' imported now.
            Mdl_数据库相关.CNmain.RunSql("select count(*) as spnum from   (select distinct 单据编号   from 报溢单  )  as BYD ", dr1)

            dr = dt.NewRow
            dr.Item("项目") = "报溢汇总"
            dr1.Read()
            dr.Item("总数") = dr1.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            Me.dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            tmpint = 0
            If Not IsNothing(dr1) Then dr1.Close()
            Mdl_数据库相关.CNmain.RunSql(" select distinct 单据编号   from 报溢单  ", dr1)
            Do While dr1.Read()
                tmpint = tmpint + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = tmpint
                Application.DoEvents()

                If Not IsNothing(dr2) Then dr2.Close()
                ' Sums 报溢数量 in place of 报损数量; the update below then writes the same totals on
                ' every line of the document.
                Mdl_数据库相关.CNmain.RunSql("select sum(报溢数量) as hjsl,sum(码洋) as hjmy,sum(实洋) as hjsy  from 报溢单  where 单据编号='" & dr1.Item("单据编号").ToString.Replace("'", "''") & "'", dr2)
                dr2.Read()
                Mdl_数据库相关.CNmain.RunSql("update 报溢单 set 合计数量=" & dr2.Item("hjsl") & ",合计码洋=" & dr2.Item("hjmy") & ",合计实洋=" & dr2.Item("hjsy") & "   where 单据编号='" & dr1.Item("单据编号").ToString.Replace("'", "''") & "'")

            Loop


            IN_KCBYD = True
        Catch ex As Exception
            MessageBox.Show("导入报溢单记录表失败！" & vbCrLf & ex.Message)
            IN_KCBYD = False
        Finally
            If Not IsNothing(dr1) Then dr1.Close()
            If Not IsNothing(dr2) Then dr2.Close()
            If Not IsNothing(dr_DJ) Then dr_DJ.Close()
        End Try
    End Function


    ''' <summary>
    ''' Imports 转仓单 rows dated on or after DTPrq, with no 盘点方式 filter, and posts two ledger entries
    ''' per row. Returns True or False like the other imports.
    ''' </summary>
    Private Function IN_KCZCD(ByVal olddb As MyDB) As Boolean

        Dim o1 As MyDJ.Mdl_金额_收款单_付款单._DJStruct_ZCD
        Dim tmpint As Integer
        Dim T_sp As New Class_SP
        Dim dr1 As OleDbDataReader = Nothing
        Dim dr2 As OleDbDataReader = Nothing
        Dim dr_dj As OleDbDataReader = Nothing
        tmpint = 0
        Dim tmpstring As New System.Text.StringBuilder
        Try
            Dim myfunc As New Class_hy

            If Not IsNothing(dr_dj) Then dr_dj.Close()
            olddb.RunSql("select count(*) as spnum from 转仓单 where  时间 >= ###" & DTPrq.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### ", dr_dj)
            dr_dj.Read()
            dr = dt.NewRow
            dr.Item("项目") = "转仓单"
            dr.Item("总数") = dr_dj.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            Me.dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            If Not IsNothing(dr_dj) Then dr_dj.Close()
            olddb.RunSql("select * from 转仓单  where  时间 >= ###" & DTPrq.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### ", dr_dj)
            Do While dr_dj.Read()
                tmpint = tmpint + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = tmpint
                If (tmpint / 50) = Int(tmpint / 50) Then
                    Application.DoEvents()
                End If
                o1.djbh = dr_dj.Item("转仓单编号").ToString
                o1.Djzt = Mdl_全局变量.YwDj_Zt.YXDJ
                ' The document time is built from 时间 and 时间time in the same way as the 盘点 imports.
                o1.Rq = CDate(CDate(dr_dj.Item("时间")).ToString("yyyy-MM-dd") & " " & CDate(dr_dj.Item("时间time")).ToString("HH:mm:ss"))
                o1.Ck_Out = dr_dj.Item("仓库").ToString
                o1.Ck_In = dr_dj.Item("转仓仓库").ToString
                ' Operator, store and machine come from the current-session globals, not from the
                ' source row.
                o1.Gh = Mdl_全局变量.OC_Curr_Gh
                o1.StoreName = Mdl_全局变量.OC_Curr_StoreName
                o1.Hjsl = 0
                o1.Hjmy = 0
                o1.Hjsy = 0
                o1.DjBz = ""
                o1.Jqbh = Mdl_全局变量.OC_Curr_jqbh
                o1.Bkid = dr_dj.Item("book_id")
                o1.sl = dr_dj.Item("转仓数量")
                o1.zcmy = o1.sl * T_sp.Get_Sp_Dj(o1.Bkid)
                o1.zcsy = dr_dj.Item("成本价")

                If o1.sl <> 0 Then
                    o1.Cbdj = o1.zcsy / o1.sl
                Else
                    o1.Cbdj = o1.zcsy
                End If
                o1.bz = ""
                ' The transfer is recorded as shipped and fully received at the document time.
                ' RecSL equals the sent quantity, NoJsSL is 0, and both time texts are Rq in
                ' OC_format_DateTime.
                o1.ShSJ_text = o1.Rq.ToString(Mdl_全局变量.OC_format_DateTime)
                o1.RecSL = o1.sl
                o1.RecSJ_text = o1.Rq.ToString(Mdl_全局变量.OC_format_DateTime)
                o1.RecBZ = ""
                o1.NoJsSL = 0
                o1.NoJsSJ_text = ""
                o1.NoJsBZ = ""
                o1.RecNojs_Gh = Mdl_全局变量.OC_Curr_Gh

                '插入转仓单 并且插入商品库存明细账
                MyDJ.Mdl_金额_收款单_付款单.ZCD_ADD(o1, Mdl_全局变量.YwDj_Type.Zc_zsd)

                T_sp.Kcdtb.djbh = o1.djbh
                T_sp.Kcdtb.dwbh = ""
                T_sp.Kcdtb.dwmc = ""
                ' Rq is formatted with OC_format_DateTime and parsed back, so the ledger time
                ' keeps only what that format preserves.
                T_sp.Kcdtb.rq = CDate(o1.Rq.ToString(Mdl_全局变量.OC_format_DateTime))
                T_sp.Kcdtb.ywlx = Mdl_全局变量.YwDj_Type.Zc_zsd
                ' Outgoing leg: the source warehouse Ck_Out loses the stock. Four units costing 20
                ' post -4 and -20.
                T_sp.Kcdtb.ck = o1.Ck_Out
                T_sp.Kcdtb.Bkid = o1.Bkid
                T_sp.Kcdtb.sl = o1.sl * (-1)
                T_sp.Kcdtb.Dj = o1.Cbdj
                T_sp.Kcdtb.je = o1.zcsy * (-1)
                T_sp.Kcdtb.cbdj = o1.Cbdj
                T_sp.Kcdtb.cbje = o1.zcsy * (-1)
                T_sp.Kcdtb.gh = o1.Gh
                T_sp.Kcdtb.Ywy = ""
                T_sp.Kcdtb.Tcje = 0
                T_sp.Kcdtb.StoreName = o1.StoreName
                T_sp.Kcdtb.Jqbh = o1.Jqbh
                T_sp.Kcdtb.Zk = 1
                T_sp.Kcdtb.Zhdj = o1.Cbdj
                T_sp.kcdtb_add(T_sp.Kcdtb)

                ' Incoming leg: every field of the shared Kcdtb is reassigned, and Ck_In gains +4
                ' and +20. The two entries cancel across warehouses, so total stock is unchanged.
                T_sp.Kcdtb.djbh = o1.djbh
                T_sp.Kcdtb.dwbh = ""
                T_sp.Kcdtb.dwmc = ""
                T_sp.Kcdtb.rq = CDate(o1.Rq.ToString(Mdl_全局变量.OC_format_DateTime))
                T_sp.Kcdtb.ywlx = Mdl_全局变量.YwDj_Type.Zc_zsd
                T_sp.Kcdtb.ck = o1.Ck_In
                T_sp.Kcdtb.Bkid = o1.Bkid
                T_sp.Kcdtb.sl = o1.sl
                T_sp.Kcdtb.Dj = o1.Cbdj
                T_sp.Kcdtb.je = o1.zcsy
                T_sp.Kcdtb.cbdj = o1.Cbdj
                T_sp.Kcdtb.cbje = o1.zcsy
                T_sp.Kcdtb.gh = o1.Gh
                T_sp.Kcdtb.Ywy = ""
                T_sp.Kcdtb.Tcje = 0
                T_sp.Kcdtb.StoreName = o1.StoreName
                T_sp.Kcdtb.Jqbh = o1.Jqbh
                T_sp.Kcdtb.Zk = 1
                T_sp.Kcdtb.Zhdj = o1.Cbdj
                T_sp.kcdtb_add(T_sp.Kcdtb)
            Loop

            '汇总转仓单 
            If Not IsNothing(dr1) Then dr1.Close()
            ' The summary covers every document number in the main 转仓单 table.
            Mdl_数据库相关.CNmain.RunSql("select count(*) as spnum from   (select distinct 单据编号   from 转仓单  )  as ZCD ", dr1)

            dr = dt.NewRow
            dr.Item("项目") = "转仓汇总"
            dr1.Read()
            dr.Item("总数") = dr1.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            Me.dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            tmpint = 0
            If Not IsNothing(dr1) Then dr1.Close()
            Mdl_数据库相关.CNmain.RunSql(" select distinct 单据编号   from 转仓单  ", dr1)
            Do While dr1.Read()
                tmpint = tmpint + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = tmpint
                Application.DoEvents()

                If Not IsNothing(dr2) Then dr2.Close()
                ' Transfer lines are summed from the 数量 column; the totals are then written to
                ' every line of the document.
                Mdl_数据库相关.CNmain.RunSql("select sum(数量) as hjsl,sum(码洋) as hjmy ,sum(实洋) as hjsy from 转仓单  where 单据编号='" & dr1.Item("单据编号").ToString.Replace("'", "''") & "'", dr2)
                dr2.Read()
                Mdl_数据库相关.CNmain.RunSql("update 转仓单 set 合计数量=" & dr2.Item("hjsl") & ",合计码洋=" & dr2.Item("hjmy") & ",合计实洋=" & dr2.Item("hjsy") & "  where 单据编号='" & dr1.Item("单据编号").ToString.Replace("'", "''") & "'")

            Loop



            IN_KCZCD = True
        Catch ex As Exception
            MessageBox.Show("导入转仓单记录表失败！" & vbCrLf & ex.Message)
            IN_KCZCD = False
        Finally
            If Not IsNothing(dr1) Then dr1.Close()
            If Not IsNothing(dr2) Then dr2.Close()
            If Not IsNothing(dr_dj) Then dr_dj.Close()
        End Try
    End Function

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Sets Cancel as the dialog result before closing, for a caller that opened the form with
        ' ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Btntestsql_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btntestsql.Click
        ' Only tests the server, database, user and password from the four text boxes; nothing is
        ' saved here, and the outcome is reported in a message box.
        If MyProg.Mdl_公共子程序.Test_Link_SQL(Me.TxtSQLServerName.Text, Me.TxtSQLDBname.Text, Me.TxtSQLUsername.Text, Me.TxtSQLPassword.Text) Then
            MessageBox.Show("数据库连接成功！", "成功", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("数据库连接失败！", "失败", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub BtnCls_All_Data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCls_All_Data.Click

        ' Calls Cls_ALL_data directly on click; this handler asks for no confirmation.
        MyProg.Mdl_公共子程序.Cls_ALL_data()
    End Sub

    Private Sub BtnBak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBak.Click

        ' Reports the backup path only when Bak_Db returns True; a False result shows nothing from
        ' this handler.
        If Mdb_Bak.mdb_bak.Bak_Db(Mdl_全局变量.LOC_Str_bakdbpath) Then
            MessageBox.Show("数据已备份到: " & vbCrLf & vbCrLf & Mdl_全局变量.LOC_Str_bakdbpath)
        End If
    End Sub
End Class
