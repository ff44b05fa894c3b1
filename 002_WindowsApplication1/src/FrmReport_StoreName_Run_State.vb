' Store operating report form that turns retail and wholesale records into per-period or
' per-category rows in the grid DGV, with sales, cost, margin and margin-rate columns.
' Get_datetime_val first fills three parallel class-level arrays of labels, start times and end
' times for the chosen period mode. Disp_Kdl and Disp_splb_simp then run one set of queries per
' array index, while Disp_splb loops over the categories of a picked parent and uses the dtpsj1 to
' dtpsj2 range instead. Each report builds a DataTable, hands it to the shared CLass_Dgv helper to
' append a total row and format the grid, applies column rights through Check_Qx, and then
' recomputes the ratio cells of that total row. Option Compare Text makes every string = and > in
' this class compare by text sort order, ignoring case.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.OEM_NORLEREL.Mdl_OEM_NORLEREL
Public Class FrmReport_StoreName_Run_State

    ''' <summary>
    ''' Row labels for each period. Index i lines up with Start_sj(i) and end_sj(i), and
    ''' Get_datetime_val resizes all three together, so their upper bounds match after a successful
    ''' call.
    ''' </summary>
    Dim Disp_sj_Text() As String
    Dim Start_sj() As Date '开始的时间
    Dim end_sj() As Date '结束的时间
    ''' <summary>
    ''' One helper instance is reused by all three reports. Each report sets its table, total label,
    ''' total columns, row-header flag and grid again before calling the helper's methods, so those
    ''' settings do not carry over from the previous report.
    ''' </summary>
    Dim CLass_Dgv As Class_SQLRD_DT_DGV = New Class_SQLRD_DT_DGV
    Public Sub New()


        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If Not OC_Check_Ygqx("报表_店铺运营情况", True, "") Then
            Me.Close()
        End If

    End Sub

    Private Sub FrmReport_StoreName_Run_State_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Fill_StoreName fills the store list. In every query below, an empty text or 所有门店 means
        ' that no store filter is added.
        Call Fill_StoreName(cmbStoreName, True, True, True)

        '填充业务类型:
        cmbywtype.Items.Clear()
        ' These three texts are matched literally by the reports. 所有业务 runs both the retail and
        ' wholesale parts, 零售 runs only retail and 批发 runs only wholesale. Any other text matches
        ' neither part in Disp_Kdl, which gives zero rows of values, and it adds no 业务 filter in
        ' the category reports.
        cmbywtype.Items.Add("所有业务")
        cmbywtype.Items.Add("零售")
        cmbywtype.Items.Add("批发")
        cmbywtype.Text = "所有业务"

    End Sub

    ''' <summary>
    ''' Builds the per-period transaction report. For every index of Start_sj it sums sales, cost
    ''' and margin and counts sale documents from the retail and/or wholesale tables, then derives
    ''' the average amount per transaction. An empty Kdl_Sp_Sql reads document header totals.
    ''' Otherwise the text becomes a WHERE condition on bookinfo, and the detail lines of matching
    ''' items are summed, limited to documents of the period and store.
    ''' </summary>
    Private Function Disp_Kdl(ByVal Kdl_Sp_Sql As String) As Boolean
        DGV.DataSource = Nothing
        ' Get_datetime_val returns a Boolean, and False converts to 0, so this leaves when the
        ' periods could not be built, with the grid already cleared.
        If Get_datetime_val() = 0 Then Return False

        Dim P_sqlstr As String = ""
        Dim My_DataReader As OleDb.OleDbDataReader = Nothing

        Dim Jyje As Decimal = 0 '交易金额（销售额+退货金额）
        Dim Jybs As Integer = 0  '交易笔数
        Dim Kdl As Decimal = 0  '客单量
        Dim cbje As Decimal = 0

        Dim mlje As Decimal = 0

        Dim My_DataTable As New DataTable
        Dim Sumcol_Text As String = "统计日期"
        ' These are the columns the helper adds up in the total row. 毛利率 is left out because a sum
        ' of rates has no meaning, so it is recomputed once the total row exists.
        Dim Sumcol_hjcols() As String = {"销售金额", "交易笔数/客流量", "客单量", "销售成本", "销售毛利"} '合计列

        Me.Cursor = Cursors.WaitCursor
        Try
            My_DataTable = New DataTable
            My_DataTable.Columns.Add("统计日期", GetType(String))

            My_DataTable.Columns.Add("销售金额", GetType(Decimal))

            My_DataTable.Columns.Add("交易笔数/客流量", GetType(Integer))
            My_DataTable.Columns.Add("客单量", GetType(Decimal))
            My_DataTable.Columns.Add("销售成本", GetType(Decimal))
            My_DataTable.Columns.Add("销售毛利", GetType(Decimal))
            My_DataTable.Columns.Add("毛利率", GetType(Decimal))
            Dim Tmp_RowdT As DataRow
            Dim Rows_i As Integer

            ' There is one output row per period, with the upper bound coming from
            ' Get_datetime_val: for example 12 rows in year mode and 4 in quarter mode.
            For Rows_i = 0 To Start_sj.GetUpperBound(0)

                ' Reset per period because, when 所有业务 is chosen, retail and wholesale amounts are
                ' added into the same totals.
                Jyje = 0
                Jybs = 0
                cbje = 0
                mlje = 0

                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "零售" Then

                    If Kdl_Sp_Sql = "" Then '查询整单
                        P_sqlstr = "select sum(合计金额) as 交易金额,sum(合计成本金额) as cbje ,sum(合计毛利金额) as mlje from 零售总表 "
                        P_sqlstr = P_sqlstr & " where 日期 between ###" & Start_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & end_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "###"

                        ' The store filter is added only for a real store name. Single quotes are
                        ' doubled so that a name containing an apostrophe stays one SQL string.
                        If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                            P_sqlstr = P_sqlstr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                        End If

                        ' One reader variable serves every query, so the previous reader is closed
                        ' before RunSql fills it again. Finally closes the last one.
                        If Not IsNothing(My_DataReader) Then
                            My_DataReader.Close()
                        End If
                        CNmain.RunSql(P_sqlstr, My_DataReader)
                        ' An aggregate query returns one row, so a single Read positions the
                        ' reader on it. A SUM over no rows yields a database null, and every value
                        ' passes through OC_DbFiledVal_Ret_DecimalVal before use.
                        My_DataReader.Read()

                    Else '查询部分商品
                        P_sqlstr = "select sum(金额) as 交易金额,sum(成本金额) as cbje ,sum(毛利金额) as mlje from 零售明细表 "
                        ' In item mode, detail lines are kept only for items matching the caller's
                        ' condition on bookinfo, and only when their document number belongs to a
                        ' retail header in this period and store.
                        P_sqlstr = P_sqlstr & " where bkid in ( select bookinfo.bkid from bookinfo where " & Kdl_Sp_Sql & ")"
                        Dim sqlwherestr As String
                        sqlwherestr = ""
                        sqlwherestr = "select 单据编号 from 零售总表 "
                        sqlwherestr = sqlwherestr & " where 日期 between ###" & Start_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & end_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "###"

                        If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                            sqlwherestr = sqlwherestr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                        End If
                        P_sqlstr = P_sqlstr & " and 单据编号 in (" & sqlwherestr & ")"

                        If Not IsNothing(My_DataReader) Then
                            My_DataReader.Close()
                        End If
                        CNmain.RunSql(P_sqlstr, My_DataReader)
                        My_DataReader.Read()
                    End If

                    Jyje = Jyje + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("交易金额"))


                    cbje = cbje + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("cbje"))
                    mlje = mlje + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("mlje"))

                    ' The transaction count always comes from header documents marked 销售, even in
                    ' item mode. There, 客单量 is therefore the selected items' amount per sale
                    ' document of the period.
                    P_sqlstr = "select count(*) as 交易笔数 from 零售总表 "
                    P_sqlstr = P_sqlstr & " where 日期 between ###" & Start_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & end_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                    If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                        P_sqlstr = P_sqlstr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                    End If
                    P_sqlstr = P_sqlstr & " and 退货='销售'"

                    If Not IsNothing(My_DataReader) Then
                        My_DataReader.Close()
                    End If
                    CNmain.RunSql(P_sqlstr, My_DataReader)
                    My_DataReader.Read()
                    Jybs = Jybs + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("交易笔数"))

                End If

                If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "批发" Then

                    If Kdl_Sp_Sql = "" Then '查询整单
                        P_sqlstr = "select sum(合计实洋) as 交易金额,sum(合计成本金额) as cbje ,sum(合计毛利金额) as mlje from 批发总表 "
                        P_sqlstr = P_sqlstr & " where 日期 between ###" & Start_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & end_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "###"

                        If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                            P_sqlstr = P_sqlstr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                        End If
                        ' Wholesale documents are also limited to the 作废 value YwDj_Zt.YXDJ. This
                        ' limit applies to the totals, to the item-mode subquery and to the count.
                        P_sqlstr = P_sqlstr & " and 作废 = '" & YwDj_Zt.YXDJ & "'"

                        If Not IsNothing(My_DataReader) Then
                            My_DataReader.Close()
                        End If
                        CNmain.RunSql(P_sqlstr, My_DataReader)
                        My_DataReader.Read()
                    Else
                        P_sqlstr = "select sum(实洋) as 交易金额,sum(成本金额) as cbje ,sum(毛利金额) as mlje from 批发明细表 "
                        P_sqlstr = P_sqlstr & " where bkid in ( select bookinfo.bkid from bookinfo where " & Kdl_Sp_Sql & ")"
                        Dim sqlwherestr As String
                        sqlwherestr = ""
                        sqlwherestr = "select 单据编号 from 批发总表 "
                        sqlwherestr = sqlwherestr & " where 日期 between ###" & Start_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & end_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "###"

                        If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                            sqlwherestr = sqlwherestr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                        End If
                        sqlwherestr = sqlwherestr & " and 作废 = '" & YwDj_Zt.YXDJ & "'"

                        P_sqlstr = P_sqlstr & " and  单据编号 in (" & sqlwherestr & ")"

                        If Not IsNothing(My_DataReader) Then
                            My_DataReader.Close()
                        End If
                        CNmain.RunSql(P_sqlstr, My_DataReader)
                        My_DataReader.Read()
                    End If


                    Jyje = Jyje + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("交易金额"))
                    cbje = cbje + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("cbje"))
                    mlje = mlje + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("mlje"))


                    P_sqlstr = "select count(*) as 交易笔数 from 批发总表 "
                    P_sqlstr = P_sqlstr & " where 日期 between ###" & Start_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & end_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                    If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                        P_sqlstr = P_sqlstr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                    End If
                    P_sqlstr = P_sqlstr & " and 退货='销售'"
                    P_sqlstr = P_sqlstr & " and 作废 = '" & YwDj_Zt.YXDJ & "'"

                    If Not IsNothing(My_DataReader) Then
                        My_DataReader.Close()
                    End If
                    CNmain.RunSql(P_sqlstr, My_DataReader)
                    My_DataReader.Read()
                    Jybs = Jybs + OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("交易笔数"))
                End If
                ' Rounds the amount by formatting it with LOA_Str_dj_xsd and letting the string
                ' convert back to Decimal.
                Jyje = Jyje.ToString(LOA_Str_dj_xsd)

                ' Average amount per transaction: for example, 1500 over 30 transactions gives 50.
                ' With no transactions, the whole amount is shown rather than dividing by zero.
                If Jybs = 0 Then
                    Kdl = Jyje
                Else
                    Kdl = Jyje / Jybs
                End If
                Kdl = Kdl.ToString(LOA_Str_dj_xsd)


                Tmp_RowdT = My_DataTable.NewRow
                Tmp_RowdT.Item("统计日期") = Disp_sj_Text(Rows_i)
                ' The column is typed Decimal, so the formatted string is converted back when it
                ' is assigned.
                Tmp_RowdT.Item("销售金额") = Jyje.ToString(LOA_Str_dj_xsd)
                Tmp_RowdT.Item("交易笔数/客流量") = Jybs
                Tmp_RowdT.Item("客单量") = Kdl
                Tmp_RowdT.Item("销售成本") = cbje
                Tmp_RowdT.Item("销售毛利") = mlje
                ' The margin rate comes from this row's own sales and margin cells through
                ' Cmp_Mll.
                Tmp_RowdT.Item("毛利率") = Cmp_Mll(Tmp_RowdT.Item("销售金额"), Tmp_RowdT.Item("销售毛利"))
                My_DataTable.Rows.Add(Tmp_RowdT)
            Next
            DGV.DataSource = My_DataTable
            CLass_Dgv.T_Dt = My_DataTable
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            ' The total row is appended to the table before OC_Dt_To_Dgv binds the grid. The code
            ' below treats the grid's last row as that total row.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()
            ' Column rights are applied after the grid is built, since they act on its columns.
            Check_Qx()


            '合计客单量：
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售金额").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)
            ' The summed 客单量 of the total row is replaced by total sales over total count. Periods
            ' of 1000/10 and 500/20 sum to 100+25=125, but the row shows 1500/30=50. The margin
            ' rate just above is likewise recomputed from the summed sales and margin.
            If DGV.Rows(DGV.Rows.Count - 1).Cells("交易笔数/客流量").Value <> 0 Then
                DGV.Rows(DGV.Rows.Count - 1).Cells("客单量").Value = DGV.Rows(DGV.Rows.Count - 1).Cells("销售金额").Value / DGV.Rows(DGV.Rows.Count - 1).Cells("交易笔数/客流量").Value
            Else
                DGV.Rows(DGV.Rows.Count - 1).Cells("客单量").Value = DGV.Rows(DGV.Rows.Count - 1).Cells("销售金额").Value
            End If

            Me.Cursor = Cursors.Default

            Disp_Kdl = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("统计出错！" & vbCrLf & vbCrLf & ex.Message)
            Disp_Kdl = False
        Finally
            If Not IsNothing(My_DataReader) Then My_DataReader.Close()
        End Try

    End Function
    '检测员工权限：
    Private Sub Check_Qx()

        ' These column titles are passed to Set_DGV_YgQx as the columns guarded by the employee's
        ' rights. The second list is empty, so no dictionary-checked columns are given.
        Dim ygqx_aryColNams() As String = {"销售成本", "销售毛利", "毛利率"} '无权限的列标题
        Dim Sys_zd_ColNams() As String = {} '系统字典校验的列标题
        Call Set_DGV_YgQx(DGV, ygqx_aryColNams, Sys_zd_ColNams)
    End Sub
    ''' <summary>
    ''' Fills Disp_sj_Text, Start_sj and end_sj for whichever period option is checked, building
    ''' date texts that convert implicitly to Date. In each mode the first ReDim Preserve sets the
    ''' size to one, so longer arrays from an earlier run are cut back before refilling. Any
    ''' conversion error is caught, shown, and returns False.
    ''' </summary>
    Private Function Get_datetime_val() As Boolean
        Try
            Dim Tmp_Datetime As Date
            Dim xh As Integer

            ' Year mode: twelve monthly rows for the year of dtptj_year, each starting at 00:00:01
            ' on day 1.
            If opttj_year.Checked = True Then
                For xh = 1 To 12
                    Dim tmp_AAA As Integer
                    tmp_AAA = xh - 1
                    ReDim Preserve Disp_sj_Text(tmp_AAA)
                    ReDim Preserve Start_sj(tmp_AAA)
                    ReDim Preserve end_sj(tmp_AAA)

                    Disp_sj_Text(tmp_AAA) = dtptj_year.Value.ToString("yyyy") & "-" & xh.ToString("00")
                    Start_sj(tmp_AAA) = dtptj_year.Value.ToString("yyyy") & "-" & xh.ToString("00") & "-01 00:00:01"
                    Tmp_Datetime = Start_sj(tmp_AAA)
                    Tmp_Datetime = Tmp_Datetime.AddMonths(1)
                    ' Adding a month and then subtracting the new day number lands on the last day
                    ' of the start month. A February start becomes the first of March, and minus
                    ' one day gives the last day of February (28 or 29), so the end is that day at
                    ' 23:59:59.
                    Tmp_Datetime = Tmp_Datetime.AddDays(-Tmp_Datetime.Day)
                    end_sj(tmp_AAA) = Tmp_Datetime.ToString("yyyy-MM-dd") & " 23:59:59"


                Next
            End If
            ' Quarter mode: four fixed three-month ranges in the year of dtptj_jd, each labelled
            ' with a season word.
            If opttj_jd.Checked = True Then
                Dim tmp_AAA As Integer
                tmp_AAA = -1

                tmp_AAA = tmp_AAA + 1
                ReDim Preserve Disp_sj_Text(tmp_AAA)
                ReDim Preserve Start_sj(tmp_AAA)
                ReDim Preserve end_sj(tmp_AAA)
                Disp_sj_Text(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & " 春季"
                Start_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-01-01 00:00:01"
                end_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-03-31 23:59:59"

                tmp_AAA = tmp_AAA + 1
                ReDim Preserve Disp_sj_Text(tmp_AAA)
                ReDim Preserve Start_sj(tmp_AAA)
                ReDim Preserve end_sj(tmp_AAA)
                Disp_sj_Text(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & " 夏季"
                Start_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-04-01 00:00:01"
                end_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-06-30 23:59:59"

                tmp_AAA = tmp_AAA + 1
                ReDim Preserve Disp_sj_Text(tmp_AAA)
                ReDim Preserve Start_sj(tmp_AAA)
                ReDim Preserve end_sj(tmp_AAA)
                Disp_sj_Text(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & " 秋季"
                Start_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-07-01 00:00:01"
                end_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-09-30 23:59:59"

                tmp_AAA = tmp_AAA + 1
                ReDim Preserve Disp_sj_Text(tmp_AAA)
                ReDim Preserve Start_sj(tmp_AAA)
                ReDim Preserve end_sj(tmp_AAA)
                Disp_sj_Text(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & " 冬季"
                Start_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-10-01 00:00:01"
                end_sj(tmp_AAA) = dtptj_jd.Value.ToString("yyyy") & "-12-31 23:59:59"
            End If
            If opttj_month.Checked = True Then

                ' Month mode: moving to the next month and back by the day number gives the
                ' month's last day, whose number is the count of daily rows. A February value in a
                ' leap year yields 29 rows.
                Tmp_Datetime = dtptj_month.Value
                Tmp_Datetime = Tmp_Datetime.AddMonths(1)
                Tmp_Datetime = Tmp_Datetime.AddDays(-Tmp_Datetime.Day)

                For xh = 1 To Tmp_Datetime.Day
                    Dim tmp_AAA As Integer
                    tmp_AAA = xh - 1
                    ReDim Preserve Disp_sj_Text(tmp_AAA)
                    ReDim Preserve Start_sj(tmp_AAA)
                    ReDim Preserve end_sj(tmp_AAA)

                    Disp_sj_Text(tmp_AAA) = dtptj_month.Value.ToString("yyyy-MM") & "-" & xh.ToString("00")
                    Start_sj(tmp_AAA) = dtptj_month.Value.ToString("yyyy-MM") & "-" & xh.ToString("00") & " 00:00:01"
                    end_sj(tmp_AAA) = dtptj_month.Value.ToString("yyyy-MM") & "-" & xh.ToString("00") & " 23:59:59"


                Next
            End If


            ' Hourly mode: one row per clock hour, starting at the hour of dtptj_day_Start. Each
            ' slot runs from HH:00:00 to HH:59:59.
            If opttj_day.Checked = True Then

                Dim tmp_AAA As Integer
                tmp_AAA = -1

                Dim Ks_datetime As Date = dtptj_day_Start.Value
                Dim End_datetime As Date = dtptj_day_end.Value

                Do While 1
                    tmp_AAA = tmp_AAA + 1
                    ReDim Preserve Disp_sj_Text(tmp_AAA)
                    ReDim Preserve Start_sj(tmp_AAA)
                    ReDim Preserve end_sj(tmp_AAA) '日期也加一个小时
                    Start_sj(tmp_AAA) = Ks_datetime.AddHours(tmp_AAA).ToString("yyyy-MM-dd HH") & ":00:00"
                    end_sj(tmp_AAA) = Start_sj(tmp_AAA).AddHours(1).AddSeconds(-1)
                    '加了之后 有个别会超过终止时间

                    Disp_sj_Text(tmp_AAA) = Start_sj(tmp_AAA).ToString("yyyy-MM-dd HH")

                    ' The slot is dropped and the loop ends once its end hour text sorts after the
                    ' end value's hour text. With a start at 08:20 and an end at 10:05, the slots
                    ' are 08, 09 and 10, and 11 is removed. If the end lies before the start's
                    ' hour, the first slot is dropped and the arrays end with upper bound -1,
                    ' which means they are empty.
                    If end_sj(tmp_AAA).ToString("yyyy-MM-dd HH") > End_datetime.ToString("yyyy-MM-dd HH") Then
                        tmp_AAA = tmp_AAA - 1

                        ReDim Preserve Disp_sj_Text(tmp_AAA)
                        ReDim Preserve Start_sj(tmp_AAA)
                        ReDim Preserve end_sj(tmp_AAA)
                        Exit Do
                    End If
                Loop


            End If


            ' Multi-year mode: one row per year, from the start picker's year to the end picker's
            ' year. Every row covers the same month-day-time window, taken from
            ' dtptj_ndtb_start_sj and dtptj_ndtb_end_sj. A window day that does not exist in some
            ' year fails to convert and ends in the Catch.
            If opttj_ndtb.Checked = True Then


                For xh = dtptj_ndtb_start_year.Value.Year To dtptj_ndtb_end_year.Value.Year
                    Dim tmp_AAA As Integer
                    ' The index is the offset from the first year, so the first pass shrinks the
                    ' arrays to one element.
                    tmp_AAA = xh - dtptj_ndtb_start_year.Value.Year
                    ReDim Preserve Disp_sj_Text(tmp_AAA)
                    ReDim Preserve Start_sj(tmp_AAA)
                    ReDim Preserve end_sj(tmp_AAA)

                    Disp_sj_Text(tmp_AAA) = xh.ToString("0000")
                    Start_sj(tmp_AAA) = xh.ToString("0000") & "-" & dtptj_ndtb_start_sj.Value.ToString("MM-dd HH:mm:ss")
                    end_sj(tmp_AAA) = xh.ToString("0000") & "-" & dtptj_ndtb_end_sj.Value.ToString("MM-dd HH:mm:ss")
                Next
            End If

            Get_datetime_val = True
        Catch ex As Exception
            MessageBox.Show("计算时间有误！" & vbCrLf & vbCrLf & ex.Message)
            Get_datetime_val = False
        End Try

    End Function
    ''' <summary>
    ''' Per-period report for one chosen category and its subcategories, read from 库存动态表 joined to
    ''' bookinfo. Like Disp_Kdl it needs Get_datetime_val, but it selects rows by the YwDj_Type
    ''' business values rather than by separate retail and wholesale tables.
    ''' </summary>
    Private Function Disp_splb_simp() As Boolean
        DGV.DataSource = Nothing
        If lbLbmc_simp.Text = "" Then
            MessageBox.Show("请先选择一个类别！")
            Disp_splb_simp = False
            Exit Function
        End If
        ' On a period error this leaves without setting the result, so the function returns its
        ' default False.
        If Get_datetime_val() = 0 Then Exit Function

        Dim P_sqlstr As String = ""
        Dim My_DataReader As OleDb.OleDbDataReader = Nothing

        Dim cbje, mlje, xsje, xssl As Decimal '成本金额
        Dim My_DataTable As New DataTable
        Dim Sumcol_Text As String = "统计日期"
        Dim Sumcol_hjcols() As String = {"销售金额", "销售数量", "销售成本", "销售毛利"} '合计列

        Me.Cursor = Cursors.WaitCursor
        Try
            My_DataTable = New DataTable
            My_DataTable.Columns.Add("统计日期", GetType(String))

            My_DataTable.Columns.Add("销售数量", GetType(Decimal))

            My_DataTable.Columns.Add("销售金额", GetType(Decimal))
            My_DataTable.Columns.Add("销售成本", GetType(Decimal))
            My_DataTable.Columns.Add("销售毛利", GetType(Decimal))
            My_DataTable.Columns.Add("毛利率", GetType(Decimal))
            Dim Tmp_RowdT As DataRow
            Dim Rows_i As Integer

            For Rows_i = 0 To Start_sj.GetUpperBound(0)

                cbje = 0 : xssl = 0

                P_sqlstr = "select sum(dtp.数量) as 销售数量,sum(dtp.金额) as 销售金额,sum(dtp.成本金额) as cbje from 库存动态表 dtp left join bookinfo sp on dtp.bkid=sp.bkid "
                P_sqlstr = P_sqlstr & " where 日期 between ###" & Start_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & end_sj(Rows_i).ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                    P_sqlstr = P_sqlstr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                ' The business type becomes a 业务 filter. 所有业务 lists all three YwDj_Type values, 零售
                ' only Lsd, and 批发 the two Pf values.
                If cmbywtype.Text = "所有业务" Then
                    P_sqlstr = P_sqlstr & " and 业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                Else
                    If cmbywtype.Text = "零售" Then
                        P_sqlstr = P_sqlstr & " and 业务 in ('" & YwDj_Type.Lsd & "')"
                    End If
                    If cmbywtype.Text = "批发" Then
                        P_sqlstr = P_sqlstr & " and 业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                    End If
                End If

                ' 所有大类别 means no category filter. Otherwise OC_Get_lb_Son supplies the text placed
                ' inside IN (...).
                If lbLbmc_simp.Text <> "所有大类别" Then
                    P_sqlstr = P_sqlstr & " and sp.类别 in (" & OC_Get_lb_Son(lbLbmc_simp.Text, "商品") & ")"
                End If

                If Not IsNothing(My_DataReader) Then
                    My_DataReader.Close()
                End If
                CNmain.RunSql(P_sqlstr, My_DataReader)
                My_DataReader.Read()


                ' Movement sums are negated for display. A 金额 sum of -1200 with a cost of -900
                ' shows sales 1200 and cost 900, and the margin of 1200-900=300 is computed here
                ' rather than read from the table.
                xsje = OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("销售金额")) * -1
                cbje = OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("cbje")) * -1
                mlje = xsje - cbje
                xssl = OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("销售数量")) * -1


                Tmp_RowdT = My_DataTable.NewRow
                Tmp_RowdT.Item("统计日期") = Disp_sj_Text(Rows_i)
                Tmp_RowdT.Item("销售数量") = xssl
                Tmp_RowdT.Item("销售金额") = xsje.ToString(LOA_Str_dj_xsd)
                Tmp_RowdT.Item("销售成本") = cbje
                Tmp_RowdT.Item("销售毛利") = mlje
                Tmp_RowdT.Item("毛利率") = Cmp_Mll(Tmp_RowdT.Item("销售金额"), Tmp_RowdT.Item("销售毛利"))
                My_DataTable.Rows.Add(Tmp_RowdT)
            Next
            DGV.DataSource = My_DataTable
            CLass_Dgv.T_Dt = My_DataTable
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
            ' Only the margin rate of the total row needs recomputing here, since every other
            ' total column is a plain sum.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售金额").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)
            Me.Cursor = Cursors.Default

            Disp_splb_simp = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("统计出错！" & vbCrLf & vbCrLf & ex.Message)
            Disp_splb_simp = False
        Finally
            If Not IsNothing(My_DataReader) Then My_DataReader.Close()
        End Try

    End Function
    ''' <summary>
    ''' Builds one row per category returned by OC_Get_lb_First for the chosen parent, or from the
    ''' top level when 所有大类别 is chosen. All rows use the single range dtpsj1 to dtpsj2 instead of
    ''' the period arrays.
    ''' </summary>
    Private Function Disp_splb() As Boolean
        DGV.DataSource = Nothing

        Dim P_sqlstr As String = ""
        Dim My_DataReader As OleDb.OleDbDataReader = Nothing

        Dim cbje, mlje, xsje, xssl As Decimal '成本金额
        Dim My_DataTable As New DataTable
        Dim Sumcol_Text As String = "类别"
        Dim Sumcol_hjcols() As String = {"销售金额", "销售数量", "销售成本", "销售毛利"} '汇总列

        Me.Cursor = Cursors.WaitCursor
        Try
            My_DataTable = New DataTable
            My_DataTable.Columns.Add("类别", GetType(String))

            My_DataTable.Columns.Add("销售数量", GetType(Decimal))
            My_DataTable.Columns.Add("销售金额", GetType(Decimal))

            My_DataTable.Columns.Add("销售成本", GetType(Decimal))
            My_DataTable.Columns.Add("销售毛利", GetType(Decimal))
            My_DataTable.Columns.Add("毛利率", GetType(Decimal))
            Dim Tmp_RowdT As DataRow
            Dim Rows_i As Integer
            Dim Lbname As String
            If lbLbmc2.Text = "所有大类别" Then
                Lbname = MyProg.Mdl_公共子程序.OC_Get_lb_First("", "商品")
            Else
                Lbname = MyProg.Mdl_公共子程序.OC_Get_lb_First(lbLbmc2.Text, "商品")
            End If
            ' The list is split at the separators between quoted names, while commas inside a name
            ' survive. 'A','B,C' trims to A','B,C, then becomes A<2>B,C, then A<2>B<>C, then
            ' A,B<>C. That splits into A and B<>C, and the loop below restores the second part to
            ' B,C.
            Lbname = Lbname.Trim("'"c)
            Lbname = Lbname.Replace("','", "<2>")
            Lbname = Lbname.Replace(",", "<>")
            Lbname = Lbname.Replace("<2>", ",")

            ' An empty list splits into one empty name, which gives a single row with a blank
            ' category.
            Dim strArray() As String = Lbname.Split(","c)

            For Rows_i = 0 To strArray.GetUpperBound(0)
                strArray(Rows_i) = strArray(Rows_i).Replace("<>", ",")
            Next

            For Rows_i = 0 To strArray.GetUpperBound(0)
                cbje = 0 : xssl = 0 : xsje = 0 : mlje = 0

                P_sqlstr = "select sum(dtp.数量) as 销售数量,sum(dtp.金额) as 销售金额,sum(dtp.成本金额) as cbje from 库存动态表 dtp left join bookinfo sp on dtp.bkid=sp.bkid "
                P_sqlstr = P_sqlstr & " where 日期 between ###" & dtpsj1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & dtpsj2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
                '排除添加所有店铺
                If Not cmbStoreName.Text = "" And Not (cmbStoreName.Text = "所有门店") Then
                    P_sqlstr = P_sqlstr & " and 门店名称 = '" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If
                If cmbywtype.Text = "所有业务" Then
                    P_sqlstr = P_sqlstr & " and 业务 in ('" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                Else
                    If cmbywtype.Text = "零售" Then
                        P_sqlstr = P_sqlstr & " and 业务 in ('" & YwDj_Type.Lsd & "')"
                    End If
                    If cmbywtype.Text = "批发" Then
                        P_sqlstr = P_sqlstr & " and 业务 in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
                    End If
                End If
                ' This is an exact match on the category, so, unlike Disp_splb_simp, a row does
                ' not include its subcategories.
                P_sqlstr = P_sqlstr & " and sp.类别= '" & strArray(Rows_i) & "'"
                If Not IsNothing(My_DataReader) Then
                    My_DataReader.Close()
                End If
                CNmain.RunSql(P_sqlstr, My_DataReader)
                My_DataReader.Read()

                ' Uses the same sign flip and margin rule as Disp_splb_simp.
                xsje = OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("销售金额")) * -1
                cbje = OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("cbje")) * -1
                mlje = xsje - cbje

                xssl = OC_DbFiledVal_Ret_DecimalVal(My_DataReader.Item("销售数量")) * -1


                Tmp_RowdT = My_DataTable.NewRow
                Tmp_RowdT.Item("类别") = strArray(Rows_i)
                Tmp_RowdT.Item("销售数量") = xssl
                Tmp_RowdT.Item("销售金额") = xsje.ToString(LOA_Str_dj_xsd)

                Tmp_RowdT.Item("销售成本") = cbje
                Tmp_RowdT.Item("销售毛利") = mlje
                Tmp_RowdT.Item("毛利率") = Cmp_Mll(Tmp_RowdT.Item("销售金额"), Tmp_RowdT.Item("销售毛利"))
                My_DataTable.Rows.Add(Tmp_RowdT)
            Next
            DGV.DataSource = My_DataTable
            CLass_Dgv.T_Dt = My_DataTable
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()
            Check_Qx()
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售金额").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)

            Me.Cursor = Cursors.Default

            Disp_splb = True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("统计出错！" & vbCrLf & vbCrLf & ex.Message)
            Disp_splb = False
        Finally
            If Not IsNothing(My_DataReader) Then My_DataReader.Close()
        End Try

    End Function

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        Call Find_Sp()
    End Sub
    Private Sub Find_Sp()
        ' The report runs only when this call returns True and the form is visible, so option
        ' events raised while the form is hidden run no queries.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub

        If Not Me.Visible Then Exit Sub

        ' Disp_Kdl gets an empty condition here, so it shows whole documents. Only
        ' btnkdl_select_sp_Click passes an item condition.
        If opttype_kdl.Checked = True Then
            Call Disp_Kdl("")
        End If

        If opttype_splb.Checked = True Then
            Call Disp_splb_simp()
        End If

        If opttype_splb2.Checked = True Then
            Call Disp_splb()

        End If
    End Sub

    ''' <summary>
    ''' The series names must match the column titles of the report built for the checked option.
    ''' The row count minus one is passed along with the grid, the last row being the total.
    ''' </summary>
    Private Sub btnchart_Click(sender As Object, e As EventArgs) Handles btnchart.Click
        If opttype_kdl.Checked = True Then
            Chart_Disp(DGV, "店铺运营情况-客单量", "统计日期", {"销售金额", "交易笔数/客流量", "客单量", "销售毛利", "毛利率"}, DGV.Rows.Count - 1, False)
        End If
        If opttype_splb.Checked = True Then
            Chart_Disp(DGV, "店铺运营情况-商品分类【" & lbLbmc_simp.Text & "】", "统计日期", {"销售金额", "销售数量", "销售毛利", "毛利率"}, DGV.Rows.Count - 1, False)
        End If
        If opttype_splb2.Checked = True Then
            Chart_Disp(DGV, "店铺运营情况-商品分类【" & lbLbmc2.Text & "】", "类别", {"销售金额", "销售数量", "销售毛利", "毛利率"}, DGV.Rows.Count - 1, False)
        End If
    End Sub

    Private Sub BtnLb_GEt_Click(sender As Object, e As EventArgs) Handles BtnLb_GEt.Click
        Dim Frm_lb = New frmlb
        If IsNothing(Frm_lb) OrElse Frm_lb.IsDisposed Then Exit Sub

        ' Opens the category picker read-only for goods categories. The chosen node text becomes
        ' the filter of Disp_splb_simp.
        Frm_lb.Set_Item_Type = "商品"
        Frm_lb.Allow_Edit = False
        If Frm_lb.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lbLbmc_simp.Text = Frm_lb.Get_SelectNode_Text
        End If
        Frm_lb.Dispose()
    End Sub

    ''' <summary>
    ''' Same picker, but the text goes to lbLbmc2, the parent whose categories Disp_splb lists.
    ''' </summary>
    Private Sub BtnLb_GEt2_Click(sender As Object, e As EventArgs) Handles BtnLb_GEt2.Click
        Dim Frm_lb = New frmlb
        If IsNothing(Frm_lb) OrElse Frm_lb.IsDisposed Then Exit Sub

        Frm_lb.Set_Item_Type = "商品"
        Frm_lb.Allow_Edit = False
        If Frm_lb.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lbLbmc2.Text = Frm_lb.Get_SelectNode_Text
        End If
        Frm_lb.Dispose()
    End Sub

    ''' <summary>
    ''' A change in any of the three report options switches the date panels through Pan_Disp.
    ''' </summary>
    Private Sub opttype_kdl_CheckedChanged(sender As Object, e As EventArgs) Handles opttype_kdl.CheckedChanged, opttype_splb.CheckedChanged, opttype_splb2.CheckedChanged
        Pan_Disp()
    End Sub
    ''' <summary>
    ''' Pansj2 is shown for the two period-based reports and Pansj1 for the category breakdown. If
    ''' no option is checked, the panels keep their current state.
    ''' </summary>
    Private Sub Pan_Disp()
        If opttype_kdl.Checked = True Or opttype_splb.Checked = True Then
            Pansj1.Visible = False
            Pansj2.Visible = True
        End If
        If opttype_splb2.Checked = True Then
            Pansj1.Visible = True
            Pansj2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking a report option also reruns the search, in addition to the panel switch made on
    ''' CheckedChanged.
    ''' </summary>
    Private Sub opttype_kdl_Click(sender As Object, e As EventArgs) Handles opttype_kdl.Click, opttype_splb.Click, opttype_splb2.Click
        Call Find_Sp()
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The form name and grid name joined with a dot form the key passed to the print form,
        ' together with the report title.
        Dim frmP As frmprndgv = New frmprndgv(DGV, Me.Name & "." & DGV.Name, "店铺运营情况", "")
        If IsNothing(frmP) OrElse frmP.IsDisposed Then Exit Sub

        frmP.ShowDialog()
        frmP.Dispose()
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick items in FrmDoc_Select. Its search control turns the choice, together
    ''' with the current store name, into a condition text that Disp_Kdl applies to bookinfo.
    ''' Cancelling disposes the dialog and leaves the grid unchanged.
    ''' </summary>
    Private Sub btnkdl_select_sp_Click(sender As Object, e As EventArgs) Handles btnkdl_select_sp.Click
        Dim Kdl_Sp_Sql As String = ""

        Dim Frmsp As FrmDoc_Select = New FrmDoc_Select
        If Not Frmsp.ShowDialog = Windows.Forms.DialogResult.OK Then
            Frmsp.Dispose()
            Exit Sub
        End If

        Kdl_Sp_Sql = Frmsp.UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, "")
        Frmsp.Dispose()

        Call Disp_Kdl(Kdl_Sp_Sql)

    End Sub

    Private Sub DGV_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click hands the grid, the event data and the mouse's screen position to
            ' proc_dgv_mouse_right.
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub
End Class
