' Builds the combined summary shown in the DGV grid for the period DTPrq1 to DTPrq2 and the store
' chosen in cmbStoreName. TJ_zh runs a series of grouped queries through CNmain.RunSql, reusing
' one reader drr, and appends formatted rows to the shared table dt. It first writes the purchase
' and wholesale totals, then the 出入金记录 money records split by 结算方式 for each group of document
' types. Each money row also adds its raw sum into a per-settlement-method array xj, and the
' closing rows list those subtotals and their grand total before dt is bound to the grid. Text
' comparison mode makes the string matches on settlement names and store text case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports WindowsApplication1.MyProg

Partial Public Class frmreport_jybb
    ''' <summary>
    ''' Replaces dt with a new table on each call, so it can be rerun after the user changes the
    ''' dates or the store. Rows are appended in a fixed order, and a blank row separates most
    ''' sections. Any exception stops the build before the grid is rebound and is reported in a
    ''' message box.
    ''' </summary>
    Private Sub TJ_zh()
        Dim strsql As String = ""
        Dim drr As OleDb.OleDbDataReader = Nothing
        ' Totals for purchases, purchase returns, wholesale sales and wholesale returns. They feed
        ' only their own 合计 rows and never reach xj or the grand total.
        Dim jin_hj, tui_hj, shou_hj, tuik_hj As Decimal
        jin_hj = 0 : tui_hj = 0 : shou_hj = 0 : tuik_hj = 0
        ' One subtotal slot per configured settlement method, indexed like Mdl_填充.SysVal_Jsfs_name
        ' so that a name and its sum share an index.
        Dim xj(Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)) As Decimal
        ' Grand total of all xj slots, built only in the closing loop.
        Dim hj As Decimal
        Try


            ' 金额 is a String column so that blank separator rows can hold "" while amount rows
            ' carry text already formatted with LOA_Str_dj_xsd.
            dt = New DataTable
            dt.Columns.Add("项目", GetType(String))
            dt.Columns.Add("金额", GetType(String)) '金额
            ' Resets every subtotal slot before any section accumulates into it.
            For ii As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                xj(ii) = 0
            Next


            Dim dr As DataRow
            ' Groups purchase headers by the 退货 column, so one row comes back per distinct value.
            ' Only the values 进货 and 退货 are used below, and any other value is ignored.
            strsql = "select 退货,sum([合计实洋]) as [hj]  from [进货总表]  "
            ' Every query in this method uses this same period, from DTPrq1 to DTPrq2 formatted
            ' with OC_format_DateTime, and BETWEEN includes both ends.
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' Only headers whose 作废 field equals YwDj_Zt.yxdj are summed.
            strsql = strsql & " and [作废]='" & YwDj_Zt.yxdj & "'"

            ' The store filter is added only when a specific store is chosen. An empty box or 所有门店
            ' leaves the query across all stores. Doubling single quotes keeps a store name that
            ' contains an apostrophe from ending the SQL literal.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [退货]"

            ' Closes the reader left by the previous query before RunSql hands back a new one in
            ' drr. The same pattern comes before every query below.
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            Do While drr.Read
                ' If no header of one kind falls in the period, its total stays 0.
                Select Case drr("退货")
                    Case "进货"
                        jin_hj = drr("hj")
                    Case "退货"
                        ' The return sum is negated so that it can be subtracted. For example, a
                        ' 进货 sum of 1000 and a 退货 sum of -200 give tui_hj 200 and a 合计 row of 800.
                        tui_hj = drr("hj") * -1
                End Select
            Loop

            ' The three purchase rows are always written, even when both totals are 0.
            dr = dt.NewRow
            dr("项目") = "采购进货"
            dr("金额") = jin_hj.ToString(LOA_Str_dj_xsd)
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("项目") = "采购退货"
            dr("金额") = tui_hj.ToString(LOA_Str_dj_xsd)
            dt.Rows.Add(dr)
            dr = dt.NewRow
            dr("项目") = "合计"
            dr("金额") = (jin_hj - tui_hj).ToString(LOA_Str_dj_xsd)
            dt.Rows.Add(dr)

            ' Blank separator row; it has no effect on any total.
            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            ' Wholesale figures appear only when this permission flag is set. Otherwise the whole
            ' block, including its separator row, is skipped and shou_hj and tuik_hj stay 0.
            If OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_Check_look_kh_qx = True Then
                strsql = "select 退货,sum([合计实洋]) as [hj]  from [批发总表] "
                strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                strsql = strsql & " and [作废]='" & YwDj_Zt.yxdj & "'"

                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                strsql = strsql & " group by [退货]"

                If Not IsNothing(drr) Then drr.Close()
                CNmain.RunSql(strsql, drr)
                Do While drr.Read
                    ' Same scheme as the purchase query, except that sales rows carry 销售 in the 退货
                    ' column.
                    Select Case drr("退货")
                        Case "销售"
                            shou_hj = drr("hj")
                        Case "退货"
                            tuik_hj = drr("hj") * -1
                    End Select
                Loop

                dr = dt.NewRow
                dr("项目") = "批发销售"
                dr("金额") = shou_hj.ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                dr = dt.NewRow
                dr("项目") = "批发退货"
                dr("金额") = tuik_hj.ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                dr = dt.NewRow
                dr("项目") = "合计" '金额
                dr("金额") = (shou_hj - tuik_hj).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)

                dr = dt.NewRow
                dr("项目") = ""
                dr("金额") = ""
                dt.Rows.Add(dr)
            End If


            ' Money records of the four document types listed next are summed per settlement
            ' method and shown under 采购付款, one row per method found.
            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Fkd & "','" & YwDj_Type.Yfkd & "','" & YwDj_Type.Jh_zsd & "','" & YwDj_Type.jh_cjtzd & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            ' With no matching records, a single 采购付款 row of 0 keeps the section visible, and the
            ' Read loop then does nothing. Every later section handles the no-record case the same
            ' way with its own label.
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "采购付款"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow '采购付款
                dr("项目") = "采购付款【" & drr("结算方式") & "】"
                ' Payments are shown with the sign flipped, but the subtotal below adds the raw
                ' sum. A cash sum of -500 shows as 500 here and lowers the cash slot of xj by 500.
                dr("金额") = CDec(drr("hj") * -1).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                ' Finds the slot whose configured name equals this row's settlement method and
                ' stops at the first match. A method not in SysVal_Jsfs_name still gets its own
                ' row above but adds nothing to any subtotal or to the grand total.
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += drr("hj")
                        Exit For
                    End If
                Next
            Loop

            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            ' Receipts follow the same per-method pattern and share the wholesale permission flag,
            ' so hiding wholesale also drops these amounts from the subtotals.
            If OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_Check_look_kh_qx = True Then

                strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
                strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Skd & "','" & YwDj_Type.Yskd & "','" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                strsql = strsql & " group by [结算方式]"
                If Not IsNothing(drr) Then drr.Close()
                CNmain.RunSql(strsql, drr)
                If drr.HasRows = False Then
                    dr = dt.NewRow
                    dr("项目") = "销售收款"
                    dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                    dt.Rows.Add(dr)
                End If
                Do While drr.Read
                    dr = dt.NewRow '销售收款
                    dr("项目") = "销售收款【" & drr("结算方式") & "】"
                    ' Receipts are shown with their stored sign, unlike the payment rows above.
                    dr("金额") = CDec(drr("hj")).ToString(LOA_Str_dj_xsd)
                    dt.Rows.Add(dr)
                    For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                        If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                            xj(xh) += drr("hj")
                            Exit For '计算小计
                        End If
                    Next
                Loop

                dr = dt.NewRow
                dr("项目") = ""
                dr("金额") = ""
                dt.Rows.Add(dr)
            End If

            ' The expense section and the other-income section are both gated by a second
            ' permission flag. When it is off, neither section nor its separator rows are added,
            ' and their money never reaches xj.
            If OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_Check_look_qtsr_qx = True Then
                strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
                strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Fyzc & "')"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                strsql = strsql & " group by [结算方式]"
                If Not IsNothing(drr) Then drr.Close()
                CNmain.RunSql(strsql, drr)
                If drr.HasRows = False Then
                    dr = dt.NewRow
                    dr("项目") = "费用支出"
                    dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                    dt.Rows.Add(dr)
                End If
                Do While drr.Read
                    dr = dt.NewRow '费用支出
                    dr("项目") = "费用支出【" & drr("结算方式") & "】"
                    ' Shown negated like payments, while xj still takes the raw value.
                    dr("金额") = CDec(drr("hj") * -1).ToString(LOA_Str_dj_xsd)
                    dt.Rows.Add(dr)
                    For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                        If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                            xj(xh) += drr("hj")
                            Exit For
                        End If
                    Next
                Loop


                dr = dt.NewRow
                dr("项目") = ""
                dr("金额") = ""
                dt.Rows.Add(dr)

                strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
                strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Qtsr & "')"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                strsql = strsql & " group by [结算方式]"
                If Not IsNothing(drr) Then drr.Close()
                CNmain.RunSql(strsql, drr)
                If drr.HasRows = False Then
                    dr = dt.NewRow
                    dr("项目") = "其它收入"
                    dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                    dt.Rows.Add(dr)
                End If
                Do While drr.Read
                    dr = dt.NewRow '其它收入
                    dr("项目") = "其它收入【" & drr("结算方式") & "】"
                    ' Other income is shown as stored and added as stored.
                    dr("金额") = CDec(drr("hj")).ToString(LOA_Str_dj_xsd)
                    dt.Rows.Add(dr)
                    For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                        If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                            xj(xh) += drr("hj")
                            Exit For
                        End If
                    Next
                Loop

                dr = dt.NewRow
                dr("项目") = ""
                dr("金额") = ""
                dt.Rows.Add(dr)
            End If


            ' Retail records are labelled 零售金额 with the settlement method in brackets.
            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Lsd & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "零售金额"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow
                dr("项目") = "零售金额【" & drr("结算方式") & "】"
                ' Shown and accumulated with the stored sign.
                dr("金额") = CDec(drr("hj")).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += drr("hj")
                        Exit For
                    End If
                Next
            Loop

            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Lsthd & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "零售退货"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow '零售退货
                dr("项目") = "零售退货【" & drr("结算方式") & "】"
                ' Retail returns flip the sign for display only; the subtotal again takes the raw
                ' sum.
                dr("金额") = CDec(drr("hj") * -1).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += (drr("hj"))
                        Exit For
                    End If
                Next
            Loop

            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' The 会员充值 section and the IC卡充值 section that follows are written back to back, with
            ' no blank row between them.
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Hycz & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "会员充值"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow '会员充值
                dr("项目") = "会员充值【" & drr("结算方式") & "】"
                ' Here the sum passes through OC_DbFiledVal_Ret_DecimalVal before it is formatted
                ' and added, where most other sections use CDec or the raw field.
                dr("金额") = OC_DbFiledVal_Ret_DecimalVal(drr("hj")).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += OC_DbFiledVal_Ret_DecimalVal(drr("hj"))
                        Exit For
                    End If
                Next
            Loop

            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.ICcz & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "IC卡充值"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow 'IC卡充值
                dr("项目") = "IC卡充值【" & drr("结算方式") & "】"
                ' Same conversion as the recharge section above, for both the displayed amount and
                ' the subtotal.
                dr("金额") = OC_DbFiledVal_Ret_DecimalVal(drr("hj")).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += OC_DbFiledVal_Ret_DecimalVal(drr("hj"))
                        Exit For
                    End If
                Next
            Loop


            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' 出金 rows are displayed negated, while the subtotal receives the converted sum without
            ' the flip.
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Cj & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "出金"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow '出金
                dr("项目") = "出金【" & drr("结算方式") & "】"
                dr("金额") = (OC_DbFiledVal_Ret_DecimalVal(drr("hj")) * -1).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += OC_DbFiledVal_Ret_DecimalVal(drr("hj"))
                        Exit For
                    End If
                Next
            Loop

            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' 入金 amounts are shown and added as stored.
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.Rj & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "入金"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow '入金
                dr("项目") = "入金【" & drr("结算方式") & "】"
                dr("金额") = CDec(drr("hj")).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += drr("hj")
                        Exit For
                    End If
                Next
            Loop

            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            strsql = "select 结算方式,sum([金额]) as [hj]  from [出入金记录] "
            strsql = strsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' qcjz records are listed under the label 其它.
            strsql = strsql & " and 单据类型 in ('" & YwDj_Type.qcjz & "')"
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql = strsql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            strsql = strsql & " group by [结算方式]"
            If Not IsNothing(drr) Then drr.Close()
            CNmain.RunSql(strsql, drr)
            If drr.HasRows = False Then
                dr = dt.NewRow
                dr("项目") = "其它"
                dr("金额") = (0).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
            End If
            Do While drr.Read
                dr = dt.NewRow '期初借欠
                dr("项目") = "其它【" & drr("结算方式") & "】"
                dr("金额") = CDec(drr("hj")).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                    If Mdl_填充.SysVal_Jsfs_name(xh) = drr("结算方式") Then
                        xj(xh) += drr("hj")
                        Exit For
                    End If
                Next

            Loop

            ' Final separator before the subtotal block.
            dr = dt.NewRow
            dr("项目") = ""
            dr("金额") = ""
            dt.Rows.Add(dr)

            '对现金收支进行统计
            hj = 0
            ' Writes one subtotal row per configured settlement method, in the order of
            ' SysVal_Jsfs_name. Methods that had no records still get a row showing 0. Each
            ' subtotal is also summed into hj.
            For xh As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                dr = dt.NewRow
                dr("项目") = "小计:【" & Mdl_填充.SysVal_Jsfs_name(xh) & "】"
                dr("金额") = (xj(xh)).ToString(LOA_Str_dj_xsd)
                dt.Rows.Add(dr)
                ' For example, subtotals of 300 for one method and -120 for another give a 合计 of
                ' 180.
                hj += OC_DbFiledVal_Ret_DecimalVal(xj(xh))
            Next


            ' The grand total covers only the money records added to xj; the purchase and
            ' wholesale totals at the top are not part of it.
            dr = dt.NewRow
            dr("项目") = "合计:"
            dr("金额") = hj.ToString(LOA_Str_dj_xsd)
            dt.Rows.Add(dr)



            ' The table is bound only after every row is in place, so a failure earlier leaves the
            ' grid on its previous source.
            DGV.DataSource = dt


            ' Widths are set after binding, when the grid has columns named after dt's two
            ' columns.
            DGV.Columns("项目").Width = 200
            DGV.Columns("金额").Width = 150

        Catch ex As Exception
            ' Any failed query or conversion lands here. Rows already appended stay in dt but are
            ' not shown.
            MessageBox.Show("统计失败！" & vbCrLf & ex.Message)
        Finally
            ' Runs on both success and failure, so the last reader is not left open.
            If Not IsNothing(drr) Then drr.Close()
        End Try

    End Sub


End Class
