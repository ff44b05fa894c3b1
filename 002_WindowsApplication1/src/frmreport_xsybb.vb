' Builds a month report with one row per calendar day of the month picked in Dtprq. For each day,
' Find_sp sums the 零售总表 and 批发总表 totals, and the 其它收入 and 费用支出 amounts, into one DataTable row,
' then derives 实际销售, 毛利率 and 利润. The filled table goes to the shared CLass_Dgv helper, which adds
' a sum row, binds the table to DGV and formats it. Column permissions are then applied by
' Check_Qx. The buttons reuse the bound grid to print, chart, change column settings or open a
' per-day detail form with the same filters.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.OEM_NORLEREL
Public Class frmreport_xsybb
    ''' <summary>
    ''' Kept at form level so that DGV_ColumnHeaderMouseClick works on the same table and grid that
    ''' Find_sp last bound.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Replaced by a new DataTable on every query through Dgv_init or new_Dgv_init, so rows from
    ''' earlier runs are never reused.
    ''' </summary>
    Dim Dt As New DataTable
    ''' <summary>
    ''' Scratch SQL text, rebuilt from scratch for each query inside the day loop.
    ''' </summary>
    Dim Strsql As String

    Sub New()
        InitializeComponent()
        ' When the permission check fails, the form closes itself during construction. Callers
        ' such as btnlookmx check IsDisposed right after New for this reason.
        SetIcon(Me)
        If Not (Mdl_相关函数_员工.OC_Check_Ygqx("报表_销售年、月、日报表", True, "")) Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sets the defaults: today's date, the 工号 list, the three business-type choices with 所有业务
    ''' selected, and the store list. Find_sp relies on the exact text of these choices.
    ''' </summary>
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dtprq.Value = Today
        Fill_Yggh(Me.cmbgh)
        Me.cmbywtype.Items.Clear()
        Me.cmbywtype.Items.Add("所有业务")
        Me.cmbywtype.Items.Add("零售")
        Me.cmbywtype.Items.Add("批发")
        Me.cmbywtype.Text = "所有业务"

        Fill_StoreName(Me.cmbStoreName, True, True, True)


    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The print key Me.Name & "." & DGV.Name matches the table name that Find_sp gives
        ' CLass_Dgv through Get_Tab_Dgv_Name. The title carries Dtprq's text as the month.
        Dim Tipbox As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "销售月报表", "月份:" & Dtprq.Text)
        ' Stops if the print form closed or disposed itself while it was being constructed.
        If Tipbox Is Nothing OrElse Tipbox.IsDisposed Then Exit Sub
        Tipbox.ShowDialog()
        Tipbox.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    ''' <summary>
    ''' Defines the column layout that Find_sp fills and that btnchart and Check_Qx refer to by
    ''' name. Renaming a column here breaks those lookups.
    ''' </summary>
    Private Sub Dgv_init()
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("日 期", GetType(String))
        Dt.Columns.Add("销售货款", GetType(Decimal))
        Dt.Columns.Add("销售退货", GetType(Decimal))
        Dt.Columns.Add("实际销售", GetType(Decimal))
        Dt.Columns.Add("销售成本", GetType(Decimal))
        Dt.Columns.Add("销售毛利", GetType(Decimal))
        Dt.Columns.Add("毛利率", GetType(Decimal))
        Dt.Columns.Add("其它收入", GetType(Decimal))
        Dt.Columns.Add("费用支出", GetType(Decimal))
        Dt.Columns.Add("利润", GetType(Decimal))


    End Sub

    Sub Find_sp()
        ' If this gate returns False, the method exits before the grid is cleared, so any earlier
        ' result stays on screen.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub 'OEM清数测试定义
        Me.DGV.DataSource = Nothing
        Dgv_init()
        Dim Sumcol_Text As String = "日 期"
        ' The columns listed here are the ones handed to CLass_Dgv for the sum row. 毛利率 is
        ' included but is recomputed on the last grid row after binding.
        Dim Sumcol_hjcols() As String = {"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利", "毛利率", "其它收入", "费用支出", "利润"}
        Dim dr As DataRow

        Dim rd As OleDbDataReader = Nothing
        ' Builds the first day of the selected month from a yyyy-MM-01 string. This depends on
        ' CDate parsing that format under the current culture.
        Dim rqqsrq As Date = CDate(Dtprq.Value.Year & "-" & Dtprq.Value.Month.ToString("00") & "-01")
        ' Going to the first of the next month and stepping back by Day (which is 1) gives the
        ' last day of the selected month. For a 30-day month this is the 30th.
        Dim rqjsrq As Date = rqqsrq.AddMonths(1).AddDays(-rqqsrq.Day)

        Dim i, dayall As Integer
        ' Day difference plus one gives the number of days in the month. For the 1st to the 30th,
        ' DateDiff returns 29, so dayall is 30 and the loop runs once per day.
        dayall = DateDiff(DateInterval.Day, rqqsrq, rqjsrq, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
        Me.Cursor = Cursors.WaitCursor
        Try
            For i = 1 To dayall
                ' Each day spans 00:00:00 to 23:59:59. The queries below use BETWEEN, so both ends
                ' are included.
                Dim strdtqs() As String = {Dtprq.Value.Year, "-", Dtprq.Value.Month.ToString("00"), "-", i.ToString, " 00:00:00"}
                Dim strdtjs() As String = {Dtprq.Value.Year, "-", Dtprq.Value.Month.ToString("00"), "-", i.ToString, " 23:59:59"}
                Dim dtqs As Date = CDate(Join(strdtqs, ""))
                Dim dtjs As Date = CDate(Join(strdtjs, ""))
                dr = Dt.NewRow
                dr("序号") = i
                dr("日 期") = dtqs.ToString(OC_format_Date)
                ' Every numeric cell starts at zero. A day with no matching records still gets a
                ' full row, and the += accumulations below have a value to add to.
                dr("销售货款") = 0
                dr("销售退货") = 0
                dr("实际销售") = 0
                dr("销售成本") = 0
                dr("销售毛利") = 0
                dr("毛利率") = 0
                dr("其它收入") = 0
                dr("费用支出") = 0
                dr("利润") = 0

                ' 所有业务 runs both the retail and the wholesale query, and both add into the same
                ' row. 零售 or 批发 runs only one. Any other text skips both, leaving the sales
                ' columns at zero.
                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "零售" Then
                    Strsql = "select 退货,sum(合计金额) as 合计金额,sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 零售总表 "
                    Me.Strsql = Strsql & " where 日期  between ###" & dtqs.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & dtjs.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                    ' The store filter is left out when the box is empty or set to 所有门店. Single
                    ' quotes are doubled so that a name containing a quote stays inside the SQL
                    ' literal.
                    If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                        Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                    End If
                    If cmbgh.Text <> "" Then
                        Strsql = Strsql & " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
                    End If
                    ' Grouping by 退货 returns up to one summed row per 退货 value. The Select Case
                    ' sends the amount to 销售货款 or 销售退货, while cost and margin are added from every
                    ' group. Because Option Compare Text is on, the matching ignores case.
                    Strsql = Strsql & " group by 退货"
                    ' RunSql assigns a new reader into rd. Closing the previous one first means
                    ' only one reader is open on CNmain at a time.
                    If Not (IsNothing(rd)) Then
                        rd.Close()
                    End If
                    CNmain.RunSql(Strsql, rd)
                    Do While rd.Read()
                        Select Case rd("退货")
                            Case "销售"
                                dr("销售货款") += OC_DbFiledVal_Ret_DecimalVal(rd("合计金额"))
                            Case "退货"
                                dr("销售退货") += OC_DbFiledVal_Ret_DecimalVal(rd("合计金额"))
                        End Select
                        dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(rd("合计成本金额"))
                        dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(rd("合计毛利金额"))
                    Loop
                End If
                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "批发" Then
                    ' Wholesale uses 合计实洋 but aliases it to 合计金额, so the same reading code as
                    ' retail can be used.
                    Strsql = "select 退货,sum(合计实洋) as 合计金额,sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 批发总表 "
                    Me.Strsql = Strsql & " where 日期  between ###" & dtqs.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & dtjs.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                    ' Only wholesale records whose 作废 equals YwDj_Zt.YXDJ are counted. Retail has
                    ' no such filter.
                    Strsql = Strsql & " and 作废='" & YwDj_Zt.YXDJ & "'"
                    If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                        Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                    End If
                    If cmbgh.Text <> "" Then
                        Strsql = Strsql & " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
                    End If

                    Strsql = Strsql & " group by 退货"
                    If Not (IsNothing(rd)) Then
                        rd.Close()
                    End If
                    CNmain.RunSql(Strsql, rd)
                    Do While rd.Read()
                        Select Case rd("退货")
                            Case "销售"
                                dr("销售货款") += OC_DbFiledVal_Ret_DecimalVal(rd("合计金额"))
                            Case "退货"
                                dr("销售退货") += OC_DbFiledVal_Ret_DecimalVal(rd("合计金额"))
                        End Select
                        dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(rd("合计成本金额"))
                        dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(rd("合计毛利金额"))
                    Loop
                End If

                ' The sign of 销售退货 is flipped before the subtraction. For example, with 销售货款 200
                ' and summed 退货 amounts of -50, the cell shows 50 and 实际销售 becomes 150.
                dr("销售退货") *= -1
                dr("实际销售") = dr("销售货款") - dr("销售退货")
                ' Cmp_Mll derives 毛利率 from 实际销售 and 销售毛利 for this day only.
                dr("毛利率") = Mdl_公共子程序.Cmp_Mll(dr("实际销售"), dr("销售毛利"))

                ' 其它收入 and 费用支出 are filtered by 经手人 rather than 工号, using the same text from
                ' cmbgh. They ignore the business-type choice.
                Strsql = "select  sum(金额) as 金额  from 其它收入 "
                Me.Strsql = Strsql & " where 日期  between ###" & dtqs.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & dtjs.ToString(Mdl_全局变量.OC_format_DateTime) & "###"

                If cmbgh.Text <> "" Then
                    Strsql = Strsql & " and 经手人='" & Replace(cmbgh.Text, "'", "''") & "'"
                End If
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                If Not (IsNothing(rd)) Then
                    rd.Close()
                End If
                CNmain.RunSql(Strsql, rd)
                Do While rd.Read()
                    dr("其它收入") += OC_DbFiledVal_Ret_DecimalVal(rd("金额"))
                Loop
                Strsql = "select  sum(金额) as 金额  from 费用支出 "
                Me.Strsql = Strsql & " where 日期  between ###" & dtqs.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & dtjs.ToString(Mdl_全局变量.OC_format_DateTime) & "###"

                If cmbgh.Text <> "" Then
                    Strsql = Strsql & " and 经手人='" & Replace(cmbgh.Text, "'", "''") & "'"
                End If
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                If Not (IsNothing(rd)) Then
                    rd.Close()
                End If
                CNmain.RunSql(Strsql, rd)
                Do While rd.Read()
                    dr("费用支出") += OC_DbFiledVal_Ret_DecimalVal(rd("金额"))
                Loop
                ' For example, 销售毛利 100 plus 其它收入 20 minus 费用支出 30 gives 利润 90.
                dr("利润") = (dr("销售毛利") + dr("其它收入")) - dr("费用支出")
                Dt.Rows.Add(dr)
            Next
            '设置DTdgv类
            CLass_Dgv.T_Dt = Dt

            ' Sumcol_Text names the column where the sum row's label goes, and Sumcol_hjcols names
            ' the columns it totals.
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

            '设置公共类的值
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            '转化DT至DGV
            CLass_Dgv.T_RowHeadersVisible = False  '设置隐藏第一列

            ' The table name, DGV and the format and width calls must all be set before
            ' OC_Dt_To_Dgv binds the data.
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()

            CLass_Dgv.OC_Dt_To_Dgv()
            '设置最后一行毛利率
            Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("实际销售").Value, Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售毛利").Value)
            ' Runs after binding, because permissions act on the grid's columns, which exist only
            ' once the table is bound.
            Call Check_Qx()
        Catch ex As Exception
            ' On error, the progress prompt is closed before the message box so it does not sit
            ' over the error.
            Mdl_prompt.Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on both success and failure: it closes the last reader, restores the cursor and
            ' closes the prompt again.
            If Not (IsNothing(rd)) Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Mdl_prompt.Prompt_Proc_Close()
        End Try

    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        Get_Tab_Dgv_Name = Me.Name & "." & DGV.Name
    End Function

    ''' <summary>
    ''' An alternative layout with a single 销售金额 column instead of the split of sales, returns and
    ''' net sales.
    ''' </summary>
    Private Sub new_Dgv_init()
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("日 期", GetType(String))
        Dt.Columns.Add("销售金额", GetType(Decimal))
        Dt.Columns.Add("销售成本", GetType(Decimal))
        Dt.Columns.Add("销售毛利", GetType(Decimal))
        Dt.Columns.Add("毛利率", GetType(Decimal))
        Dt.Columns.Add("其它收入", GetType(Decimal))
        Dt.Columns.Add("费用支出", GetType(Decimal))
        Dt.Columns.Add("利润", GetType(Decimal))

    End Sub

    ''' <summary>
    ''' Same per-day loop as Find_sp, but filled into the new_Dgv_init layout. Amounts are added
    ''' without splitting by 退货, and the business-type choice is not read. The other-income and
    ''' expense queries have no store filter. Dates go into the SQL through default Date-to-string
    ''' conversion rather than OC_format_DateTime.
    ''' </summary>
    Sub new_Find_sp()

        Me.DGV.DataSource = Nothing
        new_Dgv_init()
        Dim Sumcol_Text As String = "日 期"
        Dim Sumcol_hjcols() As String = {"销售金额", "销售成本", "销售毛利", "毛利率", "其它收入", "费用支出", "利润"}
        Dim dr As DataRow
        Dim rd As OleDbDataReader = Nothing
        Dim rqqsrq As Date = CDate(Dtprq.Value.Year & "-" & Dtprq.Value.Month.ToString("00") & "-01")
        Dim rqjsrq As Date = rqqsrq.AddMonths(1).AddDays(-rqqsrq.Day)
        Dim i, dayall As Integer
        dayall = DateDiff(DateInterval.Day, rqqsrq, rqjsrq, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
        Me.Cursor = Cursors.WaitCursor
        Try
            For i = 1 To dayall
                Dim strdtqs() As String = {Dtprq.Value.Year, "-", Dtprq.Value.Month.ToString("00"), "-", i.ToString, " 00:00:00"}
                Dim strdtjs() As String = {Dtprq.Value.Year, "-", Dtprq.Value.Month.ToString("00"), "-", i.ToString, " 23:59:59"}
                Dim dtqs As Date = CDate(Join(strdtqs, ""))
                Dim dtjs As Date = CDate(Join(strdtjs, ""))
                dr = Dt.NewRow
                dr("序号") = i
                dr("日 期") = dtqs.ToString(OC_format_Date)
                dr("销售金额") = 0
                dr("销售成本") = 0
                dr("销售毛利") = 0
                dr("毛利率") = 0
                dr("其它收入") = 0
                dr("费用支出") = 0
                dr("利润") = 0

                Strsql = "select  sum(合计金额) as 合计金额,sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 零售总表 "
                Me.Strsql = Strsql & " where 日期  between ###" & dtqs & "### and ###" & dtjs & "###"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If


                If cmbgh.Text <> "" Then
                    Strsql = Strsql & " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
                End If

                If Not (IsNothing(rd)) Then
                    rd.Close()
                End If
                CNmain.RunSql(Strsql, rd)
                Do While rd.Read()
                    dr("销售金额") += OC_DbFiledVal_Ret_DecimalVal(rd("合计金额"))
                    dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(rd("合计成本金额"))
                    dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(rd("合计毛利金额"))
                Loop
                Strsql = "select  sum(合计金额) as 合计金额,sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 批发总表 "
                Me.Strsql = Strsql & " where 日期  between ###" & dtqs & "### and ###" & dtjs & "###"
                Strsql = Strsql & " and 作废='" & YwDj_Zt.YXDJ & "'"

                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    Strsql = Strsql & " and 门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If

                If cmbgh.Text <> "" Then
                    Strsql = Strsql & " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
                End If
                ' Only the wholesale query is grouped by 退货 here. Every group is added into 销售金额,
                ' so the day total is the same as an ungrouped sum.
                Strsql = Strsql & " group by 退货"
                If Not (IsNothing(rd)) Then
                    rd.Close()
                End If
                CNmain.RunSql(Strsql, rd)
                Do While rd.Read()
                    dr("销售金额") += OC_DbFiledVal_Ret_DecimalVal(rd("合计金额"))
                    dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(rd("合计成本金额"))
                    dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(rd("合计毛利金额"))
                Loop
                dr("毛利率") = Mdl_公共子程序.Cmp_Mll(dr("销售金额"), dr("销售毛利"))

                Strsql = "select  sum(金额) as 金额  from 其它收入 "
                Me.Strsql = Strsql & " where 日期  between ###" & dtqs & "### and ###" & dtjs & "###"

                If cmbgh.Text <> "" Then
                    Strsql = Strsql & " and 经手人='" & Replace(cmbgh.Text, "'", "''") & "'"
                End If

                If Not (IsNothing(rd)) Then
                    rd.Close()
                End If
                CNmain.RunSql(Strsql, rd)
                Do While rd.Read()
                    dr("其它收入") += OC_DbFiledVal_Ret_DecimalVal(rd("金额"))
                Loop
                Strsql = "select  sum(金额) as 金额  from 费用支出 "
                Me.Strsql = Strsql & " where 日期  between ###" & dtqs & "### and ###" & dtjs & "###"

                If cmbgh.Text <> "" Then
                    Strsql = Strsql & " and 经手人='" & Replace(cmbgh.Text, "'", "''") & "'"
                End If

                If Not (IsNothing(rd)) Then
                    rd.Close()
                End If
                CNmain.RunSql(Strsql, rd)
                Do While rd.Read()
                    dr("费用支出") += OC_DbFiledVal_Ret_DecimalVal(rd("金额"))
                Loop
                dr("利润") = (dr("销售毛利") + dr("其它收入")) - dr("费用支出")
                Dt.Rows.Add(dr)
            Next
            '设置DTdgv类
            CLass_Dgv.T_Dt = Dt

            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

            '设置公共类的值
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")

            '转化DT至DGV
            CLass_Dgv.T_RowHeadersVisible = False  '设置隐藏第一列

            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()

            CLass_Dgv.OC_Dt_To_Dgv()
            '设置最后一行毛利率
            Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售金额").Value, Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售毛利").Value)
            Call Check_Qx()
        Catch ex As Exception
            Mdl_prompt.Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not (IsNothing(rd)) Then
                rd.Close()
            End If
            Me.Cursor = Cursors.Default
            Mdl_prompt.Prompt_Proc_Close()
        End Try

    End Sub
    Private Sub Check_Qx()
        '检查表格内列的权限
        Dim YgQxs() As String = {"销售成本", "销售毛利", "毛利率", "利润"}
        Dim BtnQxs() As String = {}
        Mdl_公共子程序.Set_DGV_YgQx(DGV, YgQxs, BtnQxs)
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim tipdg As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        tipdg.Left = MousePosition.X
        tipdg.Top = MousePosition.Y
        tipdg.ShowDialog()
        tipdg.Dispose()
        ' Permissions are applied again after the column menu closes, in case the menu changed any
        ' of these columns.
        Check_Qx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick


        ' Header clicks are handled by CLass_Dgv, which holds the DataTable and grid that Find_sp
        ' set.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)

    End Sub

    ''' <summary>
    ''' A double-click does the same as the detail button, with the grid passed as sender.
    ''' </summary>
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        btnlookmx_Click(Me.DGV, e)
    End Sub

    Private Sub btnlookmx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' The last row is the sum row and has no single date, so it is rejected like having no
        ' selection.
        If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' The date cell holds text formatted with OC_format_Date, and CDate must be able to parse
        ' it back.
        Dim rq As Date = CDate(DGV.CurrentRow.Cells("日 期").Value)
        Dim tipbox As New frmreport_xsrbb
        If tipbox Is Nothing OrElse tipbox.IsDisposed Then Exit Sub
        ' The detail form is shown first. It then gets this form's date and filter texts and runs
        ' its own Find_sp, so it opens already filtered to the same day.
        tipbox.Show()
        tipbox.dtprq.Value = rq
        tipbox.cmbStoreName.Text = Me.cmbStoreName.Text
        tipbox.cmbgh.Text = Me.cmbgh.Text
        tipbox.cmbywtype.Text = Me.cmbywtype.Text
        tipbox.Find_sp()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click
        Dim cols() As String = {"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利", "其它收入", "费用支出", "利润"}
        ' Charts the listed columns by 日 期. The columns must match the Dgv_init layout, and
        ' DGV.Rows.Count - 1 is passed as the row count.
        Call Mdl_公共子程序.Chart_Disp(DGV, LBmain.Text, "日 期", cols, DGV.Rows.Count - 1, False)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only a right-button release opens the grid's context handling; other buttons are
        ' ignored.
        If e.Button = MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
