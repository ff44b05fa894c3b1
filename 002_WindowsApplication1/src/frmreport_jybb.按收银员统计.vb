' Builds the per-cashier (工号) summary report. TJ_gh lists every distinct 工号 found in 出入金记录 between
' DTPrq1 and DTPrq2, limited to the selected store if there is one. For each 工号 it runs further
' queries: the 码洋 total from 零售总表, totals per 单据类型, and totals per 结算方式. Each employee produces
' one figures row, one 【method】 row per payment method, an optional *实收金额* row and a blank
' separator row, and the table ends with 总计 and sometimes *实收总计* rows. The chkgh_* checkboxes
' decide both which optional columns exist and which document types are counted, so every place
' that reads them must agree. Option Compare Text makes the store-name and 会员卡 string comparisons
' case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends a row whose 工号 and 姓名 are empty strings and whose numeric columns stay DBNull, so it
    ''' shows as a blank line. It comes after each employee's block, and also ahead of the figures
    ''' row of an employee whose grouped query returns no rows.
    ''' </summary>
    Private Sub Tj_gh_Add_Emp_Row(ByVal dt As DataTable, ByVal gh As String)
        Dim tmpDr As DataRow
        tmpDr = dt.NewRow()
        '#插入员工头#
        tmpDr.Item("工号") = ""
        tmpDr.Item("姓名") = ""
        dt.Rows.Add(tmpDr)
    End Sub
    ''' <summary>
    ''' Fills the form-level dt and binds it to DGV. rs_sales stays open for the whole outer loop,
    ''' while rs_jsfs and rs_jsfs2 are reopened for each employee and for each payment method inside
    ''' it.
    ''' </summary>
    Private Sub TJ_gh()
        lbssje_readme.Visible = True
        Dim tmpdr As DataRow
        Dim rs_sales As OleDb.OleDbDataReader = Nothing
        Dim rs_jsfs As OleDb.OleDbDataReader = Nothing
        Dim rs_jsfs2 As OleDbDataReader = Nothing
        Dim sql As String = ""

        ' sale_amt is reused. In the 单据类型 loop it holds the Lsd total, and in the payment-method
        ' loop it holds one method's sum.
        Dim sale_amt As Decimal = 0
        Dim sale_amt_hy As Decimal = 0
        Dim xsum_sale_amt_money As Decimal = 0
        Dim xsum_buy_amt_money As Decimal = 0
        Dim xsum_chuzhijin As Decimal = 0
        Dim xsum_rujin As Decimal = 0
        Dim xsum_HYCZ_amt As Decimal = 0
        Dim xsum_ICCZ_amt As Decimal = 0
        Dim xsum_Other_amt As Decimal = 0
        Dim xsum_fyzc_amt As Decimal = 0
        Dim xsum_pf_amt As Decimal = 0
        Dim xsum_jh_amt As Decimal = 0
        Dim xsum_skd_amt As Decimal = 0
        Dim xsum_fkd_amt As Decimal = 0
        Dim xsum_qcjz_amt As Decimal = 0

        Dim xsum_shifuarray(SysVal_Jsfs_name.GetUpperBound(0)) As Decimal
        Dim xIsNeed_输出实收金额 As Boolean = False
        ' xsum_实收金额Of_gh is reset for each employee. xsum_小计Of_gh and xsum_小计Of_gh_实收 run across
        ' all employees and feed the closing 总计 and *实收总计* rows.
        Dim xsum_实收金额Of_gh As Decimal = 0
        Dim xsum_小计Of_gh As Decimal = 0
        Dim xsum_小计Of_gh_实收 As Decimal = 0
        Try

            dt = New DataTable
            dt.Columns.Add("工号", GetType(String))
            dt.Columns.Add("姓名", GetType(String))
            dt.Columns.Add("小计", GetType(Decimal))
            dt.Columns.Add("销售", GetType(Decimal))
            dt.Columns.Add("退货", GetType(Decimal))
            dt.Columns.Add("实洋", GetType(Decimal))
            dt.Columns.Add("码洋", GetType(Decimal))
            dt.Columns.Add("出金", GetType(Decimal))
            dt.Columns.Add("入金", GetType(Decimal))
            dt.Columns.Add("会员充值", GetType(Decimal))
            dt.Columns.Add("IC卡充值", GetType(Decimal))
            ' Optional columns exist only when their box is checked. Every later write and format
            ' on them is guarded by the same checkbox, because touching a column that does not
            ' exist throws.
            If chkgh_pf.Checked Then
                dt.Columns.Add("批销", GetType(Decimal))
            End If
            If chkgh_cg.Checked Then
                dt.Columns.Add("采购", GetType(Decimal))
            End If
            If chkgh_qtsr.Checked Then
                dt.Columns.Add("其它收入", GetType(Decimal))
            End If
            If chkgh_fyzc.Checked Then
                dt.Columns.Add("费用支出", GetType(Decimal))
            End If
            If chkgh_sk.Checked Then
                dt.Columns.Add("收款单", GetType(Decimal))
            End If
            If chkgh_fk.Checked Then
                dt.Columns.Add("付款单", GetType(Decimal))
            End If
            dt.Columns.Add("其它", GetType(Decimal))
            ' The employee list comes only from 出入金记录, so a 工号 that has 零售总表 rows but no 出入金记录
            ' rows in the range gets no block.
            sql = "select distinct 工号  from [出入金记录]  "
            ' Every query in this method formats both bounds with OC_format_DateTime and the same
            ' delimiters, so all figures cover the same range.
            sql = sql & " where [日期] between ###" & _
                                                DTPrq1.Value.ToString(OC_format_DateTime) & _
                                                "### and ###" & _
                                               DTPrq2.Value.ToString(OC_format_DateTime) & _
                                               "###"

            ' An empty selection or 所有门店 means no store filter. Otherwise the name's single quotes
            ' are doubled so it stays inside the SQL literal.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                sql = sql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
            End If
            '
            sql = sql & " order by 工号"
            If Not IsNothing(rs_sales) Then rs_sales.Close()
            Call CNmain.RunSql(sql, rs_sales)
            '
            Do While rs_sales.Read
                ' Every bucket is reset per employee. The Select Case below only assigns the types
                ' this employee actually has, so without the reset the previous employee's amounts
                ' would carry over.
                sale_amt = 0
                sale_amt_hy = 0
                xsum_sale_amt_money = 0
                xsum_buy_amt_money = 0
                xsum_chuzhijin = 0
                xsum_rujin = 0
                xsum_HYCZ_amt = 0
                xsum_ICCZ_amt = 0
                xsum_fyzc_amt = 0
                xsum_pf_amt = 0
                xsum_jh_amt = 0
                xsum_Other_amt = 0
                xsum_skd_amt = 0
                xsum_fkd_amt = 0
                xsum_qcjz_amt = 0
                '码洋
                sql = "select sum(合计码洋) as hj from 零售总表"
                sql = sql & " where [日期] between ###" & _
                                                    DTPrq1.Value.ToString(OC_format_DateTime) & _
                                                    "### and ###" & _
                                                   DTPrq2.Value.ToString(OC_format_DateTime) & _
                                                   "###"
                ' Appending "" turns a DBNull 工号 into an empty string before the quotes are
                ' doubled.
                sql = sql & " and [工号]='" & (rs_sales.Item("工号") & "").Replace("'", "''") & "'"

                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    sql = sql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                If Not IsNothing(rs_jsfs) Then rs_jsfs.Close()
                Call CNmain.RunSql(sql, rs_jsfs)
                ' If no row is returned, 码洋 stays 0.
                If rs_jsfs.HasRows = True Then
                    rs_jsfs.Read()
                    xsum_sale_amt_money = OC_DbFiledVal_Ret_DecimalVal(rs_jsfs.Item("hj"))

                End If

                ' One row per 单据类型 for this employee. Because the rows are grouped, each type
                ' appears at most once.
                sql = "select 单据类型,sum([金额]) as [hj]  from [出入金记录] "
                sql = sql & " where [日期] between ###" & _
                                                   DTPrq1.Value.ToString(OC_format_DateTime) & _
                                                   "### and ###" & _
                                                  DTPrq2.Value.ToString(OC_format_DateTime) & _
                                                  "###"

                sql = sql & " and [工号]='" & (rs_sales.Item("工号") & "").Replace("'", "''") & "'"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    sql = sql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                sql = sql & " group by [单据类型]"
                If Not IsNothing(rs_jsfs) Then rs_jsfs.Close()
                Call CNmain.RunSql(sql, rs_jsfs)
                '
                If rs_jsfs.HasRows = False Then
                    '#插入员工头#
                    Call Tj_gh_Add_Emp_Row(dt, rs_sales.Item("工号"))
                Else
                    '
                    Do While rs_jsfs.Read
                        ' The Cj, Lsthd, Fyzc, Jh_zsd and Fkd totals are sign-flipped for display.
                        ' For example, a Lsd total of 500 and a Lsthd total of -50 show 销售 500, 退货
                        ' 50 and 实洋 450.
                        Select Case rs_jsfs.Item("单据类型")
                            Case YwDj_Type.Lsd
                                sale_amt = rs_jsfs.Item("hj")
                            Case YwDj_Type.Lsthd
                                sale_amt_hy = rs_jsfs.Item("hj") * -1
                            Case YwDj_Type.Cj
                                xsum_chuzhijin = rs_jsfs.Item("hj") * -1
                            Case YwDj_Type.Rj
                                xsum_rujin = rs_jsfs.Item("hj")
                            Case YwDj_Type.Hycz
                                xsum_HYCZ_amt = rs_jsfs.Item("hj")
                            Case YwDj_Type.ICcz
                                xsum_ICCZ_amt = rs_jsfs.Item("hj")
                            Case YwDj_Type.Qtsr
                                ' When a box is unchecked, its type still matches its own Case and
                                ' is simply dropped. It does not fall through to Case Else.
                                If chkgh_qtsr.Checked Then
                                    xsum_Other_amt = rs_jsfs.Item("hj")
                                End If
                            Case YwDj_Type.Fyzc
                                If chkgh_fyzc.Checked Then
                                    xsum_fyzc_amt = rs_jsfs.Item("hj") * -1
                                End If
                            Case YwDj_Type.Pf_zsd
                                If chkgh_pf.Checked Then
                                    xsum_pf_amt = rs_jsfs.Item("hj")
                                End If
                            Case YwDj_Type.Jh_zsd
                                If chkgh_cg.Checked Then
                                    xsum_jh_amt = rs_jsfs.Item("hj") * -1
                                End If
                            Case YwDj_Type.Skd
                                If chkgh_sk.Checked Then
                                    xsum_skd_amt = rs_jsfs.Item("hj")
                                End If
                            Case YwDj_Type.Fkd
                                If chkgh_fk.Checked Then
                                    xsum_fkd_amt = rs_jsfs.Item("hj") * -1
                                End If
                            Case YwDj_Type.Qcjz
                                ' Qcjz and any type not listed above accumulate into 其它 with +=,
                                ' since several unlisted types can each return a group row.
                                xsum_qcjz_amt = xsum_qcjz_amt + rs_jsfs.Item("hj")
                            Case Else
                                xsum_qcjz_amt = xsum_qcjz_amt + rs_jsfs.Item("hj")
                        End Select
                    Loop
                End If


                '
                tmpdr = dt.NewRow
                tmpdr.Item("工号") = rs_sales.Item("工号")
                ' The name is looked up per 工号 with OC_Get_Ygname_From_Gh.
                tmpdr.Item("姓名") = OC_Get_Ygname_From_Gh(rs_sales.Item("工号"))
                tmpdr.Item("销售") = sale_amt
                tmpdr.Item("退货") = sale_amt_hy
                tmpdr.Item("实洋") = sale_amt - sale_amt_hy
                tmpdr.Item("码洋") = xsum_sale_amt_money
                tmpdr.Item("出金") = xsum_chuzhijin
                tmpdr.Item("入金") = xsum_rujin
                tmpdr.Item("会员充值") = xsum_HYCZ_amt
                tmpdr.Item("IC卡充值") = xsum_ICCZ_amt
                If chkgh_pf.Checked Then
                    tmpdr.Item("批销") = xsum_pf_amt
                End If
                If chkgh_cg.Checked Then
                    tmpdr.Item("采购") = xsum_jh_amt
                End If
                If chkgh_qtsr.Checked Then
                    tmpdr.Item("其它收入") = xsum_Other_amt
                End If
                If chkgh_fyzc.Checked Then
                    tmpdr.Item("费用支出") = xsum_fyzc_amt
                End If
                If chkgh_sk.Checked Then
                    tmpdr.Item("收款单") = xsum_skd_amt
                End If
                If chkgh_fk.Checked Then
                    tmpdr.Item("付款单") = xsum_fkd_amt
                End If
                tmpdr.Item("其它") = xsum_qcjz_amt
                ' The values that were flipped are subtracted, which restores their raw sign. 小计
                ' is therefore the plain sum of the raw group totals for the counted types. For
                ' example, Lsd 500, Lsthd -50 and Cj -100 give 500 - 50 - 100 = 350.
                tmpdr.Item("小计") = sale_amt - sale_amt_hy - xsum_chuzhijin + xsum_rujin + xsum_HYCZ_amt + xsum_ICCZ_amt - xsum_jh_amt - xsum_fyzc_amt + xsum_pf_amt + xsum_Other_amt + xsum_skd_amt - xsum_fkd_amt + xsum_qcjz_amt
                ' This adds to the grand 总计 before the row is stored.
                xsum_小计Of_gh = xsum_小计Of_gh + tmpdr.Item("小计")
                '
                dt.Rows.Add(tmpdr)

                ' Per-employee state for the payment-method section.
                xsum_实收金额Of_gh = 0
                xIsNeed_输出实收金额 = False
                ' Distinct payment methods for this employee, with the same date and store
                ' filters.
                sql = "select distinct 结算方式 from [出入金记录] "
                sql = sql & " where [日期] between ###" & _
                                                   DTPrq1.Value.ToString(OC_format_DateTime) & _
                                                   "### and ###" & _
                                                  DTPrq2.Value.ToString(OC_format_DateTime) & _
                                                  "###"
                sql = sql & " and [工号]='" & (rs_sales.Item("工号") & "").Replace("'", "''") & "'"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    sql = sql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If

                ' Collects the quoted codes of each optional 单据类型 whose box is unchecked. The
                ' method subtotals then leave out the same types that the figures row leaves out.
                Dim tSql_jsfs As String = ""
                If chkgh_qtsr.Checked = False Then
                    tSql_jsfs = tSql_jsfs & ",'" & YwDj_Type.Qtsr & "'"
                End If
                If chkgh_fyzc.Checked = False Then
                    tSql_jsfs = tSql_jsfs & ",'" & YwDj_Type.Fyzc & "'"
                End If
                If chkgh_pf.Checked = False Then
                    tSql_jsfs = tSql_jsfs & ",'" & YwDj_Type.Pf_zsd & "'"
                End If
                If chkgh_cg.Checked = False Then
                    tSql_jsfs = tSql_jsfs & ",'" & YwDj_Type.Jh_zsd & "'"
                End If
                If chkgh_sk.Checked = False Then
                    tSql_jsfs = tSql_jsfs & ",'" & YwDj_Type.Skd & "'"
                End If
                If chkgh_fk.Checked = False Then
                    tSql_jsfs = tSql_jsfs & ",'" & YwDj_Type.Fkd & "'"
                End If
                ' Removes the leading comma left by the first append.
                tSql_jsfs = tSql_jsfs.Trim(","c)
                ' The string is empty only when all six boxes are checked, and then no 单据类型 filter
                ' is added.
                If tSql_jsfs <> "" Then
                    sql = sql & " and [单据类型] not in (" & tSql_jsfs & ")"
                End If

                sql = sql & " order by [结算方式]"
                If Not IsNothing(rs_jsfs2) Then rs_jsfs2.Close()
                Call CNmain.RunSql(sql, rs_jsfs2)
                '
                Do While rs_jsfs2.Read
                    ' Only sale_amt feeds the method row; the other resets do not affect the
                    ' output.
                    sale_amt = 0
                    sale_amt_hy = 0
                    xsum_chuzhijin = 0
                    xsum_rujin = 0
                    xsum_HYCZ_amt = 0
                    ' Uses the same date, employee, store and 单据类型 filters as the method list,
                    ' narrowed to one 结算方式.
                    sql = "select   sum([金额]) as [hj] from [出入金记录] "
                    sql = sql & " where [日期] between ###" & _
                                                        DTPrq1.Value.ToString(OC_format_DateTime) & _
                                                        "### and ###" & _
                                                       DTPrq2.Value.ToString(OC_format_DateTime) & _
                                                       "###"

                    sql = sql & " and [工号]='" & (rs_sales.Item("工号") & "").Replace("'", "''") & "'"
                    sql = sql & " and [结算方式]='" & (rs_jsfs2.Item("结算方式") & "").Replace("'", "''") & "'"
                    If tSql_jsfs <> "" Then
                        sql = sql & " and [单据类型] not in (" & tSql_jsfs & ")"
                    End If
                    If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                        sql = sql & " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                    End If
                    If Not IsNothing(rs_jsfs) Then rs_jsfs.Close()
                    Call CNmain.RunSql(sql, rs_jsfs)

                    ' The aggregate returns a single row, so the loop leaves that row's sum in
                    ' sale_amt.
                    Do While rs_jsfs.Read()
                        sale_amt = rs_jsfs.Item("hj")
                    Loop
                    tmpdr = dt.NewRow
                    tmpdr.Item("工号") = ""
                    ' A method row has an empty 工号 and shows the method name in brackets in 姓名,
                    ' with its sum in 小计.
                    tmpdr.Item("姓名") = "【" & rs_jsfs2.Item("结算方式") & "】"
                    tmpdr.Item("小计") = sale_amt
                    dt.Rows.Add(tmpdr)


                    ' Only methods other than 会员卡 add to the employee's 实收 and the grand 实收 total;
                    ' a 会员卡 method only raises the flag. For example, another method at 300 plus
                    ' 会员卡 at 50 gives *实收金额* 300.
                    If rs_jsfs2.Item("结算方式") <> "会员卡" Then
                        xsum_实收金额Of_gh = xsum_实收金额Of_gh + sale_amt
                        xsum_小计Of_gh_实收 = xsum_小计Of_gh_实收 + sale_amt
                    Else
                        xIsNeed_输出实收金额 = True
                    End If
                Loop
                ' This row is added only when a 会员卡 method appeared. Otherwise 实收 equals the sum
                ' of the method rows already shown.
                If xIsNeed_输出实收金额 = True Then
                    tmpdr = dt.NewRow
                    tmpdr.Item("工号") = ""
                    tmpdr.Item("姓名") = "*实收金额*"
                    tmpdr.Item("小计") = xsum_实收金额Of_gh
                    dt.Rows.Add(tmpdr)
                End If
                '#插入员工头#
                Call Tj_gh_Add_Emp_Row(dt, "")

            Loop
            '
            tmpdr = dt.NewRow
            tmpdr.Item("工号") = ""
            tmpdr.Item("姓名") = "总计"
            tmpdr.Item("小计") = xsum_小计Of_gh
            dt.Rows.Add(tmpdr)
            ' 实收总计 is shown only when it differs from 总计, for example 总计 350 against 实收 300.
            If xsum_小计Of_gh <> xsum_小计Of_gh_实收 Then
                tmpdr = dt.NewRow
                tmpdr.Item("工号") = ""
                tmpdr.Item("姓名") = "*实收总计*"
                tmpdr.Item("小计") = xsum_小计Of_gh_实收
                dt.Rows.Add(tmpdr)
            End If


            ' Clearing the source first makes the grid regenerate its columns for the new table,
            ' whose column set depends on the checkboxes.
            DGV.DataSource = Nothing
            DGV.DataSource = dt
            '
            DGV.Columns("工号").Width = 100
            DGV.Columns("工号").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV.Columns("销售").Width = 100
            DGV.Columns("销售").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("销售").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("退货").Width = 100
            DGV.Columns("退货").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("退货").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("码洋").Width = 100
            DGV.Columns("码洋").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("码洋").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("实洋").Width = 100
            DGV.Columns("实洋").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("实洋").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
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
            ' The same checkbox guards apply as when the columns were added, because formatting an
            ' absent column throws.
            If chkgh_pf.Checked Then
                DGV.Columns("批销").Width = 100
                DGV.Columns("批销").DefaultCellStyle.Format = LOA_Str_dj_xsd
                DGV.Columns("批销").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            If chkgh_cg.Checked Then
                DGV.Columns("采购").Width = 100
                DGV.Columns("采购").DefaultCellStyle.Format = LOA_Str_dj_xsd
                DGV.Columns("采购").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            If chkgh_qtsr.Checked Then
                DGV.Columns("其它收入").Width = 100
                DGV.Columns("其它收入").DefaultCellStyle.Format = LOA_Str_dj_xsd
                DGV.Columns("其它收入").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            If chkgh_fyzc.Checked Then
                DGV.Columns("费用支出").Width = 100
                DGV.Columns("费用支出").DefaultCellStyle.Format = LOA_Str_dj_xsd
                DGV.Columns("费用支出").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            If chkgh_sk.Checked Then
                DGV.Columns("收款单").Width = 100
                DGV.Columns("收款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
                DGV.Columns("收款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            If chkgh_fk.Checked Then
                DGV.Columns("付款单").Width = 100
                DGV.Columns("付款单").DefaultCellStyle.Format = LOA_Str_dj_xsd
                DGV.Columns("付款单").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            DGV.Columns("其它").Width = 100
            DGV.Columns("其它").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("其它").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV.Columns("小计").Width = 100
            DGV.Columns("小计").DefaultCellStyle.Format = LOA_Str_dj_xsd
            DGV.Columns("小计").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            '
        Catch ex As Exception
            ' Any failure while querying or binding ends the run with this message. If it happens
            ' before the rebinding, the grid keeps its earlier data.
            MessageBox.Show("统计失败！" + vbCrLf + ex.Message)
        Finally
            ' The readers are closed whether the run succeeded or failed, in any state they were
            ' left in.
            If Not IsNothing(rs_sales) Then
                rs_sales.Close()
            End If
            If Not IsNothing(rs_jsfs2) Then
                rs_jsfs2.Close()
            End If
            If Not IsNothing(rs_jsfs) Then
                rs_jsfs.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Appends a row with an empty 门店名称 and all other columns DBNull, serving as a blank separator
    ''' in a table keyed by store.
    ''' </summary>
    Private Sub TJ_StoreName_Add_Emp_Row(ByVal dt As DataTable, ByVal StoreName As String)
        Dim tmpDr As DataRow
        tmpDr = dt.NewRow()
        tmpDr.Item("门店名称") = ""
        dt.Rows.Add(tmpDr)
    End Sub

End Class
