' Copies four tables from an old database (olddb) into the current system: wholesale pre-order
' detail lines, wholesale pre-order headers, category points settings, and stock movement records.
' Each function first counts the rows it will import. It then adds a row to the form-level table
' dt, which dgv shows as a progress grid. Next it streams the source rows through an
' OleDbDataReader, maps each one into a structure, and hands it to a save routine or writes it to
' CNmain. Three of the imports filter on dates of at least DTPrq. Each function returns True on
' success, and on any exception shows a message box and returns False, with its readers closed in
' Finally.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Partial Public Class FrmSet_In_old_mdb
    Inherits System.Windows.Forms.Form

#Region "导入批发预订单明细表"
    ''' <summary>
    ''' Imports the detail lines of every pre-order whose header date is on or after DTPrq. For each
    ''' line it derives the list price, unit cost and margin, and negates the amounts when the
    ''' header marks a return. It then saves the line through PFD_ADD_MXB.
    ''' </summary>
    Private Function IN_PFYddMXB(ByVal olddb As MyDB) As Boolean
        Dim pFGridCollect As New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Pfd_MX
        Dim spVal As New Class_SP
        Dim cusVal As New Class_Kh

        Dim rd As OleDbDataReader = Nothing
        Dim sps As OleDbDataReader = Nothing, pds As OleDbDataReader = Nothing
        Dim num As Integer = 0
        Dim sqlstr As New Text.StringBuilder            '实际销售数据保存sql语句
        Dim ss() As String = {}, s() As String = {}     '初始化记录分解数组
        Try
            ' Loaded once before the loop, so the global customer lookup is in place for the whole
            ' import.
            SysVal_Khinfo = cusVal.Get_Khxx_To_structBhMc
            If Not IsNothing(sps) Then
                sps.Close()
            End If
            ' The count uses the same subquery filter as the main select below, so the 总数 shown
            ' matches the number of rows that the 进度 counter reaches.
            olddb.RunSql("select count(*) as spnum from 批发预订单明细表  where 批发单编号 in (select 批发单编号 from 批发预订单总表 where 日期 >= ###" & _
                             DTPrq.Value.ToString(OC_format_DateTime) & "###)", sps)
            sps.Read()
            ' dr, dt and dgv are shared by every import in this class, so each import appends its
            ' own progress row and moves the current cell there.
            dr = dt.NewRow
            dr.Item("项目") = "批发预订单明细表"
            dr.Item("总数") = sps.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            If Not IsNothing(sps) Then
                sps.Close()
            End If
            olddb.RunSql("select * from 批发预订单明细表 where 批发单编号 in (select 批发单编号 from 批发预订单总表 where 日期 >= ###" & _
                             DTPrq.Value.ToString(OC_format_DateTime) & "###)", sps)
            Do While sps.Read()
                num += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = num
                ' True only when num is a multiple of 50, for example 100/50 = 2 = Int(2).
                ' DoEvents then lets the grid repaint without paying that cost on every row.
                If num / 50 = Int(num / 50) Then Application.DoEvents()
                pFGridCollect.djbh = sps.Item("批发单编号").ToString
                ' pFGridCollect is declared once outside the loop and reused. Each field set here
                ' is reassigned on every row, so no value from the previous line leaks in.
                pFGridCollect.Bkid = sps.Item("book_id")
                pFGridCollect.sl = OC_DbFiledVal_Ret_DecimalVal(sps.Item("数量"))
                pFGridCollect.zk = OC_DbFiledVal_Ret_DecimalVal(sps.Item("折扣"))
                pFGridCollect.zkdj = OC_DbFiledVal_Ret_DecimalVal(sps.Item("单价"))
                ' The source 单价 is the discounted price, and the list price is recovered by
                ' dividing by the discount. For example, 6.4 / 0.8 gives 8. A zero in either value
                ' yields 0 instead of a divide-by-zero.
                If pFGridCollect.zk = 0 Or pFGridCollect.zkdj = 0 Then
                    pFGridCollect.dj = 0
                Else
                    pFGridCollect.dj = pFGridCollect.zkdj / pFGridCollect.zk
                End If
                pFGridCollect.pfmy = OC_DbFiledVal_Ret_DecimalVal(sps.Item("码洋"))
                pFGridCollect.pfsy = OC_DbFiledVal_Ret_DecimalVal(sps.Item("实洋"))
                pFGridCollect.bz = ""
                ' 成本价 holds the line's total cost, so dividing by quantity gives unit cost. For
                ' example, 60 / 10 gives 6. With a quantity of 0, cbdj keeps the total, while cbje
                ' below always keeps the undivided total.
                pFGridCollect.cbdj = OC_DbFiledVal_Ret_DecimalVal(sps.Item("成本价"))
                If pFGridCollect.sl <> 0 Then
                    pFGridCollect.cbdj = pFGridCollect.cbdj / pFGridCollect.sl
                End If
                pFGridCollect.cbje = OC_DbFiledVal_Ret_DecimalVal(sps.Item("成本价"))
                pFGridCollect.tcds = 0
                pFGridCollect.tcje = 0
                pFGridCollect.Bh = ""
                ' Margin is actual amount minus total cost; for example, 100 - 70 gives 30. It is
                ' computed before the return check, so the sign flip below also applies to it.
                pFGridCollect.mlje = pFGridCollect.pfsy - pFGridCollect.cbje
                pFGridCollect.mll = Cmp_Mll(pFGridCollect.pfsy, pFGridCollect.mlje)
                If Not IsNothing(pds) Then
                    pds.Close()
                End If
                ' CDec with the invariant culture keeps a '.' decimal separator in the SQL. A
                ' non-numeric order number makes CDec throw and ends the whole import with False.
                olddb.RunSql("select * from 批发预订单总表 where 批发单编号=" & CDec(sps.Item("批发单编号")).ToString(System.Globalization.CultureInfo.InvariantCulture), pds)
                If pds.HasRows Then
                    pds.Read()
                    ' A header with 退货 = 1 is a return. Quantity and all amounts, including margin
                    ' and rate, are negated; for example, a quantity of 5 becomes -5. The unit
                    ' prices dj and cbdj stay positive.
                    If pds.Item("退货") = 1 Then
                        pFGridCollect.sl = pFGridCollect.sl * (-1)
                        pFGridCollect.pfmy = pFGridCollect.pfmy * (-1)
                        pFGridCollect.pfsy = pFGridCollect.pfsy * (-1)
                        pFGridCollect.cbje = pFGridCollect.cbje * (-1)
                        pFGridCollect.tcje = pFGridCollect.tcje * (-1)
                        pFGridCollect.mlje = pFGridCollect.mlje * (-1)
                        pFGridCollect.mll = pFGridCollect.mll * (-1)
                    End If
                End If

                ' Saves the line as a wholesale pre-order detail, passing Pf_zsd as the second
                ' document type.
                MyDJ.Mdl_金额_收款单_付款单.PFD_ADD_MXB(pFGridCollect, YwDj_Type.Pf_ydd, YwDj_Type.Pf_zsd)
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入批发预订单明细表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rd) Then
                rd.Close()
            End If
            If Not IsNothing(sps) Then
                sps.Close()
            End If
            If Not IsNothing(pds) Then
                pds.Close()
            End If
        End Try
    End Function
#End Region


#Region "导入批发预订单总表"
    ''' <summary>
    ''' Imports pre-order headers dated on or after DTPrq. Each source row becomes a new
    ''' _DJStruct_Pfd_ZB filled from the header, with its warehouse taken from a detail line. Return
    ''' orders are flagged and their totals adjusted before PFD_ADD_ZB saves it.
    ''' </summary>
    Private Function IN_PFYddZB(ByVal olddb As MyDB) As Boolean
        Dim rd As OleDbDataReader = Nothing
        Dim cpd As OleDbDataReader = Nothing, pfgzs As OleDbDataReader = Nothing, sks As OleDbDataReader = Nothing
        Dim num As Integer = 0
        Dim sqlstr As New Text.StringBuilder            '实际销售数据保存sql语句
        Try
            If Not IsNothing(pfgzs) Then
                pfgzs.Close()
            End If
            olddb.RunSql("select count(*) as spnum from 批发预订单总表  where 日期 >= ###" & _
                             DTPrq.Value.ToString(OC_format_DateTime) & "###", pfgzs)
            pfgzs.Read()
            dr = dt.NewRow
            dr.Item("项目") = "批发预订单总表"
            dr.Item("总数") = pfgzs.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            If Not IsNothing(pfgzs) Then
                pfgzs.Close()
            End If
            olddb.RunSql("select * from 批发预订单总表 where 日期 >= ###" & _
                             DTPrq.Value.ToString(OC_format_DateTime) & "###", pfgzs)
            Do While pfgzs.Read()
                num += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = num
                If num / 50 = Int(num / 50) Then Application.DoEvents()
                ' A fresh structure is created for each row, so fields not set here start from
                ' their defaults rather than from the previous header.
                Dim fpdjmx As New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Pfd_ZB
                fpdjmx.djbh = pfgzs.Item("批发单编号").ToString
                fpdjmx.ck = ""
                If Not IsNothing(cpd) Then
                    cpd.Close()
                End If
                ' The header table has no warehouse column, so one detail line of the same order
                ' supplies it. Orders with no detail lines keep an empty warehouse.
                olddb.RunSql("select top 1 仓库 from 批发预订单明细表 where 批发单编号=" & CDec(pfgzs.Item("批发单编号")).ToString(System.Globalization.CultureInfo.InvariantCulture), cpd)
                If cpd.HasRows Then
                    cpd.Read()
                    fpdjmx.ck = cpd.Item("仓库")
                End If
                fpdjmx.djbz = pfgzs.Item("备注").ToString
                fpdjmx.drlsh = OC_DbFiledVal_Ret_IntegetVal(pfgzs.Item("当日流水号"))
                fpdjmx.skqx_date = pfgzs.Item("收款期限")
                fpdjmx.gh = pfgzs.Item("工号").ToString
                fpdjmx.khbh = pfgzs.Item("客户编号").ToString
                fpdjmx.khlsh = OC_DbFiledVal_Ret_IntegetVal(pfgzs.Item("客户流水号"))
                fpdjmx.hjmy = OC_DbFiledVal_Ret_DecimalVal(pfgzs.Item("合计码洋"))
                fpdjmx.hjsy = OC_DbFiledVal_Ret_DecimalVal(pfgzs.Item("合计实洋"))
                fpdjmx.hjql = OC_DbFiledVal_Ret_DecimalVal(pfgzs.Item("去零"))
                fpdjmx.hjsl = OC_DbFiledVal_Ret_DecimalVal(pfgzs.Item("合计数量"))
                fpdjmx.hjysje = OC_DbFiledVal_Ret_DecimalVal(pfgzs.Item("已收款"))
                fpdjmx.hjyszk = OC_DbFiledVal_Ret_DecimalVal(pfgzs.Item("应收款"))
                ' The source machine number fills both StoreName and Jqbh.
                fpdjmx.StoreName = pfgzs.Item("机器编号").ToString
                fpdjmx.Jqbh = pfgzs.Item("机器编号").ToString
                fpdjmx.jsfs = pfgzs.Item("银行帐户").ToString
                ' The date part comes from 日期 and the time part from 日期time. They are joined as
                ' "yyyy-MM-dd HH:mm:ss" text and parsed back into one DateTime.
                fpdjmx.rq = CDate(CDate(pfgzs.Item("日期")).ToString("yyyy-MM-dd") & " " & CDate(pfgzs.Item("日期time")).ToString("HH:mm:ss"))
                ' Any 退货 value other than 1 counts as a sale, and any status other than 作废 counts
                ' as valid. The th text drives the return handling further down.
                fpdjmx.th = IIf(CDbl(pfgzs.Item("退货").ToString) = 1, "退货", "销售")
                fpdjmx.zf = IIf(CStr(pfgzs.Item("状态").ToString) = "作废", "作废", "有效")
                fpdjmx.ywy = ""
                fpdjmx.hjcbje = OC_DbFiledVal_Ret_DecimalVal(pfgzs.Item("合计成本价"))
                fpdjmx.hjtcje = 0
                fpdjmx.TJ_Use_hjsl = fpdjmx.hjsl
                fpdjmx.Pc = ""
                fpdjmx.Chfs = ""
                fpdjmx.SHXX_dz = ""
                fpdjmx.SHXX_lxr = ""
                fpdjmx.SHXX_dh = ""
                fpdjmx.SHXX_sj = ""
                fpdjmx.WLXX_fhsj = ""
                fpdjmx.WLXX_dh = ""
                fpdjmx.WLXX_gs = ""
                fpdjmx.WLXX_bz = ""
                fpdjmx.WLXX_qssj = ""
                fpdjmx.WLXX_qsr = ""
                fpdjmx.SjDkrq = ""

                If Not IsNothing(sks) Then
                    sks.Close()
                End If
                CNmain.RunSql("select sum(毛利金额) as hjmlje from 批发待审核单明细表 where 单据编号='" & fpdjmx.djbh.Replace("'", "''") & "'", sks)
                sks.Read()
                fpdjmx.hjmlje = OC_DbFiledVal_Ret_DecimalVal(sks.Item("hjmlje"))
                ' The header margin is total actual minus total cost; for example, 100 - 70 gives
                ' 30. The rate is derived from those two values.
                fpdjmx.hjmlje = fpdjmx.hjsy - fpdjmx.hjcbje
                fpdjmx.hjmll = Cmp_Mll(fpdjmx.hjsy, fpdjmx.hjmlje)
                ' For returns only quantity, commission, margin and rate are negated. hjmy, hjsy
                ' and hjcbje stay positive, unlike the detail import, which negates its amounts.
                If fpdjmx.th = "退货" Then
                    fpdjmx.hjsl = fpdjmx.hjsl * -1
                    fpdjmx.hjtcje = fpdjmx.hjtcje * -1
                    fpdjmx.hjmlje = fpdjmx.hjmlje * -1
                    fpdjmx.hjmll = fpdjmx.hjmll * -1
                End If
                fpdjmx.Dj_Type = YwDj_Type.Pf_ydd
                fpdjmx.JgType = "记忆价格"
                MyDJ.Mdl_金额_收款单_付款单.PFD_ADD_ZB(fpdjmx, YwDj_Type.Pf_ydd, True)
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入批发预订单总表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(rd) Then
                rd.Close()
            End If
            If Not IsNothing(sks) Then
                sks.Close()
            End If
            If Not IsNothing(pfgzs) Then
                pfgzs.Close()
            End If
            If Not IsNothing(cpd) Then
                cpd.Close()
            End If
        End Try
    End Function
#End Region

#Region "导入类别积分设置表"
    ''' <summary>
    ''' Replaces the current category points settings with the old ones. A row whose 项目 is 固定比率 is
    ''' not inserted; its rate is stored in a global and saved as a system parameter. Every other
    ''' row is inserted into 类别积分设置表 on CNmain.
    ''' </summary>
    Private Function IN_HYLBJFSET(ByVal olddb As MyDB) As Boolean
        Dim sps As OleDbDataReader = Nothing, pds As OleDbDataReader = Nothing
        Dim num As Integer = 0
        Dim sql As String = ""
        Try
            Dim newval As New Class_hy
            If Not IsNothing(pds) Then
                pds.Close()
            End If
            olddb.RunSql("select count(*) as spnum from 类别积分设置表 ", pds)
            pds.Read()
            dr = dt.NewRow
            dr.Item("项目") = "类别积分设置表"
            dr.Item("总数") = pds.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            ' Existing settings are cleared before reading, so rerunning the import replaces rows
            ' rather than duplicating them. If reading fails after this point, the target table is
            ' left partly filled or empty.
            CNmain.RunSql("delete * from 类别积分设置表 ")
            If Not IsNothing(pds) Then
                pds.Close()
            End If
            olddb.RunSql("select * from 类别积分设置表", pds)
            Do While pds.Read()
                num += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = num
                If num / 50 = Int(num / 50) Then Application.DoEvents()
                Dim xm As String = pds.Item("项目").ToString
                If xm = "固定比率" Then
                    ' The fixed-rate value updates the in-memory setting and is also persisted, so
                    ' both agree after the import.
                    LOA_Sng_hyjf_Hsmode_0_je = CSng(OC_DbFiledVal_Ret_DecimalVal(pds.Item("积分比率")))
                    write_sysinfo_simp_para("会员积分_固定比率_金额", LOA_Sng_hyjf_Hsmode_0_je.ToString)
                Else
                    ' Single quotes are doubled inside the text values, and the rate is written
                    ' with the invariant culture. A null rate makes CDec throw and aborts the
                    ' import.
                    CNmain.RunSql("insert into 类别积分设置表 (项目,类别编号,积分比率) values ('" & pds.Item("项目").ToString.Replace("'", "''") & "','" & pds.Item("类别编号").ToString.Replace("'", "''") & "'," & CDec(pds.Item("积分比率")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
                End If
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入类别积分设置表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(sps) Then
                sps.Close()
            End If
            If Not IsNothing(pds) Then
                pds.Close()
            End If
        End Try
    End Function
#End Region

#Region "导入库存动态表"
    ''' <summary>
    ''' Imports stock movement rows dated on or after DTPrq. Each row is recorded as a Qcjz-type
    ''' movement under the current operator, store and machine, then added through kcdtb_add.
    ''' </summary>
    Private Function IN_KCDTB(ByVal olddb As MyDB) As Boolean
        Dim spVal As New Class_SP
        Dim sps As OleDbDataReader = Nothing, pds As OleDbDataReader = Nothing
        Dim num As Integer = 0
        Dim sql As String = ""
        Try
            Dim newval As New Class_hy
            If Not IsNothing(pds) Then
                pds.Close()
            End If
            olddb.RunSql("select count(*) as spnum from 库存动态表   where 日期 >= ###" & _
                                       DTPrq.Value.ToString(OC_format_DateTime) & "###", pds)
            pds.Read()
            dr = dt.NewRow
            dr.Item("项目") = "库存动态表"
            dr.Item("总数") = pds.Item("spnum")
            dr.Item("进度") = 0
            dt.Rows.Add(dr)
            dgv.CurrentCell = dgv.Rows(dgv.Rows.Count - 1).Cells(0)
            If Not IsNothing(pds) Then
                pds.Close()
            End If
            olddb.RunSql("select * from 库存动态表  where 日期 >= ###" & _
                                       DTPrq.Value.ToString(OC_format_DateTime) & "###", pds)
            Do While pds.Read()
                num += 1
                dgv.Rows(dgv.Rows.Count - 1).Cells("进度").Value = num
                If num / 50 = Int(num / 50) Then Application.DoEvents()
                ' spVal.Kcdtb is one shared structure overwritten for each row before being passed
                ' to kcdtb_add.
                spVal.Kcdtb.djbh = pds.Item("单据编号").ToString
                spVal.Kcdtb.dwbh = ""
                spVal.Kcdtb.dwmc = ""
                spVal.Kcdtb.rq = CDate(CDate(pds.Item("日期")).ToString("yyyy-MM-dd") & " " & CDate(pds.Item("日期time")).ToString("HH:mm:ss"))
                spVal.Kcdtb.ywlx = YwDj_Type.Qcjz
                spVal.Kcdtb.ck = pds.Item("仓库").ToString
                spVal.Kcdtb.Bkid = pds.Item("book_id")
                spVal.Kcdtb.sl = pds.Item("数量")
                spVal.Kcdtb.je = pds.Item("金额")
                ' Unit price is the amount divided by quantity; for example, 120 / 8 gives 15.
                ' With a quantity of 0 the whole amount becomes the price. Cost price and Zhdj
                ' copy this value, and Zk is fixed at 1.
                If spVal.Kcdtb.sl <> 0 Then
                    spVal.Kcdtb.Dj = spVal.Kcdtb.je / spVal.Kcdtb.sl
                Else
                    spVal.Kcdtb.Dj = spVal.Kcdtb.je
                End If
                spVal.Kcdtb.cbdj = spVal.Kcdtb.Dj
                spVal.Kcdtb.cbje = pds.Item("金额")
                ' Operator, store name and machine number come from the current session rather
                ' than from the source row.
                spVal.Kcdtb.gh = OC_Curr_Gh
                spVal.Kcdtb.Ywy = ""
                spVal.Kcdtb.Tcje = 0
                spVal.Kcdtb.StoreName = OC_Curr_StoreName
                spVal.Kcdtb.Jqbh = OC_Curr_jqbh
                spVal.Kcdtb.Zk = 1
                spVal.Kcdtb.Zhdj = spVal.Kcdtb.Dj
                spVal.kcdtb_add(spVal.Kcdtb)
            Loop
            Return True
        Catch ex As Exception
            MessageBox.Show("导入库存动态表失败！" & vbCrLf & ex.Message)
            Return False
        Finally
            If Not IsNothing(sps) Then
                sps.Close()
            End If
            If Not IsNothing(pds) Then
                pds.Close()
            End If
        End Try
    End Function
#End Region

End Class
