' Builds a yearly sales report of twelve monthly rows for the year chosen in NUDYEAR and shows it
' in DGV with a totals row. Find_sp sums each month from the retail and wholesale summary tables,
' other income and expenses, filtered by business type, store and employee, then hands the
' DataTable to CLass_Dgv to add totals and fill the grid. Dt and CLass_Dgv are shared by the
' search, column sorting and drill-down. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text

Public Class frmreport_xsnbb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Dim Strsql As String

    ''' <summary>
    ''' If the permission check fails, the form closes inside its own constructor, so callers must
    ''' test IsDisposed before showing it.
    ''' </summary>
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        '检查员工权限
        If Not OC_Check_Ygqx("报表_销售年、月、日报表", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fills the year, employee, business-type and store selectors. "所有业务" is selected by default,
    ''' which makes Find_sp include both retail and wholesale.
    ''' </summary>
    Private Sub my_Load(sender As Object, e As EventArgs) Handles Me.Load
        NUDYEAR.Value = Today.Year
        Fill_Yggh(cmbgh)
        cmbywtype.Items.Clear()
        cmbywtype.Items.Add("所有业务")
        cmbywtype.Items.Add("零售")
        cmbywtype.Items.Add("批发")
        cmbywtype.Text = "所有业务"
        Fill_StoreName(cmbStoreName, True, True, True)
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "销售年报表", "年度:" & NUDYEAR.Text)
        ' frmprndgv can close itself during construction, the same way this form does, so a
        ' disposed instance is never shown.
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' Replaces Dt with an empty table holding the report's columns. Find_sp then fills in every
    ''' column of each row.
    ''' </summary>
    Private Sub Dgv_init()
        Dt = New DataTable
        Dt.Columns.Add("序号", GetType(Integer))
        Dt.Columns.Add("月份", GetType(String))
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

    ''' <summary>
    ''' The query is built once per month, so a search runs up to four queries per month and at most
    ''' 48 in all.
    ''' </summary>
    Sub Find_sp()
        '检查员工权限
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub
        ' Detaches the grid before Dt is replaced, so the grid is not bound to the old table while
        ' the new one is built.
        DGV.DataSource = Nothing
        Dgv_init()

        Dim dr As DataRow
        Dim rq1, rq2 As Date
        Dim Dr1 As OleDb.OleDbDataReader = Nothing
        Dim Tsumcol As String
        Dim Hjcols() As String
        Dim i As Integer

        '-------------
        Tsumcol = "月份"
        ' Columns the totals row will sum. 毛利率 is in this list, and its total is overwritten after
        ' the grid is filled.
        Hjcols = New String() {"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利", "毛利率", "其它收入", "费用支出", "利润"}

        Me.Cursor = Cursors.WaitCursor
        Try
            ' Each month's row starts with every amount at zero, so a month without data still
            ' shows a row of zeros.
            For i = 1 To 12
                dr = Dt.NewRow
                dr("序号") = i
                dr("月份") = NUDYEAR.Value.ToString("0000") & "-" & i.ToString("00")
                dr("销售货款") = 0
                dr("销售退货") = 0
                dr("实际销售") = 0
                dr("销售成本") = 0
                dr("销售毛利") = 0
                dr("毛利率") = 0
                dr("其它收入") = 0
                dr("费用支出") = 0
                dr("利润") = 0

                ' rq1 is the first day of month i at midnight. One month is added and rq1.Day
                ' (always 1) is subtracted to reach the last day of the month, which then gets
                ' 23:59:59. For February of a leap year, 1 March minus one day gives day 29.
                rq1 = CDate(NUDYEAR.Value & "-" & i.ToString("00") & "-" & "01 00:00:00")
                rq2 = rq1.AddMonths(1)
                rq2 = rq2.AddDays(-rq1.Day)
                rq2 = CDate(rq2.ToString("yyyy-MM-dd") & " 23:59:59")

                '-------------------
                '零售单
                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "零售" Then
                    ' Groups by 退货, so the reader returns one row per value of that field, holding
                    ' that group's sums.
                    Strsql = "select 退货,sum(合计金额) as 合计金额," &
                        "sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 零售总表 "
                    Strsql = Strsql & " where 日期  between ###" & rq1.ToString(OC_format_DateTime) & "### and ###" & rq2.ToString(OC_format_DateTime) & "###"

                    ' An empty store box or "所有门店" applies no store filter, and an empty employee
                    ' box applies no employee filter. Single quotes are doubled before the text
                    ' goes into the SQL.
                    If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                        Strsql = Strsql & " and 门店名称='" & cmbStoreName.Text.Replace("'", "''") & "'"
                    End If
                    '2、工号
                    If cmbgh.Text <> "" Then
                        Strsql = Strsql & " and 工号='" & cmbgh.Text.Replace("'", "''") & "'"
                    End If
                    Strsql = Strsql & " group by 退货"

                    ' Dr1 is reused for every query, so the previous reader is closed before
                    ' RunSql assigns a new one.
                    If Not IsNothing(Dr1) Then
                        Dr1.Close()
                    End If

                    CNmain.RunSql(Strsql, Dr1)

                    ' Only "销售" and "退货" groups add to the amount columns. Cost and gross profit
                    ' are added from every group, whatever its 退货 value.
                    While Dr1.Read
                        If Dr1("退货") = "销售" Then
                            dr("销售货款") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计金额"))
                        ElseIf Dr1("退货") = "退货" Then
                            dr("销售退货") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计金额"))
                        End If
                        dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计成本金额"))
                        dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计毛利金额"))
                    End While
                End If
                '-------------------------

                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "批发" Then
                    Strsql = "select 退货,sum(合计实洋) as 合计金额," &
                     "sum(合计成本金额) as 合计成本金额,sum(合计毛利金额) as 合计毛利金额 from 批发总表 "
                    Strsql = Strsql & " where 日期  between ###" & rq1.ToString(OC_format_DateTime) & "### and ###" & rq2.ToString(OC_format_DateTime) & "###"
                    ' Only wholesale documents whose 作废 equals YwDj_Zt.YXDJ are counted. The
                    ' retail query has no such filter.
                    Strsql = Strsql & " and 作废='" & YwDj_Zt.YXDJ & "'"
                    If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                        Strsql = Strsql & " and 门店名称='" & cmbStoreName.Text.Replace("'", "''") & "'"
                    End If
                    '2、工号
                    If cmbgh.Text <> "" Then
                        Strsql = Strsql & " and 工号='" & cmbgh.Text.Replace("'", "''") & "'"
                    End If
                    Strsql = Strsql & " group by 退货"

                    If Not IsNothing(Dr1) Then
                        Dr1.Close()
                    End If

                    CNmain.RunSql(Strsql, Dr1)

                    While Dr1.Read
                        Select Case Dr1("退货")
                            Case "销售"
                                dr("销售货款") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计金额"))
                            Case "退货"
                                dr("销售退货") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计金额"))
                        End Select
                        dr("销售成本") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计成本金额"))
                        dr("销售毛利") += OC_DbFiledVal_Ret_DecimalVal(Dr1("合计毛利金额"))
                    End While
                End If

                ' The summed returns are negated before subtracting. If sales are 1000 and the
                ' return groups sum to -200, returns become 200 and 实际销售 becomes 800.
                dr("销售退货") *= -1
                dr("实际销售") = dr("销售货款") - dr("销售退货")
                ' The margin is taken from actual sales and gross profit after both retail and
                ' wholesale have been added.
                dr("毛利率") = Cmp_Mll(dr("实际销售"), dr("销售毛利"))
                '其它收入
                Strsql = "select  sum(金额) as 金额  from 其它收入 "
                Strsql = Strsql & " where 日期  between ###" & rq1.ToString(OC_format_DateTime) & "### and ###" & rq2.ToString(OC_format_DateTime) & "###"

                '2、工号
                If cmbgh.Text <> "" Then
                    ' Other income and expenses match the employee box against 经手人 rather than 工号.
                    Strsql = Strsql & " and 经手人='" & cmbgh.Text.Replace("'", "''") & "'"
                End If
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    Strsql = Strsql & " and 门店名称='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If

                If Not IsNothing(Dr1) Then
                    Dr1.Close()
                End If

                CNmain.RunSql(Strsql, Dr1)

                While Dr1.Read
                    dr("其它收入") += OC_DbFiledVal_Ret_DecimalVal(Dr1("金额"))
                End While
                '费用支出
                Strsql = "select  sum(金额) as 金额  from 费用支出 "
                Strsql = Strsql & " where 日期  between ###" & rq1.ToString(OC_format_DateTime) & "### and ###" & rq2.ToString(OC_format_DateTime) & "###"

                '2、工号
                If cmbgh.Text <> "" Then
                    Strsql = Strsql & " and 经手人='" & cmbgh.Text.Replace("'", "''") & "'"
                End If
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    Strsql = Strsql & " and 门店名称='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If

                If Not IsNothing(Dr1) Then
                    Dr1.Close()
                End If

                CNmain.RunSql(Strsql, Dr1)

                While Dr1.Read
                    dr("费用支出") += OC_DbFiledVal_Ret_DecimalVal(Dr1("金额"))
                End While
                ' Profit is 销售毛利 + 其它收入 − 费用支出. For example, 300 + 50 − 120 gives 170.
                dr("利润") = dr("销售毛利") + dr("其它收入") - dr("费用支出")
                Dt.Rows.Add(dr)
            Next
            '--------------------------------------
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Sumcol_Text = Tsumcol
            CLass_Dgv.T_Sumcol_hjcols = Hjcols
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()
            '----------------
            With DGV
                ' The last grid row is the totals row. Its margin is recomputed from the yearly
                ' 实际销售 and 销售毛利 instead of being left as the sum of the monthly rates.
                .Rows(.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(.Rows(.Rows.Count - 1).Cells("实际销售").Value, .Rows(.Rows.Count - 1).Cells("销售毛利").Value)
            End With
            Check_Qx()
            '----------------------------
        Catch ex As Exception
            ' Any query or conversion error stops the whole report and shows the message, and the
            ' grid keeps whatever state it had reached.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Closes the reader from the last query that ran, whether or not the search succeeded.
            If Not IsNothing(Dr1) Then
                Dr1.Close()
            End If
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        '得到表格名称
        Get_Tab_Dgv_Name = Me.Name & "." & DGV.Name
    End Function

    ''' <summary>
    ''' Passes the cost, gross profit, margin and profit columns to Set_DGV_YgQx, which applies the
    ''' employee's permissions to them.
    ''' </summary>
    Private Sub Check_Qx()
        '检查权限
        Set_DGV_YgQx(DGV, New String() {"销售成本", "销售毛利", "毛利率", "利润"}, New String() {})
    End Sub

    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim F As frmDgvMenu
        F = New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        F.Left = MousePosition.X
        F.Top = MousePosition.Y
        F.ShowDialog()
        F.Dispose()
        ' Permissions are applied again after the grid-settings dialog closes.
        Check_Qx()
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Header clicks are forwarded to CLass_Dgv, which holds the grid's table and settings.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick
        btnlookmx_Click(DGV, e)
    End Sub

    ''' <summary>
    ''' Opens the monthly report for the selected month, carrying over the store, employee and
    ''' business-type choices.
    ''' </summary>
    Private Sub btnlookmx_Click(sender As Object, e As EventArgs) Handles Btnlookmx.Click
        Dim F As frmreport_xsybb
        Dim dt As Date
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' The last row is the totals row and has no single month, so it is refused like an empty
        ' selection.
        If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' 月份 holds year and month joined by "-", so appending "-01" gives the first day of that
        ' month.
        dt = CDate(DGV.CurrentRow.Cells("月份").Value.ToString & "-01")
        F = New frmreport_xsybb()
        If F Is Nothing OrElse F.IsDisposed Then Exit Sub

        ' The form is shown first, then its filters are set, then its own Find_sp is called to run
        ' the search with those values.
        F.Show()
        F.Dtprq.Value = dt
        F.cmbStoreName.Text = cmbStoreName.Text
        F.cmbgh.Text = cmbgh.Text
        F.cmbywtype.Text = cmbywtype.Text
        F.Find_sp()
    End Sub

    Private Sub btnchart_Click(sender As Object, e As EventArgs) Handles btnchart.Click
        ' Charts the amount columns against 月份 and leaves out 毛利率. The row count passed is one
        ' less than the grid's, the totals row being last.
        Chart_Disp(DGV, LBmain.Text, "月份", {"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利", "其它收入", _
                                            "费用支出", "利润"}, DGV.Rows.Count - 1, False)
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        ' Only the right button opens the grid's context handling. Other mouse-up events are
        ' ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If

    End Sub
End Class
