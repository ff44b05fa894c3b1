' Copies purchase records from an older database, passed in as a MyDB, into the current one, one
' source table per function; each function returns True when its loop finishes and False after
' showing a message box. Each one first counts the qualifying source rows, adds a row holding 项目,
' 总数 and 进度 to dt, and then raises that row's 进度 cell in the grid's last row as it copies. Only
' records whose header has 状态 '有效' and 日期 on or after the DTPrq value are read. Option Compare
' Text makes the string = tests here ignore case.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form


#Region "进货--导入旧版数据库数据"

    ''' <summary>
    ''' Copies ordinary purchase lines: each line goes to MyDJ.JHD_ADD_MXB, and, when its header is
    ''' found, a stock record goes through cls_sp.kcdtb_add.
    ''' </summary>
    Private Function IN_JHMXB(ByVal olddb As MyDB) As Boolean
        Dim djmxstr As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_MX
        Dim spcount As Integer = 0
        Dim cls_gys As New Class_GYS
        Dim cls_sp As New Class_SP


        Dim sqlstr As New System.Text.StringBuilder

        Dim dr_tmp As OleDb.OleDbDataReader = Nothing
        Dim dr_jhmxb As OleDb.OleDbDataReader = Nothing
        Dim dr_jhzb As OleDb.OleDbDataReader = Nothing

        Try

            ' Reloads the supplier number/name list before the loop, which scans it for each line
            ' to fill dwmc.
            SysVal_Gysinfo = cls_gys.Get_gysxx_To_structBhMc()

            If Not IsNothing(dr_jhmxb) Then dr_jhmxb.Close()
            ' The count reader is read once for its single spnum value and is then closed before
            ' the same variable is reused for the line query.
            olddb.RunSql("select count(*) as spnum from 进货明细表 as mx left join  进货总表 as zb on mx.进货单编号=zb.进货单编号  where zb.状态 = '有效' and   zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr_jhmxb)
            dr_jhmxb.Read()
            dr = dt.NewRow
            dr("项目") = "进货明细表"
            dr("总数") = dr_jhmxb("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            ' Moving the current cell to the newly added row keeps it in view; the 进度 updates
            ' below write to the grid's last row.
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)


            If Not IsNothing(dr_jhmxb) Then dr_jhmxb.Close()
            olddb.RunSql("select mx.* from 进货明细表 as mx left join  进货总表 as zb on mx.进货单编号=zb.进货单编号  where zb.状态 = '有效' and zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr_jhmxb)
            While dr_jhmxb.Read
                spcount = spcount + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = spcount
                ' True only on every 50th row, e.g. spcount 100 gives 2 = 2, so the UI is pumped
                ' every 50 rows rather than on each one.
                If spcount / 50 = Int(spcount / 50) Then
                    Application.DoEvents()
                End If

                '-----------------------------------------------------------------

                djmxstr.djbh = dr_jhmxb.Item("进货单编号").ToString
                djmxstr.bkid = dr_jhmxb.Item("book_id")
                djmxstr.sl = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("数量"))
                djmxstr.zkdj = dr_jhmxb.Item("单价")
                djmxstr.zk = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("折扣"))
                ' dj is worked back from the discounted price and the discount, e.g. 单价 7 and 折扣
                ' 0.7 give dj 10. A zero in either value gives 0, so there is no division by zero.
                If djmxstr.zk = 0 Or djmxstr.zkdj = 0 Then
                    djmxstr.dj = 0
                Else
                    djmxstr.dj = djmxstr.zkdj / djmxstr.zk
                End If

                djmxstr.jhmy = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("码洋"))
                djmxstr.jhsy = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("实洋"))


                djmxstr.bz = ""
                djmxstr.thrq = ""
                ' This is set before the return check below, so it keeps the unsigned quantity: a
                ' return line with 数量 5 ends with TJ_Use_sl 5 and sl -5.
                djmxstr.TJ_Use_sl = djmxstr.sl


                '判断是否为退货，如果为退货，则金额需要为负数
                If Not IsNothing(dr_jhzb) Then dr_jhzb.Close()
                ' The header is fetched once for each line to read 退货 and, further down, the
                ' supplier, date, 工号 and 机器编号. The dr_jhzb reader from the previous line is closed
                ' first.
                olddb.RunSql("select * from 进货总表 where 进货单编号=" & dr_jhmxb.Item("进货单编号"), dr_jhzb)
                If dr_jhzb.HasRows Then
                    dr_jhzb.Read()
                    If dr_jhzb.Item("退货") = 1 Then
                        djmxstr.sl = djmxstr.sl * -1
                        djmxstr.jhmy = djmxstr.jhmy * -1
                        djmxstr.jhsy = djmxstr.jhsy * -1
                    End If
                End If


                ' The line is written even when no header row was found; in that case its signs
                ' are left as read.
                MyDJ.JHD_ADD_MXB(djmxstr, YwDj_Type.Jh_zsd, YwDj_Type.Jh_zsd)

                ' A stock record is written only when a header exists. dr_jhzb is still on the row
                ' read above, so its columns can be used directly.
                If dr_jhzb.HasRows Then
                    cls_sp.Kcdtb.djbh = djmxstr.djbh
                    cls_sp.Kcdtb.dwbh = dr_jhzb.Item("供应商编号").ToString
                    cls_sp.Kcdtb.dwmc = ""
                    ' A linear, upper-cased match on supplier number. When no number matches, dwmc
                    ' stays "".
                    For r As Integer = 0 To SysVal_Gysinfo.GetUpperBound(0)
                        If cls_sp.Kcdtb.dwbh.ToUpper = SysVal_Gysinfo(r).Bh.ToUpper Then
                            cls_sp.Kcdtb.dwmc = SysVal_Gysinfo(r).Mc
                            Exit For
                        End If
                    Next

                    ' The timestamp joins the date part of 日期 with the clock part of 日期time,
                    ' because the two are stored in separate columns.
                    cls_sp.Kcdtb.rq = CDate(CDate(dr_jhzb.Item("日期")).ToString("yyyy-MM-dd") & " " & CDate(dr_jhzb.Item("日期time")).ToString("HH:mm:ss"))
                    cls_sp.Kcdtb.ywlx = YwDj_Type.Jh_zsd
                    cls_sp.Kcdtb.ck = dr_jhmxb.Item("分发仓库").ToString
                    cls_sp.Kcdtb.Bkid = djmxstr.bkid
                    cls_sp.Kcdtb.sl = djmxstr.sl
                    cls_sp.Kcdtb.Dj = djmxstr.zkdj
                    cls_sp.Kcdtb.Zk = djmxstr.zk
                    cls_sp.Kcdtb.je = djmxstr.jhsy
                    ' Cost price and cost amount are taken as the line's discounted price and 实洋,
                    ' so a return carries a negative cost amount.
                    cls_sp.Kcdtb.cbdj = djmxstr.zkdj
                    cls_sp.Kcdtb.cbje = djmxstr.jhsy
                    cls_sp.Kcdtb.gh = dr_jhzb.Item("工号").ToString
                    cls_sp.Kcdtb.Ywy = ""
                    cls_sp.Kcdtb.Tcje = 0
                    cls_sp.Kcdtb.StoreName = dr_jhzb.Item("机器编号").ToString
                    cls_sp.Kcdtb.Jqbh = dr_jhzb.Item("机器编号").ToString
                    cls_sp.kcdtb_add(cls_sp.Kcdtb)
                End If

            End While

            Return True
        Catch ex As Exception
            MessageBox.Show("导入进货明细表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            ' The readers are closed on every path. dr_tmp is never opened, so its check does
            ' nothing.
            If Not IsNothing(dr_tmp) Then
                dr_tmp.Close()
            End If

            If Not IsNothing(dr_jhmxb) Then
                dr_jhmxb.Close()
            End If


            If Not IsNothing(dr_jhzb) Then
                dr_jhzb.Close()
            End If

        End Try

    End Function


    ''' <summary>
    ''' Copies purchase headers: each one goes to MyDJ.JHD_ADD_ZB, followed by a cash entry through
    ''' MyDJ.Crjjr_Add. A header that fails is logged and skipped, and the loop moves on.
    ''' </summary>
    Private Function IN_JHZB(ByVal olddb As MyDB) As Boolean
        Dim dr_tmp As OleDb.OleDbDataReader = Nothing
        Dim dr_jhmxb As OleDb.OleDbDataReader = Nothing
        Dim dr_jhzb As OleDb.OleDbDataReader = Nothing
        Dim spcount As Integer = 0

        Dim sqlstr As New System.Text.StringBuilder
        Dim zbstr As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_ZB

        Dim sqlstr2 As String

        Try

            If Not IsNothing(dr_jhzb) Then dr_jhzb.Close()
            ' Headers are counted alone. The row query below gives each header once.
            olddb.RunSql("select count(*) as spnum from 进货总表  where 状态 = '有效' and  日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr_jhzb)
            dr_jhzb.Read()
            dr = dt.NewRow
            dr("项目") = "进货总表"
            dr("总数") = dr_jhzb("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)


            ' This grouping is only a subquery: it is wrapped into the join built on the next
            ' statement and never run alone.
            sqlstr2 = "select 进货单编号,min(分发仓库) as ffck from 进货明细表 group by 进货单编号 "
            ' The warehouse comes from the header's lines. A header with lines in two warehouses
            ' still gives one row, with the lowest warehouse name.
            sqlstr2 = "select zb.*,mx.ffck as 分发仓库 from 进货总表 as zb left join (" & sqlstr2 & ") as mx on zb.进货单编号 = mx.进货单编号  where zb.状态 = '有效' and  zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###"

            If Not IsNothing(dr_jhzb) Then dr_jhzb.Close()
            olddb.RunSql(sqlstr2, dr_jhzb)

            While dr_jhzb.Read
                spcount = spcount + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = spcount
                If spcount / 50 = Int(spcount / 50) Then
                    Application.DoEvents()
                End If


                ' Each header has its own Try, so one bad record is logged at the catch below
                ' without stopping the rest.
                Try
                    ' Resets every field of the structure to its default, so no value from the
                    ' previous header carries over.
                    zbstr = Nothing

                    zbstr.djbh = dr_jhzb.Item("进货单编号").ToString

                    zbstr.ck = ""
                    ' A header with no lines gets a null ffck from the left join; ToString turns
                    ' that null into an empty warehouse.
                    zbstr.ck = dr_jhzb("分发仓库").ToString

                    zbstr.djbz = dr_jhzb.Item("备注").ToString
                    ' The Integer and Decimal helpers wrap the fields that may be empty. Fields
                    ' such as 付款期限, 机器编号 and 银行帐户 are assigned raw.
                    zbstr.drlsh = OC_DbFiledVal_Ret_IntegetVal(dr_jhzb.Item("当日流水号"))
                    zbstr.fkqx_date = dr_jhzb.Item("付款期限")
                    zbstr.gh = dr_jhzb.Item("工号").ToString
                    zbstr.gysbh = dr_jhzb.Item("供应商编号").ToString
                    zbstr.gyslsh = OC_DbFiledVal_Ret_IntegetVal(dr_jhzb.Item("供应商流水号"))
                    zbstr.hjmy = OC_DbFiledVal_Ret_DecimalVal(dr_jhzb.Item("合计码洋"))
                    zbstr.hjsy = OC_DbFiledVal_Ret_DecimalVal(dr_jhzb.Item("合计实洋"))
                    zbstr.hjql = OC_DbFiledVal_Ret_DecimalVal(dr_jhzb.Item("去零"))
                    zbstr.hjsl = OC_DbFiledVal_Ret_DecimalVal(dr_jhzb.Item("合计数量"))
                    zbstr.hjyfje = OC_DbFiledVal_Ret_DecimalVal(dr_jhzb.Item("已付款"))
                    zbstr.hjyfzk = OC_DbFiledVal_Ret_DecimalVal(dr_jhzb.Item("应付款"))
                    zbstr.StoreName = dr_jhzb.Item("机器编号")
                    zbstr.Jqbh = dr_jhzb.Item("机器编号")
                    zbstr.jsfs = dr_jhzb.Item("银行帐户")
                    zbstr.rq = CDate(CDate(dr_jhzb.Item("日期")).ToString("yyyy-MM-dd") & " " & CDate(dr_jhzb.Item("日期time")).ToString("HH:mm:ss"))
                    ' 退货 = 1 marks the header as a return; any other value is stored as a
                    ' purchase.
                    zbstr.th = IIf(dr_jhzb.Item("退货") = 1, "退货", "进货")
                    zbstr.zf = IIf(dr_jhzb.Item("状态").ToString = "作废", "作废", "有效")
                    zbstr.JgType = "记忆价格"
                    zbstr.Dj_Type = YwDj_Type.Jh_zsd
                    zbstr.pc = ""
                    zbstr.TJ_Use_hjsl = zbstr.hjsl
                    zbstr.Prn_times = 0
                    zbstr.Prn_DateTime_Str = ""
                    '存入数据
                    MyDJ.JHD_ADD_ZB(zbstr, YwDj_Type.Jh_zsd)

                    If zbstr.zf = "有效" Then
                        ' The amount recorded is 已付款 with its sign reversed, e.g. 300 paid gives
                        ' je -300, marking money paid out on this purchase.
                        MyDJ.Crjjr_Add(New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Crjjr With {
                            .DjType = YwDj_Type.Jh_zsd,
                            .DjType_djbh = zbstr.djbh,
                            .gh = zbstr.gh,
                            .Hykh = "",
                            .je = zbstr.hjyfje * -1,
                            .StoreName = zbstr.StoreName,
                            .Jsfs = zbstr.jsfs,
                            .Rq = zbstr.rq,
                            .Ywy = "",
                            .Bz = zbstr.djbz,
                            .Jqbh = zbstr.Jqbh,
                            .Jsr = ""
                        })

                    End If
                Catch ex As Exception
                    ' The failure is logged with the current user's 工号 and the header number; a
                    ' message box is not shown.
                    Sysrec_Add(Now, OC_Curr_Gh, "导入旧版数据--进货总表--单号:" & dr_jhzb("进货单编号").ToString & " 失败!")
                End Try

            End While

            Return True
        Catch ex As Exception
            ' Reached only when the count or the row query fails, since each header's own errors
            ' are caught inside the loop.
            MessageBox.Show("导入进货总表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(dr_tmp) Then
                dr_tmp.Close()
            End If

            If Not IsNothing(dr_jhmxb) Then
                dr_jhmxb.Close()
            End If


            If Not IsNothing(dr_jhzb) Then
                dr_jhzb.Close()
            End If

        End Try

    End Function


    ''' <summary>
    ''' Copies pre-order lines in the same way as IN_JHMXB, reading from 进货预订单明细表 and 进货预订单总表. No
    ''' stock record is written and the supplier name is not looked up, so cls_gys is used only to
    ''' refresh SysVal_Gysinfo.
    ''' </summary>
    Private Function IN_JHyddMXB(ByVal olddb As MyDB) As Boolean
        Dim djmxstr As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Jhd_MX
        Dim spcount As Integer = 0
        Dim cls_gys As New Class_GYS
        Dim cls_sp As New Class_SP


        Dim sqlstr As New System.Text.StringBuilder

        Dim dr_tmp As OleDb.OleDbDataReader = Nothing
        Dim dr_jhmxb As OleDb.OleDbDataReader = Nothing
        Dim dr_jhzb As OleDb.OleDbDataReader = Nothing

        Try

            SysVal_Gysinfo = cls_gys.Get_gysxx_To_structBhMc()

            If Not IsNothing(dr_jhmxb) Then dr_jhmxb.Close()
            ' The count uses the same join and filter as the row query below, so 总数 matches the
            ' number of rows the loop will read.
            olddb.RunSql("select count(*) as spnum from 进货预订单明细表 as mx left join  进货预订单总表 as zb on mx.进货单编号=zb.进货单编号  where zb.状态 = '有效' and   zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr_jhmxb)
            dr_jhmxb.Read()
            dr = dt.NewRow
            dr("项目") = "进货预订单明细表"
            dr("总数") = dr_jhmxb("spnum")
            dr("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)


            If Not IsNothing(dr_jhmxb) Then dr_jhmxb.Close()
            olddb.RunSql("select mx.* from 进货预订单明细表 as mx left join  进货预订单总表 as zb on mx.进货单编号=zb.进货单编号  where zb.状态 = '有效' and zb.日期 >= ###" & DTPrq.Value.ToString(OC_format_DateTime) & "###", dr_jhmxb)
            While dr_jhmxb.Read
                spcount = spcount + 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = spcount
                If spcount / 50 = Int(spcount / 50) Then
                    Application.DoEvents()
                End If

                '-----------------------------------------------------------------

                djmxstr.djbh = dr_jhmxb.Item("进货单编号").ToString
                djmxstr.bkid = dr_jhmxb.Item("book_id")
                djmxstr.sl = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("数量"))
                djmxstr.zkdj = dr_jhmxb.Item("单价")
                djmxstr.zk = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("折扣"))
                ' The same derivation as for ordinary lines: e.g. 单价 7 with 折扣 0.7 gives dj 10,
                ' and a zero in either gives 0.
                If djmxstr.zk = 0 Or djmxstr.zkdj = 0 Then
                    djmxstr.dj = 0
                Else
                    djmxstr.dj = djmxstr.zkdj / djmxstr.zk
                End If

                djmxstr.jhmy = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("码洋"))
                djmxstr.jhsy = OC_DbFiledVal_Ret_DecimalVal(dr_jhmxb.Item("实洋"))


                djmxstr.bz = ""
                djmxstr.thrq = ""
                djmxstr.TJ_Use_sl = djmxstr.sl


                '判断是否为退货，如果为退货，则金额需要为负数
                If Not IsNothing(dr_jhzb) Then dr_jhzb.Close()
                ' The header comes from the pre-order header table. It is used only to flip the
                ' signs of returns here, not for any stock entry.
                olddb.RunSql("select * from 进货预订单总表 where 进货单编号=" & dr_jhmxb.Item("进货单编号"), dr_jhzb)
                If dr_jhzb.HasRows Then
                    dr_jhzb.Read()
                    If dr_jhzb.Item("退货") = 1 Then
                        djmxstr.sl = djmxstr.sl * -1
                        djmxstr.jhmy = djmxstr.jhmy * -1
                        djmxstr.jhsy = djmxstr.jhsy * -1
                    End If
                End If


                ' The first type passed marks these rows as pre-order lines, where IN_JHMXB passes
                ' Jh_zsd for both arguments.
                MyDJ.JHD_ADD_MXB(djmxstr, YwDj_Type.Jh_ydd, YwDj_Type.Jh_zsd)


            End While

            Return True
        Catch ex As Exception
            ' As in IN_JHMXB, a failure ends the loop, and lines already written are kept.
            MessageBox.Show("导入进货预订单明细表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(dr_tmp) Then
                dr_tmp.Close()
            End If

            If Not IsNothing(dr_jhmxb) Then
                dr_jhmxb.Close()
            End If


            If Not IsNothing(dr_jhzb) Then
                dr_jhzb.Close()
            End If

        End Try

    End Function

#End Region


End Class
