' Builds a per-store cash report from [出入金记录] for the chosen date range and shows it in DGV.
' TJ_StoreName_onlysale lists the stores that have records in the range. For each store it adds
' one row of per-type sums, then one bracketed row per settlement method holding only sale and
' return amounts. Per-method amounts are also accumulated into arrays indexed like
' Mdl_填充.SysVal_Jsfs_name; after all stores these give one 总计【method】 row each, and a closing 总计
' row holds the sum of the store subtotals. Option Compare Text makes the string comparisons here,
' including the method-name match, ignore case.
Option Compare Text
Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    Private Sub TJ_StoreName_onlysale()
        Dim sql As String = ""
        Dim rd1, rd2, rd3 As OleDb.OleDbDataReader
        rd1 = Nothing
        rd2 = Nothing
        rd3 = Nothing
        Dim xj_zh_total As Decimal
        ' Per-row accumulators shared by the store row and each settlement-method row, so they are
        ' reset before every row is built.
        Dim xssr, thje, ckje, rjje, hycz, iccz As Decimal
        xssr = 0
        thje = 0
        ckje = 0
        rjje = 0
        hycz = 0
        iccz = 0
        xj_zh_total = 0
        ' Parallel to SysVal_Jsfs_name by index: element i collects sales, returns and their net
        ' for the method named at index i across all stores.
        Dim xs_jsfs_total(Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)) As Decimal
        Dim th_jsfs_total(Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)) As Decimal
        Dim hj_jsfs_total(Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)) As Decimal
        Dim newRow As DataRow
        Try
            For i As Integer = 0 To xs_jsfs_total.GetUpperBound(0)
                xs_jsfs_total(i) = 0
                th_jsfs_total(i) = 0
                hj_jsfs_total(i) = 0
            Next

            dt = New DataTable
            dt.Columns.Add("门店名称", GetType(String))
            dt.Columns.Add("销售", GetType(Decimal))
            dt.Columns.Add("退货", GetType(Decimal))
            dt.Columns.Add("出金", GetType(Decimal))
            dt.Columns.Add("入金", GetType(Decimal))
            dt.Columns.Add("会员充值", GetType(Decimal))
            dt.Columns.Add("IC卡充值", GetType(Decimal))
            dt.Columns.Add("小计", GetType(Decimal))

            ' The store list is not filtered by document type, so a store can appear here even
            ' when none of its records in the range has one of the six types summed below.
            sql = "select distinct 门店名称  from [出入金记录]  "
            sql += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' A blank box or 所有门店 means all stores; otherwise single quotes are doubled so the
            ' name stays one SQL literal.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                sql += " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            sql += " order by 门店名称"

            If IsNothing(rd1) = False Then
                rd1.Close()
            End If
            CNmain.RunSql(sql, rd1)
            Do While rd1.Read
                ' One sum per document type for this store, limited to sale, sale return,
                ' cash-out, cash-in, member recharge and IC card recharge.
                sql = "select 单据类型,sum([金额]) as [hj]  from [出入金记录] "
                sql += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                sql += " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "','" & YwDj_Type.Cj & "','" & YwDj_Type.Rj & "','" & YwDj_Type.Hycz & "','" & YwDj_Type.ICcz & "')"
                sql += " and [门店名称]='" & rd1.Item("门店名称").ToString.Replace("'", "''") & "'"
                sql += " group by [单据类型]"
                If IsNothing(rd3) = False Then
                    rd3.Close()
                End If
                CNmain.RunSql(sql, rd3)

                ' No rows means the store only has records of other types; its row below is still
                ' added with all amounts zero.
                If rd3.HasRows = False Then
                    TJ_StoreName_Add_Emp_Row(dt, rd1.Item("门店名称"))
                End If
                ' Without this reset, a type missing for this store would show the previous
                ' store's value.
                xssr = 0
                thje = 0
                ckje = 0
                rjje = 0
                hycz = 0
                iccz = 0
                Do While rd3.Read
                    Select Case rd3.Item("单据类型")
                        Case YwDj_Type.Lsd
                            xssr = rd3!hj
                        Case YwDj_Type.Lsthd
                            ' The sum is negated for display, so a stored return total of -50
                            ' shows as 50.
                            thje = rd3!hj * (-1)
                        Case YwDj_Type.Cj
                            ckje = rd3!hj * (-1)
                        Case YwDj_Type.Rj
                            rjje = rd3!hj
                        Case YwDj_Type.Hycz
                            hycz = rd3!hj
                        Case YwDj_Type.ICcz
                            iccz = rd3!hj
                    End Select
                Loop
                newRow = dt.NewRow
                newRow.Item("门店名称") = rd1.Item("门店名称")
                newRow.Item("销售") = xssr
                newRow.Item("退货") = thje
                newRow.Item("出金") = ckje
                newRow.Item("入金") = rjje
                newRow.Item("会员充值") = hycz
                newRow.Item("IC卡充值") = iccz
                ' Return and cash-out are displayed negated, so subtracting them adds back their
                ' stored sums. For example, sale 200, return 50, cash-out 30 and cash-in 10 give
                ' 200 - 50 - 30 + 10 = 130.
                newRow.Item("小计") = xssr - thje - ckje + rjje + hycz + iccz
                ' The grand total adds up store subtotals only; settlement-method rows never carry
                ' a 小计 value.
                xj_zh_total += newRow.Item("小计")
                dt.Rows.Add(newRow)

                ' Settlement methods are gathered only from sale and return records, so cash-out,
                ' cash-in and recharge amounts never appear in the method breakdown.
                sql = "select distinct 结算方式 from [出入金记录] "
                sql += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                sql += " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                sql += " and [门店名称]='" & rd1.Item("门店名称").ToString.Replace("'", "''") & "'"
                sql += " order by [结算方式]"

                If IsNothing(rd2) = False Then
                    rd2.Close()
                End If
                CNmain.RunSql(sql, rd2)
                Do While rd2.Read
                    ' A method may have only sales or only returns, so both values are cleared to
                    ' stop the previous method's amount from carrying over.
                    xssr = 0
                    thje = 0
                    ckje = 0
                    rjje = 0
                    hycz = 0
                    iccz = 0

                    sql = "select   单据类型 ,sum([金额]) as [hj] from [出入金记录] "
                    sql += " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                    sql += " and 单据类型 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Lsthd & "')"
                    sql += " and [结算方式]='" & rd2.Item("结算方式").ToString.Replace("'", "''") & "'"
                    sql += " and [门店名称]='" & rd1.Item("门店名称").ToString.Replace("'", "''") & "'"

                    sql += " group by 单据类型"
                    If IsNothing(rd3) = False Then
                        rd3.Close()
                    End If
                    CNmain.RunSql(sql, rd3)
                    Do While rd3.Read
                        Select Case rd3.Item("单据类型")
                            Case YwDj_Type.Lsd
                                xssr = rd3!hj
                            Case YwDj_Type.Lsthd
                                thje = rd3!hj * (-1)
                        End Select
                    Loop
                    newRow = dt.NewRow
                    ' The bracketed name marks this as a sub-row of the store above it; the other
                    ' amount columns stay empty.
                    newRow.Item("门店名称") = "【" & rd2.Item("结算方式") & "】"
                    newRow.Item("销售") = xssr
                    newRow.Item("退货") = thje
                    dt.Rows.Add(newRow)
                    ' The method name is matched against the configured list. A name that is not
                    ' in the list adds to no total, and every matching index receives the amounts.
                    For i As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                        If Mdl_填充.SysVal_Jsfs_name(i) = rd2.Item("结算方式").ToString Then
                            xs_jsfs_total(i) += xssr
                            th_jsfs_total(i) += thje
                            hj_jsfs_total(i) += xssr - thje
                        End If
                    Next
                Loop
                ' Called with an empty name after each store's method rows, closing that store's
                ' block.
                TJ_StoreName_Add_Emp_Row(dt, "")
            Loop
            ' One total row for every configured method, including methods that had no records,
            ' which show zero.
            For i As Integer = 0 To Mdl_填充.SysVal_Jsfs_name.GetUpperBound(0)
                newRow = dt.NewRow
                newRow.Item("门店名称") = "总计【" & Mdl_填充.SysVal_Jsfs_name(i) & "】"
                newRow.Item("销售") = xs_jsfs_total(i)
                newRow.Item("退货") = th_jsfs_total(i)
                newRow.Item("小计") = hj_jsfs_total(i)
                dt.Rows.Add(newRow)
            Next
            ' The grand total row fills only 小计; the other amount columns are left empty.
            newRow = dt.NewRow
            newRow.Item("门店名称") = "总计"
            newRow.Item("小计") = xj_zh_total
            dt.Rows.Add(newRow)

            DGV.DataSource = Nothing
            DGV.DataSource = dt
            ' The grid columns are looked up by the DataTable column names, so renaming a column
            ' in dt requires changing these lookups as well.
            DGV.Columns("门店名称").Width = 100
            DGV.Columns("门店名称").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns("销售").Width = 100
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

            DGV.Columns("IC卡充值").Width = 100
            DGV.Columns("IC卡充值").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("IC卡充值").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV.Columns("小计").Width = 100
            DGV.Columns("小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Catch ex As Exception
            ' Binding happens near the end of the Try, so a failure while querying leaves the grid
            ' showing its previous content.
            MessageBox.Show("统计失败！" & vbCrLf & ex.Message)
        Finally
            ' Each reader was closed before it was reused, so only the last one opened for each
            ' variable is still open here.
            If IsNothing(rd1) = False Then
                rd1.Close()
            End If
            If IsNothing(rd2) = False Then
                rd2.Close()
            End If
            If IsNothing(rd3) = False Then
                rd3.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Adds a row whose 机器编号 is empty; dt must have a column with that name, or setting the item
    ''' throws.
    ''' </summary>
    Private Sub TJ_Jqbh_Add_Emp_Row(ByVal dt As DataTable, ByVal StoreName As String)
        Dim row As DataRow
        row = dt.NewRow
        row.Item("机器编号") = ""
        dt.Rows.Add(row)
    End Sub
End Class
