' Imports retail sales and stocktake records from an older OleDb database (olddb) into the current
' one (CNmain), keeping only rows dated on or after the value picked in DTPrq. Each importer first
' runs a count query and appends a progress row to the form's shared table dt through the shared
' field dr. It then walks a data reader, updates the last grid row's 进度 cell as it goes, and
' writes through LSD_ADD_MX, LSD_ADD_ZB, SP_Pdflag_ADD, PDD_ADD and Class_SP.kcdtb_add. Every
' importer returns True on success, or shows a message box and returns False on any exception, and
' closes its readers in Finally.
Option Compare Text
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.HSSF
Imports NPOI.SS
Imports System.Data.OleDb
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports NPOI.XSSF.UserModel
Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns every qualifying 零售记录 row into one retail detail line (LSD_ADD_MX) plus one stock
    ''' movement (kcdtb_add), one pair per source row.
    ''' </summary>
    Private Function IN_LSMX(ByVal olddb As MyDB) As Boolean
        Dim DJ As _DJStruct_Lsd_MX
        Dim Sp As New Class_SP
        Dim dr01 As OleDb.OleDbDataReader = Nothing
        Dim dr02 As OleDb.OleDbDataReader = Nothing
        Dim n As Integer = 0
        Dim spflag As String = ""

        Try
            Dim gjz As New Class_hy

            If Not IsNothing(dr02) Then dr02.Close()
            ' Uses the same filter as the select below, so the progress counter n ends exactly at
            ' this total.
            olddb.RunSql("select count(*) as spnum from 零售记录  where 时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr02)
            dr02.Read()

            ' Each importer appends its own progress row, and the loop always writes into the last
            ' grid row, so the importers must run one after another rather than interleaved.
            dr = dt.NewRow
            dr("项目") = "零售明细"
            dr("总数") = dr02("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)


            If Not IsNothing(dr02) Then dr02.Close()
            olddb.RunSql("select * from 零售记录 where 时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr02)
            While dr02.Read
                n += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = n

                ' DoEvents runs only when n is a multiple of 50, for example n = 100 gives 100/50
                ' = Int(100/50) = 2, which keeps the window responsive without yielding on every
                ' row.
                If n / 50 = Int(n / 50) Then
                    Application.DoEvents()
                End If


                DJ.djbh = dr02("单据编号").ToString
                DJ.Bkid = CLng(dr02("book_id"))
                DJ.sl = CDec(dr02("数量"))
                DJ.zk = CDec(dr02("折扣"))
                DJ.zkdj = CDec(dr02("单价"))
                ' Recovers the undiscounted price by dividing the discounted price by the
                ' discount, e.g. zkdj 8 and zk 0.8 give dj 10. A zero in either field yields 0 and
                ' avoids a division by zero.
                If DJ.zk = 0 Or DJ.zkdj = 0 Then
                    DJ.dj = 0
                Else
                    DJ.dj = DJ.zkdj / DJ.zk
                End If
                DJ.lsmy = DJ.dj * DJ.sl
                DJ.je = CDec(dr02("金额"))
                DJ.Hdname = ""
                DJ.Hdtype = ""
                DJ.cbje = CDec(dr02("成本价"))
                ' Unit cost is total cost over quantity. With a zero quantity, the total cost
                ' itself is used as the unit cost.
                If DJ.sl <> 0 Then
                    DJ.cbdj = DJ.cbje / DJ.sl
                Else
                    DJ.cbdj = DJ.cbje
                End If
                DJ.tcds = 0
                DJ.tcje = 0
                ' Margin, margin rate and discount amount are computed on the positive figures
                ' first. For a return they are then negated together with the amounts.
                DJ.mlje = DJ.je - DJ.cbje
                DJ.mll = Cmp_Mll(DJ.je, DJ.mlje)
                DJ.yhje = DJ.lsmy - DJ.je
                ' Under Option Compare Text this string comparison ignores letter case.
                If dr02("内容") = "退货" Then
                    DJ.sl = DJ.sl * -1
                    DJ.je = DJ.je * -1
                    DJ.cbje = DJ.cbje * -1
                    DJ.tcje = DJ.tcje * -1
                    DJ.mlje = DJ.mlje * -1
                    DJ.mll = DJ.mll * -1
                    DJ.lsmy = DJ.lsmy * -1
                    DJ.yhje = DJ.yhje * -1
                End If
                DJ.Already_Thsl = 0
                LSD_ADD_MX(DJ)

                Sp.Kcdtb.djbh = DJ.djbh
                Sp.Kcdtb.dwbh = ""
                Sp.Kcdtb.dwmc = ""
                ' Builds the timestamp from the date part of 时间 and the time-of-day part of
                ' 时间time.
                Sp.Kcdtb.rq = CDate(CDate(dr02("时间")).ToString("yyyy-MM-dd") & " " & CDate(dr02("时间time")).ToString("HH:mm:ss"))
                Sp.Kcdtb.ywlx = IIf(dr02("内容") = "退货", YwDj_Type.Lsthd, YwDj_Type.Lsd)
                Sp.Kcdtb.ck = dr02("仓库").ToString
                Sp.Kcdtb.Bkid = DJ.Bkid
                ' The stock movement takes the opposite sign of the sale line: selling 3 posts sl
                ' -3, while a return (already flipped to -3 above) posts +3.
                Sp.Kcdtb.sl = DJ.sl * -1
                Sp.Kcdtb.je = DJ.je * -1
                Sp.Kcdtb.Dj = DJ.dj
                Sp.Kcdtb.cbdj = DJ.cbdj
                Sp.Kcdtb.cbje = DJ.cbje * -1
                Sp.Kcdtb.gh = dr02("工号").ToString
                Sp.Kcdtb.Ywy = ""
                Sp.Kcdtb.Tcje = 0
                Sp.Kcdtb.StoreName = dr02("机器编号").ToString
                Sp.Kcdtb.Jqbh = dr02("机器编号").ToString
                Sp.Kcdtb.Zk = DJ.zk
                Sp.Kcdtb.Zhdj = DJ.zkdj
                Sp.kcdtb_add(Sp.Kcdtb)

            End While


            IN_LSMX = True
        Catch ex As Exception
            MessageBox.Show("导入零售明细失败！" & vbNewLine & ex.Message)
            IN_LSMX = False
        Finally
            If Not IsNothing(dr01) Then dr01.Close()
            If Not IsNothing(dr02) Then dr02.Close()
        End Try

    End Function
    ''' <summary>
    ''' Builds one retail header per document number from the same 零售记录 table, writing the first
    ''' row's totals through LSD_ADD_ZB.
    ''' </summary>
    Private Function IN_LSZB(ByVal olddb As MyDB) As Boolean

        Dim DJ As _DJStruct_Lsd_ZB
        Dim sp As New Class_SP
        Dim dr01 As OleDb.OleDbDataReader = Nothing
        Dim dr02 As OleDb.OleDbDataReader = Nothing
        Dim dr03 As OleDb.OleDbDataReader = Nothing
        Dim dr04 As OleDb.OleDbDataReader = Nothing
        Dim n As Integer = 0
        Dim spflag As String = ""

        Try
            Dim gjz As New Class_hy

            If Not IsNothing(dr02) Then dr02.Close()
            ' Counts rows, not documents. Because n also increases for skipped duplicate rows, the
            ' counter still finishes at this total.
            olddb.RunSql("select count(*) as spnum    from 零售记录  where 时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###  ", dr02)
            dr02.Read()

            dr = dt.NewRow
            dr("项目") = "零售总表"
            dr("总数") = dr02("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            Dim old_book_id As Long = -1

            If Not IsNothing(dr02) Then dr02.Close()
            ' The order by 单据编号 groups all rows of a document together. That is what lets the loop
            ' detect repeats by comparing only with the previous number. Without it, a document
            ' could be added more than once.
            olddb.RunSql("select 单据编号,时间,时间time,仓库,内容,会员卡号,结算方式,工号,机器编号,合计成本价,合计码洋,合计金额,客户给付,找零金额,备注 from 零售记录 where 时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###  order by 单据编号", dr02)

            Dim djno As String = ""

            While dr02.Read

                n += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = n

                If n / 50 = Int(n / 50) Then
                    Application.DoEvents()
                End If

                ' Only the first row of each document number produces a header; later rows with
                ' the same number jump to Labnext.
                If djno <> "" Then
                    If djno = dr02("单据编号") Then
                        GoTo Labnext
                    End If
                End If
                djno = dr02("单据编号")


                With DJ
                    .djbh = dr02("单据编号").ToString
                    .rq = CDate(CDate(dr02("时间")).ToString("yyyy-MM-dd") & " " & CDate(dr02("时间time")).ToString("HH:mm:ss"))
                    .ck = dr02("仓库").ToString
                    .th = IIf(dr02("内容").ToString = "退货", "退货", "销售")
                    .hykh = dr02("会员卡号").ToString
                    .jsfs = dr02("结算方式").ToString
                    .ywy = ""
                    .gh = dr02("工号").ToString
                    .StoreName = dr02("机器编号").ToString
                    .Jqbh = dr02("机器编号").ToString
                    .hjcbje = CDec(dr02("合计成本价"))
                    .hjmy = CDec(dr02("合计码洋"))
                    .hjje = CDec(dr02("合计金额"))
                    ' The discount amount is list total minus charged total, e.g. 100 − 90 = 10.
                    .hjyhje = .hjmy - .hjje
                    .ZL_Mode = "现金"
                    .ZL_Hykh = ""
                    ' The quantity total starts at 0 here and hjspzl copies it, so both stay 0,
                    ' including after the sign flip.
                    .hjsl = 0
                    .hjspzl = .hjsl
                    .hjtcje = 0
                    ' 客户给付 and 找零金额 go through OC_DbFiledVal_Ret_DecimalVal rather than CDec,
                    ' unlike the totals above.
                    .khgf = OC_DbFiledVal_Ret_DecimalVal(dr02("客户给付"))
                    .zlje = OC_DbFiledVal_Ret_DecimalVal(dr02("找零金额"))
                    .djbz = dr02("备注").ToString
                    .hjmlje = .hjje - .hjcbje
                    .Hdname = ""
                    .Hdtype = ""
                    .hjmll = Cmp_Mll(.hjje, .hjmlje)

                    ' Return documents store every amount, margin and tendered/change figure as
                    ' negatives, matching the sign rule used for detail lines.
                    If .th = "退货" Then
                        .hjsl = .hjsl * -1
                        .hjje = .hjje * -1
                        .hjspzl = .hjspzl * -1
                        .hjmy = .hjmy * -1
                        .hjyhje = .hjyhje * -1
                        .hjcbje = .hjcbje * -1
                        .hjtcje = .hjtcje * -1
                        .khgf = .khgf * -1
                        .zlje = .zlje * -1
                        .hjmlje = .hjmlje * -1
                        .hjmll = .hjmll * -1
                    End If

                    .Prn_Flag = False
                    .Prn_DateTime_Str = ""

                End With
                LSD_ADD_ZB(DJ, False)

Labnext:
            End While


            IN_LSZB = True
        Catch ex As Exception
            MessageBox.Show("导入零售总表失败！" & vbNewLine & ex.Message)
            IN_LSZB = False
        Finally
            If Not IsNothing(dr01) Then dr01.Close()
            If Not IsNothing(dr02) Then dr02.Close()
            If Not IsNothing(dr03) Then dr03.Close()

            If Not IsNothing(dr04) Then dr04.Close()
        End Try

    End Function
    ''' <summary>
    ''' Replaces the current 盘点过商品清单 with the old database's copy, adding one flag per book_id and
    ''' warehouse through SP_Pdflag_ADD.
    ''' </summary>
    Private Function IN_PDSPFlag(ByVal olddb As MyDB) As Boolean
        Dim dr01 As OleDb.OleDbDataReader = Nothing
        Dim dr04 As OleDb.OleDbDataReader = Nothing
        Dim n As Integer = 0
        Dim spflag As String = ""

        Try
            Dim gjz As New Class_hy

            If Not IsNothing(dr04) Then dr04.Close()
            olddb.RunSql("select count(*) as spnum from 盘点过商品清单 ", dr04)
            dr04.Read()

            dr = dt.NewRow
            dr("项目") = "盘点过商品清单"
            dr("总数") = dr04("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            ' The target table is emptied before the source is read, so a rerun does not duplicate
            ' entries. If the loop then fails, the deleted rows are not restored.
            CNmain.RunSql("delete * from 盘点过商品清单 ")


            If Not IsNothing(dr04) Then dr04.Close()
            olddb.RunSql("select * from 盘点过商品清单", dr04)
            While dr04.Read
                n += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = n

                If n / 50 = Int(n / 50) Then
                    Application.DoEvents()
                End If
                SP_Pdflag_ADD(CLng(dr04("book_id")), dr04("仓库").ToString)
            End While


            IN_PDSPFlag = True
        Catch ex As Exception
            MessageBox.Show("导入盘点过商品清单失败！" & vbNewLine & ex.Message)
            IN_PDSPFlag = False
        Finally
            If Not IsNothing(dr01) Then dr01.Close()

            If Not IsNothing(dr04) Then dr04.Close()
        End Try

    End Function


    ''' <summary>
    ''' Runs in two phases. First it adds one stocktake line and one stock adjustment per qualifying
    ''' 盘点记录表 row. Then it recomputes the per-document totals on every 盘点单 document in CNmain.
    ''' </summary>
    Private Function IN_KCPDD(ByVal olddb As MyDB) As Boolean

        Dim DJ As _DJStruct_PDD
        Dim sp As New Class_SP
        Dim dr01 As OleDb.OleDbDataReader = Nothing
        Dim dr02 As OleDb.OleDbDataReader = Nothing
        Dim dr03 As OleDb.OleDbDataReader = Nothing

        Dim n As Integer = 0
        Dim gjz As New System.Text.StringBuilder

        Try
            Dim hy As New Class_hy
            Dim bkid As Decimal

            If Not IsNothing(dr03) Then dr03.Close()
            ' Only rows whose 盘点方式 is '盘点' and whose time is not before the DTPrq value are
            ' imported.
            olddb.RunSql("select count(*) as spnum from 盘点记录表 where 盘点方式='盘点' and 盘点时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr03)
            dr03.Read()

            dr = dt.NewRow
            dr("项目") = "盘点记录表"
            dr("总数") = dr03("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)


            If Not IsNothing(dr03) Then dr03.Close()
            olddb.RunSql("select * from 盘点记录表 where 盘点方式='盘点' and 盘点时间 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr03)
            While dr03.Read
                n += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = n


                If n / 50 = Int(n / 50) Then
                    Application.DoEvents()
                End If

                DJ.djbh = dr03("盘点编号").ToString
                DJ.Djzt = YwDj_Zt.YXDJ
                DJ.rq = CDate(CDate(dr03("盘点时间")).ToString("yyyy-MM-dd") & " " & CDate(dr03("盘点时间time")).ToString("HH:mm:ss"))
                DJ.ck = dr03("仓库").ToString
                DJ.PD_MODE = "盘点"
                DJ.gh = dr03("工号").ToString
                DJ.StoreName = dr03("机器编号").ToString
                DJ.Jqbh = dr03("机器编号").ToString
                DJ.Bkid = CLng(dr03("book_id"))
                ' bkid holds the value sp.Get_Sp_Dj returns for the item. It is the per-unit
                ' multiplier for the 码洋 figures pdmy, Pdqmy and Ykmy.
                bkid = sp.Get_Sp_Dj(DJ.Bkid)
                ' The counted quantity is kept only when it lies strictly between OC_Min_Val and
                ' OC_Max_Val; anything else is stored as 0.
                DJ.sl = IIf(dr03("盘点数") < OC_Max_Val And dr03("盘点数") > OC_Min_Val, dr03("盘点数"), 0)
                DJ.pdsy = OC_DbFiledVal_Ret_DecimalVal(dr03("成本价"))
                ' Unit cost is the 成本价 total over the counted quantity. With zero counted it falls
                ' back to the total, which then also prices the before-count and difference
                ' amounts.
                If DJ.sl <> 0 Then
                    DJ.Cbdj = DJ.pdsy / DJ.sl
                Else
                    DJ.Cbdj = DJ.pdsy
                End If
                DJ.pdmy = bkid * DJ.sl
                DJ.Pdqsl = CDec(dr03("盘点前"))
                DJ.Pdqmy = bkid * DJ.Pdqsl
                DJ.Pdqsy = DJ.Cbdj * DJ.Pdqsl
                ' Difference is counted minus before. For example, 10 before and 8 counted give
                ' Yksl -2 and Yksy -2 × Cbdj.
                DJ.Yksl = DJ.sl - DJ.Pdqsl
                DJ.Ykmy = bkid * DJ.Yksl
                DJ.Yksy = DJ.Cbdj * DJ.Yksl
                DJ.bz = ""
                ' Document totals are left at zero here and filled in by the update in the second
                ' phase.
                DJ.Hjsl = 0
                DJ.Hjmy = 0
                DJ.Hjsy = 0
                DJ.HjPdqsl = 0
                DJ.HjPdqmy = 0
                DJ.HjPdqsy = 0
                DJ.HjYksl = 0
                DJ.HjYkmy = 0
                DJ.HjYksy = 0
                DJ.DjBz = ""
                PDD_ADD(DJ, YwDj_Type.Pd_zsd)


                ' The stock movement posts only the difference, with discount 1. Counting 8
                ' against 10 before posts sl -2 and je/cbje -2 × Cbdj.
                sp.Kcdtb.djbh = ""
                sp.Kcdtb.dwbh = ""
                sp.Kcdtb.dwmc = ""
                sp.Kcdtb.rq = DJ.rq
                sp.Kcdtb.ywlx = YwDj_Type.Pd_zsd
                sp.Kcdtb.ck = DJ.ck
                sp.Kcdtb.Bkid = DJ.Bkid
                sp.Kcdtb.sl = DJ.Yksl
                sp.Kcdtb.je = DJ.Yksy
                sp.Kcdtb.Dj = DJ.Cbdj
                sp.Kcdtb.cbdj = DJ.Cbdj
                sp.Kcdtb.cbje = DJ.Yksy
                sp.Kcdtb.gh = DJ.gh
                sp.Kcdtb.Ywy = ""
                sp.Kcdtb.Tcje = 0
                sp.Kcdtb.StoreName = DJ.StoreName
                sp.Kcdtb.Jqbh = DJ.Jqbh
                sp.Kcdtb.Zk = 1
                sp.Kcdtb.Zhdj = DJ.Cbdj
                sp.kcdtb_add(sp.Kcdtb)

            End While

            If Not IsNothing(dr01) Then dr01.Close()
            ' This count covers all distinct document numbers in CNmain's 盘点单, not only those just
            ' imported, so documents already present are re-totalled as well.
            CNmain.RunSql("select count(*) as spnum from   (select distinct 单据编号   from 盘点单  )  as PDD ", dr01)

            dr = dt.NewRow
            dr("项目") = "盘点汇总"
            dr01.Read()
            dr("总数") = dr01("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)

            n = 0
            If Not IsNothing(dr01) Then dr01.Close()
            CNmain.RunSql(" select distinct 单据编号   from 盘点单  ", dr01)

            While dr01.Read
                n += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = n
                ' Unlike the first loop, this one yields to the UI on every document, since each
                ' iteration runs two queries.
                Application.DoEvents()
                If Not IsNothing(dr02) Then dr02.Close()
                ' Doubling single quotes keeps a document number containing ' inside the SQL
                ' string literal.
                CNmain.RunSql("select sum(盘点数量) as hjpdsl,sum(盘点码洋) as hjpdmy,sum(盘点实洋) as hjpdsy,sum(盘点前数量) as hjpdqsl,sum(盘点前码洋) as hjpdqmy,sum(盘点前实洋) as hjpdqsy,sum(盈亏数量) as hjyksl,sum(盈亏码洋) as hjykmy,sum(盈亏实洋) as hjyksy from 盘点单  where 单据编号='" & Replace(dr01("单据编号").ToString, "'", "''") & "'", dr02)
                dr02.Read()
                ' Writes the nine sums into every row of that document, so each line carries the
                ' document-level totals.
                CNmain.RunSql("update 盘点单 set 合计盘点数量=" & dr02("hjpdsl") & ",合计盘点码洋=" & dr02("hjpdmy") & ",合计盘点实洋=" & dr02("hjpdsy") & ",合计盘点前数量=" & dr02("hjpdqsl") & ",合计盘点前码洋=" & dr02("hjpdqmy") & ",合计盘点前实洋=" & dr02("hjpdqsy") & ",合计盈亏数量=" & dr02("hjyksl") & ",合计盈亏码洋=" & dr02("hjykmy") & ",合计盈亏实洋=" & dr02("hjyksy") & "  where 单据编号='" & Replace(dr01("单据编号").ToString, "'", "''") & "'")

            End While

            ' Reached only when both phases finish; an exception in either phase returns False.
            IN_KCPDD = True
        Catch ex As Exception
            MessageBox.Show("导入盘点记录表失败！" & vbNewLine & ex.Message)
            IN_KCPDD = False
        Finally
            If Not IsNothing(dr01) Then dr01.Close()

            If Not IsNothing(dr02) Then dr02.Close()

            If Not IsNothing(dr03) Then dr03.Close()
        End Try


    End Function

End Class
