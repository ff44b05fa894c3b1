' Builds a per-store cash-flow report from [出入金记录] for the chosen date range and shows it in DGV,
' splitting member top-ups into points-conversion top-ups and all other top-ups. For each store,
' 金额 is summed by 单据类型 into one summary row, followed by one bracketed row per 结算方式 the store
' used, an optional *实收金额* row and a blank separator row. Settlement totals also accumulate across
' stores in stoer_in_bank, which is indexed like SysVal_Jsfs_name, and are printed as 总计 rows
' after the last store, followed by the grand total and, only when it differs, the total without
' 会员卡. Option Compare Text makes the = and <> tests on store and settlement names compare as text,
' so letter case does not matter.
Option Compare Text

Imports System.Data.OleDb

Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

#Region "  模块级 成员"
#End Region

    ''' <summary>
    ''' Readers are nested: the store reader dr stays open while dr_bd, dr_jsfs and dr_jyjl are
    ''' opened and closed for each store. Per-store sums are reset for every store, while sum_xj,
    ''' sum_xse_mj and stoer_in_bank run across the whole report. The form-level dt is replaced on
    ''' each run.
    ''' </summary>
    Private Sub TJ_StoreName_区分出积分换算充值() '区分 出积分换算充值 销售小计 如无 单行追加
        '  门店名称   小计  销售   退货  出金  入金  会员充值	 会员积分换算充值  IC卡充值  批销  采购	其它收入  费用支出  收款单  付款单    其它
        lbssje_readme.Visible = True

        Dim ls_sql As String = ""
        Dim dr As OleDbDataReader = Nothing
        Dim dr_bd As OleDbDataReader = Nothing
        Dim dr_jsfs As OleDbDataReader = Nothing
        ' One variable is reused for every row added to dt.
        Dim row_ As DataRow

        ' Also reused below to hold one settlement method's total, not only sales.
        Dim sum_xse_store As Decimal = 0 '销售额小计
        ' Runs across all stores: the sum of every settlement total whose method is not 会员卡. It is
        ' compared with sum_xj at the end.
        Dim sum_xse_mj As Decimal = 0 '实收总计
        Dim sum_thk = 0D '退货款小计

        Dim sum_ckje As Decimal = 0 '出金额小计
        Dim sum_rkje As Decimal = 0 '入金额小计
        Dim sum_hycz As Decimal = 0 '会员充值小计
        Dim sum_hycz_jfhsczje As Decimal = 0 '会员积分换算充值小计
        Dim sum_ICcz As Decimal = 0 'IC卡充值小计

        Dim sum_pxje As Decimal = 0 '批销额小计
        Dim sum_cgje As Decimal = 0 '采购额小计
        Dim sum_qtsr = 0D '其它收入小计
        Dim sum_fyzc = 0D '费用支出小计

        Dim sum_skd As Decimal = 0 'SKD小计
        Dim sum_fkd As Decimal = 0 'FKD小计

        Dim sum_qt As Decimal = 0 '其它小计

        ' Running total of the 小计 of every store summary row, printed as 总计.
        Dim sum_xj = 0D '小计

        ' One slot per entry of SysVal_Jsfs_name, at the same index. A settlement method whose
        ' name is not in that array adds to no slot.
        Dim stoer_in_bank(SysVal_Jsfs_name.GetUpperBound(0)) As Decimal

        Dim dr_jyjl As OleDbDataReader = Nothing


        Try
            For i = 0 To stoer_in_bank.GetUpperBound(0)
                stoer_in_bank(i) = 0
            Next

            '先加表头
            dt = New DataTable
            ' The DGV section looks these columns up by exact name, so a rename here must be
            ' repeated there. The order here is the display order.
            dt.Columns.Add("门店名称", GetType(String))
            dt.Columns.Add("小计", GetType(Decimal))
            dt.Columns.Add("销售", GetType(Decimal))
            dt.Columns.Add("退货", GetType(Decimal))
            dt.Columns.Add("出金", GetType(Decimal))
            dt.Columns.Add("入金", GetType(Decimal))
            dt.Columns.Add("会员充值", GetType(Decimal))
            dt.Columns.Add("会员积分换算充值", GetType(Decimal))
            dt.Columns.Add("IC卡充值", GetType(Decimal))
            dt.Columns.Add("批销", GetType(Decimal))
            dt.Columns.Add("采购", GetType(Decimal))
            dt.Columns.Add("其它收入", GetType(Decimal))
            dt.Columns.Add("费用支出", GetType(Decimal))
            dt.Columns.Add("收款单", GetType(Decimal))
            dt.Columns.Add("付款单", GetType(Decimal))
            dt.Columns.Add("其它", GetType(Decimal))

            ' Lists each store that has records in the range; BETWEEN includes both end dates. The
            ' store filter is skipped when the combo is blank or reads 所有门店, and the sort order
            ' sets the order of the store blocks.
            ls_sql = "select distinct 门店名称  from [出入金记录]  " & _
                    " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                ' Doubling single quotes keeps a store name that contains an apostrophe inside the
                ' SQL string literal.
                ls_sql += " and [门店名称]='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            ls_sql += " order by 门店名称"

            If Not IsNothing(dr) Then
                dr.Close()
            End If
            CNmain.RunSql(ls_sql, dr)
            While dr.Read
                ' Returns one row per 单据类型 for this store, with its summed 金额 as hj, using the
                ' same date range as the store list.
                ls_sql = "select 单据类型,sum([金额]) as [hj]  from [出入金记录] " & _
                        " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                ls_sql += " and [门店名称]='" & Replace(dr("门店名称").ToString(), "'", "''") & "'"
                ls_sql += " group by [单据类型]"

                ' The reader from the previous store is closed before the variable is reused.
                If Not IsNothing(dr_bd) Then
                    dr_bd.Close()
                End If
                CNmain.RunSql(ls_sql, dr_bd)
                ' When the grouped query returns nothing, an empty row for the store is added
                ' first. The summary row below is still added, with every sum at zero.
                If dr_bd.HasRows = False Then
                    '空行添加
                    TJ_StoreName_Add_Emp_Row(dt, dr("门店名称"))
                End If
                ' Reset so that no value carries over from the previous store.
                sum_xse_store = 0 '销售额小计
                sum_thk = 0  '退货款小计

                sum_ckje = 0 '出金额小计
                sum_rkje = 0 '入金额小计
                sum_hycz = 0 '会员充值小计
                sum_hycz_jfhsczje = 0 '会员积分换算充值小计
                sum_ICcz = 0 'IC卡充值小计

                sum_pxje = 0 '批销额小计
                sum_cgje = 0 '采购额小计
                sum_qtsr = 0 '其它收入小计
                sum_fyzc = 0 '费用支出小计

                sum_skd = 0 'SKD小计
                sum_fkd = 0 'FKD小计

                sum_qt = 0 '其它小计
                ' Because of GROUP BY, each type appears at most once per store, so plain
                ' assignment is enough. Only 其它 uses += because Qcjz and every unlisted type fold
                ' into it. Negated buckets are shown as positive amounts, and the 小计 formula
                ' subtracts them again.
                While dr_bd.Read
                    Select Case dr_bd("单据类型")
                        Case YwDj_Type.Lsd '零售单
                            sum_xse_store = dr_bd("hj")
                        Case YwDj_Type.Lsthd '零售退货单
                            sum_thk = dr_bd("hj") * (-1)
                        Case YwDj_Type.Cj '出金
                            sum_ckje = dr_bd("hj") * (-1)
                        Case YwDj_Type.Rj '入金
                            sum_rkje = dr_bd("hj")
                        ' The grouped hj for this type is not used. The total is re-queried and
                        ' split by 备注 into points-conversion top-ups and all other top-ups.
                        Case YwDj_Type.Hycz '会员充值

                            ' First sum: only 会员充值 records whose 备注 is exactly 积分换算充值金额.
                            ls_sql = "select  sum([金额]) as [hj]  from [出入金记录] " & _
                                    " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                            ls_sql += " and [门店名称]='" & Replace(dr("门店名称").ToString(), "'", "''") & "'"
                            ls_sql += " and [单据类型]='" & YwDj_Type.Hycz & "'"
                            '备注 =  积分换算充值金额
                            ls_sql += " and [备注]='积分换算充值金额'"
                            If Not IsNothing(dr_jyjl) Then
                                dr_jyjl.Close()
                            End If
                            CNmain.RunSql(ls_sql, dr_jyjl)
                            ' SUM without GROUP BY yields one row even when nothing matches, so hj
                            ' can be null. It is read through OC_DbFiledVal_Ret_DecimalVal rather
                            ' than cast directly.
                            If dr_jyjl.HasRows Then '积分换算充值STAR
                                dr_jyjl.Read()
                                sum_hycz_jfhsczje = OC_DbFiledVal_Ret_DecimalVal(dr_jyjl("hj"))
                            End If
                            ' Second sum: all remaining 会员充值 records. Together the two sums cover
                            ' each record once.
                            ls_sql = "select  sum([金额]) as [hj]  from [出入金记录] " & _
                                    " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                            ls_sql += " and [门店名称]='" & Replace(dr("门店名称").ToString(), "'", "''") & "'"
                            ls_sql += " and [单据类型]='" & YwDj_Type.Hycz & "'"
                            '备注 <>  积分换算充值金额
                            ls_sql += " and ([备注] <> '积分换算充值金额' or [备注] is null)"
                            If Not IsNothing(dr_jyjl) Then
                                dr_jyjl.Close()
                            End If
                            CNmain.RunSql(ls_sql, dr_jyjl)
                            If dr_jyjl.HasRows Then '积分换算充值STAR
                                dr_jyjl.Read()
                                sum_hycz = OC_DbFiledVal_Ret_DecimalVal(dr_jyjl("hj"))
                            End If
                        Case YwDj_Type.ICcz
                            sum_ICcz = dr_bd("hj")
                        Case YwDj_Type.Qtsr
                            sum_qtsr = dr_bd("hj")
                        Case YwDj_Type.Fyzc
                            sum_fyzc = dr_bd("hj") * (-1)
                        Case YwDj_Type.Pf_zsd
                            sum_pxje = dr_bd("hj")
                        Case YwDj_Type.Jh_zsd
                            sum_cgje = dr_bd("hj") * (-1)
                        Case YwDj_Type.Skd
                            sum_skd = dr_bd("hj")
                        Case YwDj_Type.Fkd
                            sum_fkd = dr_bd("hj") * (-1)
                        ' Qcjz takes the same path as unknown types and adds into 其它.
                        Case YwDj_Type.Qcjz
                            sum_qt += dr_bd("hj")
                        Case Else
                            sum_qt += dr_bd("hj")
                    End Select
                End While


                ' Summary row for the store. 小计 is filled from the buckets after the columns are
                ' set.
                row_ = dt.NewRow '门店汇总行
                row_("门店名称") = dr("门店名称")
                row_("销售") = sum_xse_store
                row_("退货") = sum_thk
                row_("出金") = sum_ckje
                row_("入金") = sum_rkje
                row_("会员充值") = sum_hycz
                row_("会员积分换算充值") = sum_hycz_jfhsczje
                row_("IC卡充值") = sum_ICcz
                row_("批销") = sum_pxje
                row_("采购") = sum_cgje
                row_("其它收入") = sum_qtsr
                row_("费用支出") = sum_fyzc
                row_("收款单") = sum_skd
                row_("付款单") = sum_fkd
                row_("其它") = sum_qt

                '  门店名称   小计  销售   退货  出金  入金  会员充值	 会员积分换算充值  IC卡充值  批销  采购	其它收入  费用支出  收款单  付款单    其它

                row_("小计") = sum_xse_store - sum_thk - sum_ckje + sum_rkje + sum_ICcz - sum_cgje - sum_fyzc + sum_pxje + sum_qtsr + sum_skd - sum_fkd + sum_qt + sum_hycz_jfhsczje + sum_hycz
                ' The 小计 formula subtracts each negated bucket, so it equals the sum of the raw hj
                ' values. For example, 销售 1000, a 零售退货单 hj of -50 (shown as 退货 50) and an 出金 hj of
                ' -200 (shown as 出金 200) give 1000 - 50 - 200 = 750. That figure is added to
                ' sum_xj.
                sum_xj += row_("小计")

                ' Added before the settlement loop so the bracketed rows sit under their store.
                dt.Rows.Add(row_)


                ' Declared with initializers inside the loop, so they start again from their
                ' initial values for each store. fg_otbk is set once the store has used 会员卡.
                Dim sj_arp_jsfs As Decimal = 0 '结算方式的实收金额
                Dim fg_otbk As Boolean = False '会员卡结算方式标记
                Dim sj_not_bank As Decimal = 0 '非会员卡结算方式实收合计
                ' Distinct 结算方式 across every document type of this store. The sort order sets the
                ' order of the bracketed rows.
                ls_sql = "select distinct 结算方式 from [出入金记录] " & _
                    " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"


                ls_sql += " and [门店名称]='" & Replace(dr("门店名称").ToString(), "'", "''") & "'"
                ls_sql += " order by [结算方式]"

                If Not IsNothing(dr_jsfs) Then
                    dr_jsfs.Close()
                End If
                CNmain.RunSql(ls_sql, dr_jsfs)



                While dr_jsfs.Read

                    ' sum_thk stays 0 in this loop, so the stoer_in_bank update below adds the
                    ' full method total.
                    sum_xse_store = 0
                    sum_thk = 0
                    sum_ckje = 0
                    sum_rkje = 0


                    sj_arp_jsfs = 0

                    ' Sums every document type together for this method, so the bracketed figure
                    ' is a net amount, not only sales.
                    ls_sql = "select   sum([金额]) as [hj] from [出入金记录] " & _
                    " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    ls_sql += " and [结算方式]='" & Replace(dr_jsfs("结算方式").ToString(), "'", "''") & "'"
                    ls_sql += " and [门店名称]='" & Replace(dr("门店名称").ToString(), "'", "''") & "'"

                    If Not IsNothing(dr_bd) Then
                        dr_bd.Close()
                    End If
                    CNmain.RunSql(ls_sql, dr_bd)
                    ' The aggregate returns a single row, so this loop reads it once.
                    While dr_bd.Read

                        sum_xse_store = OC_DbFiledVal_Ret_DecimalVal(dr_bd("hj"))

                    End While


                    row_ = dt.NewRow
                    ' Brackets set settlement rows apart from store rows. Only 门店名称 and 小计 are
                    ' set; the other columns stay DBNull.
                    row_("门店名称") = "【" & dr_jsfs("结算方式") & "】"
                    row_("小计") = sum_xse_store

                    dt.Rows.Add(row_)

                    ' Matching uses text comparison. If a name appears more than once in
                    ' SysVal_Jsfs_name, each matching slot receives the amount.
                    For i = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                        If SysVal_Jsfs_name(i) = dr_jsfs("结算方式").ToString() Then
                            stoer_in_bank(i) = stoer_in_bank(i) + (sum_xse_store - sum_thk)
                        End If
                    Next

                    '实收金额
                    If dr_jsfs("结算方式").ToString() <> "会员卡" Then
                        ' Non-会员卡 totals go into this store's 实收 figure and into the report-wide
                        ' sum_xse_mj. 会员卡 only sets the flag.
                        sj_not_bank = sj_not_bank + sum_xse_store
                        sum_xse_mj = sum_xse_mj + sum_xse_store
                    Else
                        fg_otbk = True
                    End If
                End While
                ' Added only when the store used 会员卡. For example, 【现金】300 and 【会员卡】200 produce
                ' *实收金额* 300.
                If fg_otbk Then
                    row_ = dt.NewRow
                    row_("门店名称") = "*实收金额*"
                    row_("小计") = sj_not_bank
                    dt.Rows.Add(row_)

                End If


                ' A blank separator row with an empty name ends each store block.
                Call TJ_StoreName_Add_Emp_Row(dt, "")

            End While


            ' One 总计【name】 row for every configured settlement name, including names whose total
            ' is zero.
            For i = 0 To SysVal_Jsfs_name.GetUpperBound(0)
                row_ = dt.NewRow
                row_("门店名称") = "总计【" & SysVal_Jsfs_name(i) & "】"
                row_("小计") = stoer_in_bank(i)

                dt.Rows.Add(row_)

            Next
            row_ = dt.NewRow
            row_("门店名称") = "总计"
            row_("小计") = sum_xj
            dt.Rows.Add(row_)

            ' Added only when the two totals differ. For example, a single store with 小计 500, of
            ' which 会员卡 took 200, shows 总计 500 and *实收总计* 300.
            If sum_xj <> sum_xse_mj Then
                row_ = dt.NewRow
                row_("门店名称") = "*实收总计*"
                row_("小计") = sum_xse_mj
                dt.Rows.Add(row_)
            End If


#Region " DGV 部分"
            ' Clearing the binding first makes the grid take the new table fresh and generate its
            ' columns from dt.
            DGV.DataSource = Nothing
            DGV.DataSource = dt

            '  门店名称   小计  销售   退货  出金  入金  会员充值	 会员积分换算充值  IC卡充值  批销  采购	其它收入  费用支出  收款单  付款单    其它

            DGV.Columns("门店名称").Width = 100
            DGV.Columns("门店名称").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns("销售").Width = 100
            ' Every amount column shares the number format in LOA_Str_dj_xsd.
            DGV.Columns("销售").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("销售").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("退货").Width = 100
            DGV.Columns("退货").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("退货").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("出金").Width = 100
            DGV.Columns("出金").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("出金").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("入金").Width = 100
            DGV.Columns("入金").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("入金").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("会员充值").Width = 100
            DGV.Columns("会员充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("会员充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Wider than the other columns to fit its longer header.
            DGV.Columns("会员积分换算充值").Width = 150
            DGV.Columns("会员积分换算充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("会员积分换算充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("IC卡充值").Width = 100
            DGV.Columns("IC卡充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("IC卡充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("批销").Width = 100
            DGV.Columns("批销").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("批销").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("采购").Width = 100
            DGV.Columns("采购").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("采购").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("其它收入").Width = 100
            DGV.Columns("其它收入").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("其它收入").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("费用支出").Width = 100
            DGV.Columns("费用支出").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("费用支出").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("收款单").Width = 100
            DGV.Columns("收款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("收款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("付款单").Width = 100
            DGV.Columns("付款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("付款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("其它").Width = 100
            DGV.Columns("其它").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("其它").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("小计").Width = 100
            DGV.Columns("小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
#End Region

            ' Leaving here still runs the Finally block.
            Exit Sub

        Catch ex As Exception
            ' Binding happens only after all queries, so if a query fails, DGV keeps showing its
            ' previous data.
            MessageBox.Show("统计失败！" & vbNewLine & ex.Message)
            Exit Sub
        Finally
            ' Closes whichever readers were opened, on both the success path and the error path.
            If Not IsNothing(dr) Then
                dr.Close()
            End If
            If Not IsNothing(dr_bd) Then
                dr_bd.Close()
            End If
            If Not IsNothing(dr_jsfs) Then
                dr_jsfs.Close()
            End If
            If Not IsNothing(dr_jyjl) Then
                dr_jyjl.Close()
            End If
        End Try
    End Sub

End Class
