' Builds a comparison of one item's sales, found by barcode, split into consecutive days, months
' or years between two picked dates and optionally limited to one store. A search resolves the
' barcode to a bkid. The checked period option then picks Find_sp_day, Find_sp_month or
' Find_sp_year, and each one rebuilds the shared DataTable through Dgv_init, runs one aggregate
' query per period against 库存动态表, and hands the table to the shared CLass_Dgv helper, which adds a
' summary row and binds it to the grid. The filled grid then feeds printing, charting and the
' detail report. Option Compare Text makes string comparisons here, such as the store-name test,
' text-based rather than binary.
Option Compare Text
Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.Mdl_prompt
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.OEM_NORLEREL.Mdl_OEM_NORLEREL
Imports WindowsApplication1.Mdl_业务单据表格
Public Class frmreport_spxsbj
    ''' <summary>
    ''' CLass_Dgv is shared by all three find methods and the header-click handler, so it always
    ''' refers to the most recently bound table. Dt is replaced by Dgv_init on each search. bkid
    ''' holds the resolved item id that the queries filter on and that look_Doc can reuse.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Dim bkid As Long = 0

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)
        ' If the user lacks the right for this report, the form closes itself from inside its
        ' constructor, and no further setup runs.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_商品销售比较表", True, "") Then
            Me.Close()
            Exit Sub
        Else
        End If
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The starting state comes from the report-wide default date range, the day option and an
        ' empty barcode, and the store list is filled before any search can run.
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        optday.Checked = True
        txttxm.Text = ""
        Call Fill_StoreName(cmbStoreName, True, True, True)
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The grid is handed to the print window with a key built from the form and grid names and
        ' the report title. The window is modal and is disposed as soon as it returns.
        Dim wind As New frmprndgv(DGV, Get_Tab_Dgv_Name, "商品销售比较表", "")
        If wind Is Nothing OrElse wind.IsDisposed Then
            Exit Sub
        End If
        wind.ShowDialog()
        wind.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_Sp()
    End Sub
    Sub Find_Sp()
        ' A false result from this check stops the search before the barcode is even validated.
        If Not QEM_NORLEREL_msf_no_dispdata("kh") Then
            Exit Sub
        End If
        Dim CLASS_sp As New Class_SP
        bkid = 0
        ' An empty barcode or one that matches no item ends the search with a message, and the
        ' grid keeps its previous contents.
        If Me.txttxm.Text = "" Then
            MessageBox.Show("请先录入条形码！")
            Exit Sub
        End If
        If bkid = 0 Then
            bkid = Get_bkid_simp_From_Txm(Me.txttxm.Text, "=", False)
            If bkid = 0 Then
                MessageBox.Show("录入的条形码不能找到匹配的书籍，请重新录入条形码！")
                Exit Sub
            End If
            ' The typed text is replaced by the barcode that Class_SP reads back for the bkid, so
            ' later steps work from that exact value.
            txttxm.Text = CLASS_sp.Sp_Read_Txm(bkid)
        End If
        ' Each checked option runs its own method. Dgv_init reads the same options to name the
        ' period column, so the two always agree.
        If optday.Checked Then
            Call Find_sp_day()
        End If
        If optmonth.Checked Then
            Call Find_sp_month()
        End If
        If optyear.Checked Then
            Call Find_sp_year()
        End If
    End Sub
    Private Sub Dgv_init()
        ' A fresh table is built on every search. Its second column is named after the period
        ' option, and the find methods write to that exact name, so the table and the option must
        ' not change between them.
        Me.Dt = New DataTable
        Me.Dt.Columns.Add("序号", GetType(Int32))
        Dim Sumcol_Text As String = ""
        If optday.Checked = True Then Sumcol_Text = "日 期"
        If optmonth.Checked = True Then Sumcol_Text = "月 份"
        If optyear.Checked = True Then Sumcol_Text = "年 度"
        Me.Dt.Columns.Add(Sumcol_Text, GetType(String))
        Dt.Columns.Add("销售数量", GetType(Decimal))
        Dt.Columns.Add("销售码洋", GetType(Decimal))
        Dt.Columns.Add("销售实洋", GetType(Decimal))
        Dt.Columns.Add("销售成本", GetType(Decimal))
        Dt.Columns.Add("销售毛利", GetType(Decimal))
        Dt.Columns.Add("毛利率", GetType(Decimal))
    End Sub
    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click
        Dim charttype As String = ""
        If Me.optday.Checked = True Then charttype = "日 期"
        If Me.optmonth.Checked = True Then charttype = "月 份"
        If Me.optyear.Checked = True Then charttype = "年 度"
        ' The chart is given the grid, a title made from the barcode and the main label, and the
        ' five amount columns. 毛利率 is left out. The row count minus one leaves out the last grid
        ' row, which the find methods treat as the summary row.
        Chart_Disp(Me.DGV, Me.txttxm.Text + "-" + Me.LBmain.Text, charttype, New String() {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利"}, Me.DGV.Rows.Count - 1, False)
    End Sub

    Private Sub Find_sp_day()
        Me.DGV.DataSource = Nothing
        Call Dgv_init()
        Dim Sumcol_Text As String = "日 期"
        Dim hjcols() As String = {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利", "毛利率"}
        Dim Dr As DataRow
        Dim sqlstr As String
        Dim bdate, edate As DateTime
        Dim Dreader As OleDb.OleDbDataReader = Nothing
        Dim bcdate_days As Integer = 0

        ' DateDiff counts day boundaries, so a range from the 1st to the 5th of a month gives 4,
        ' and the loop from 0 to 4 makes 5 rows, one per calendar day including both ends.
        bcdate_days = DateDiff(DateInterval.Day, Me.DTPrq1.Value, Me.DTPrq2.Value)
        ' Ranges over 100 days need confirmation because each day costs one query. Answering No
        ' returns before the cursor or the grid changes further.
        If bcdate_days > 100 Then
            If MessageBox.Show("比较的日期数过多【" + bcdate_days.ToString + "天】,您确认要继续吗?", "确认", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor '鼠标形状为等待
        Try
            For i = 0 To bcdate_days
                ' Each day's window runs from 00:00:00 to 23:59:59, and both values are built as
                ' text in OC_format_Date and then converted to DateTime.
                bdate = Me.DTPrq1.Value.AddDays(i).ToString(OC_format_Date) + " 00:00:00"
                edate = Me.DTPrq1.Value.AddDays(i).ToString(OC_format_Date) + " 23:59:59"
                Dr = Me.Dt.NewRow
                Dr.Item("序号") = i + 1
                Dr.Item("日 期") = bdate.ToString(OC_format_Date)
                ' Every row starts at zero, so a period with no matching sales still shows up as a
                ' zero row instead of being skipped.
                Dr.Item("销售数量") = 0
                Dr.Item("销售码洋") = 0
                Dr.Item("销售实洋") = 0
                Dr.Item("销售成本") = 0
                Dr.Item("销售毛利") = 0
                Dr.Item("毛利率") = 0
                sqlstr = "select  sum(数量) as 销售数量,sum(单价*数量) as 销售码洋,sum(金额) as 销售实洋,sum(成本金额) as 销售成本,sum(金额-成本金额) as 销售毛利 "
                sqlstr = sqlstr + " from 库存动态表 "
                sqlstr = sqlstr + " where 日期  between ###" + bdate + "### and ###" + edate + "###"
                ' An empty store box or 所有门店 means no store filter. Otherwise single quotes in the
                ' name are doubled before it is placed in the SQL text.
                If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then sqlstr = sqlstr + " and  门店名称 ='" + Replace(Me.cmbStoreName.Text, "'", "''") + "'"
                sqlstr = sqlstr + " and bkid=" + Me.bkid.ToString
                ' Only the three document types taken from YwDj_Type are counted as sales.
                sqlstr = sqlstr + " and 业务 in ('" + YwDj_Type.Lsd + "','" + YwDj_Type.Pf_zsd + "','" + YwDj_Type.Pf_cjtzd + "')"

                ' The reader from the previous period is closed before RunSql assigns a new one
                ' into the same variable.
                If Not IsNothing(Dreader) Then Dreader.Close()
                Call CNmain.RunSql(sqlstr, Dreader)
                If Dreader.HasRows Then
                    Dreader.Read()
                    ' Each sum is negated before it is stored, so a negative stored total shows as
                    ' a positive figure. OC_DbFiledVal_Ret_DecimalVal converts each raw field to
                    ' Decimal first.
                    Dr.Item("销售数量") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售数量")) * -1
                    Dr.Item("销售码洋") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售码洋")) * -1
                    Dr.Item("销售实洋") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售实洋")) * -1
                    Dr.Item("销售成本") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售成本")) * -1
                    Dr.Item("销售毛利") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售毛利")) * -1
                End If
                ' The ratio is always worked out from the row's own 实洋 and 毛利, including on zero
                ' rows.
                Dr.Item("毛利率") = Cmp_Mll(Dr.Item("销售实洋"), Dr.Item("销售毛利"))
                Me.Dt.Rows.Add(Dr)
            Next
            ' The table and the summary settings must be set before OC_DT_Add_SumRow, and the grid
            ' must be set before the formatting and binding calls that use it.
            With CLass_Dgv
                .T_Dt = Me.Dt
                .T_Sumcol_Text = Sumcol_Text
                .T_Sumcol_hjcols = hjcols
                .OC_DT_Add_SumRow(Nothing, Nothing, "", "")
                .T_RowHeadersVisible = False
                .T_Dgv = Me.DGV
                .OC_Set_DGV_CellFormat()
                .OC_Set_DGV_Colwidth()
                .OC_Dt_To_Dgv()
            End With
            ' 毛利率 is listed in hjcols, so the summary step puts its own value in that column. This
            ' line overwrites it with the ratio of the totalled 实洋 and 毛利 rather than a figure
            ' built from the per-row ratios.
            Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售实洋").Value, Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售毛利").Value)
            Call Check_Qx()
        Catch ex As Exception
            ' On failure the progress prompt is closed before the message box so the message is
            ' not hidden. The Finally block closes the prompt again and also closes the reader.
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" + vbCrLf + vbCrLf + ex.Message, vbCritical)
        Finally
            If Not IsNothing(Dreader) Then Dreader.Close()
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try

    End Sub
    Private Sub Find_sp_month()
        Me.DGV.DataSource = Nothing
        Call Dgv_init()
        Dim Sumcol_Text As String = "月 份"
        Dim hjcols() As String = {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利", "毛利率"}
        Dim Dr As DataRow
        Dim sqlstr As String
        Dim bdate, edate As DateTime
        Dim Dreader As OleDb.OleDbDataReader = Nothing
        Dim bcdate_months As Integer = 0

        ' Month boundaries are counted, not elapsed time, so a start on the 31st and an end on the
        ' 1st of the next month gives 1 and produces two month rows.
        bcdate_months = DateDiff(DateInterval.Month, Me.DTPrq1.Value, Me.DTPrq2.Value)
        Me.Cursor = Cursors.WaitCursor '鼠标形状为等待
        Try
            For i = 0 To bcdate_months
                ' Each period starts on the first of its month, whatever day was picked in DTPrq1.
                bdate = Me.DTPrq1.Value.AddMonths(i).Year.ToString("0000") + "-" + Me.DTPrq1.Value.AddMonths(i).Month.ToString("00") + "-01 00:00:00"
                ' Because bdate is always the first, adding a month and subtracting Day (1) gives
                ' that month's last day. For a 30-day month, the first of the next month minus one
                ' day is the 30th.
                edate = CDate(bdate).AddMonths(1).AddDays(-CDate(bdate).Day).ToString("yyyy-MM-dd") + " 23:59:59"
                Dr = Me.Dt.NewRow
                Dr.Item("序号") = i + 1
                ' The row shows only the year and month, as yyyy-MM.
                Dr.Item("月 份") = CDate(bdate).ToString("yyyy-MM")
                Dr.Item("销售数量") = 0
                Dr.Item("销售码洋") = 0
                Dr.Item("销售实洋") = 0
                Dr.Item("销售成本") = 0
                Dr.Item("销售毛利") = 0
                Dr.Item("毛利率") = 0

                sqlstr = "select  sum(数量) as 销售数量,sum(单价*数量) as 销售码洋,sum(金额) as 销售实洋,sum(成本金额) as 销售成本,sum(金额-成本金额) as 销售毛利 "
                sqlstr = sqlstr + " from 库存动态表 "
                sqlstr = sqlstr + " where 日期  between ###" + bdate + "### and ###" + edate + "###"
                If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then sqlstr = sqlstr + " and  门店名称 ='" + Replace(Me.cmbStoreName.Text, "'", "''") + "'"
                sqlstr = sqlstr + " and bkid=" + Me.bkid.ToString
                sqlstr = sqlstr + " and 业务 in ('" + YwDj_Type.Lsd + "','" + YwDj_Type.Pf_zsd + "','" + YwDj_Type.Pf_cjtzd + "')"

                If Not IsNothing(Dreader) Then Dreader.Close()
                Call CNmain.RunSql(sqlstr, Dreader)
                If Dreader.HasRows Then
                    Dreader.Read()
                    Dr.Item("销售数量") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售数量")) * -1
                    Dr.Item("销售码洋") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售码洋")) * -1
                    Dr.Item("销售实洋") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售实洋")) * -1
                    Dr.Item("销售成本") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售成本")) * -1
                    Dr.Item("销售毛利") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售毛利")) * -1
                End If
                Dr.Item("毛利率") = Cmp_Mll(Dr.Item("销售实洋"), Dr.Item("销售毛利"))
                Me.Dt.Rows.Add(Dr)
            Next
            With CLass_Dgv
                .T_Dt = Me.Dt
                .T_Sumcol_Text = Sumcol_Text
                .T_Sumcol_hjcols = hjcols
                .OC_DT_Add_SumRow(Nothing, Nothing, "", "")
                .T_RowHeadersVisible = False
                .T_Dgv = Me.DGV
                .OC_Set_DGV_CellFormat()
                .OC_Set_DGV_Colwidth()
                .OC_Dt_To_Dgv()
            End With
            Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售实洋").Value, Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售毛利").Value)
            Call Check_Qx()
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" + vbCrLf + vbCrLf + ex.Message, vbCritical)
        Finally
            If Not IsNothing(Dreader) Then Dreader.Close()
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub Find_sp_year()
        Me.DGV.DataSource = Nothing
        Call Dgv_init()
        Dim Sumcol_Text As String = "年 度"
        Dim hjcols() As String = {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利", "毛利率"}
        Dim Dr As DataRow
        Dim sqlstr As String
        Dim bdate, edate As DateTime
        Dim Dreader As OleDb.OleDbDataReader = Nothing
        Dim bcdate_years As Integer = 0

        ' Year boundaries are counted, so the two pickers only need to fall in different calendar
        ' years to add a row, and each row covers the whole year.
        bcdate_years = DateDiff(DateInterval.Year, Me.DTPrq1.Value, Me.DTPrq2.Value)
        Me.Cursor = Cursors.WaitCursor '鼠标形状为等待
        Try
            For i = 0 To bcdate_years
                ' Each year runs from January 1 00:00:00 to December 31 23:59:59, whatever days
                ' were picked.
                bdate = Me.DTPrq1.Value.AddYears(i).Year.ToString("0000") + "-01-01 00:00:00"
                edate = Me.DTPrq1.Value.AddYears(i).Year.ToString("0000") + "-12-31 23:59:59"
                Dr = Me.Dt.NewRow
                Dr.Item("序号") = i + 1
                Dr.Item("年 度") = CDate(bdate).ToString("yyyy")
                Dr.Item("销售数量") = 0
                Dr.Item("销售码洋") = 0
                Dr.Item("销售实洋") = 0
                Dr.Item("销售成本") = 0
                Dr.Item("销售毛利") = 0
                Dr.Item("毛利率") = 0

                sqlstr = "select  sum(数量) as 销售数量,sum(数量*单价) as 销售码洋,sum(金额) as 销售实洋,sum(成本金额) as 销售成本,sum(金额-成本金额) as 销售毛利 "
                sqlstr = sqlstr + " from 库存动态表 "
                sqlstr = sqlstr + " where 日期  between ###" + bdate + "### and ###" + edate + "###"
                If Me.cmbStoreName.Text <> "" And Me.cmbStoreName.Text <> "所有门店" Then sqlstr = sqlstr + " and  门店名称 ='" + Replace(Me.cmbStoreName.Text, "'", "''") + "'"
                sqlstr = sqlstr + " and bkid=" + Me.bkid.ToString
                sqlstr = sqlstr + " and 业务 in ('" + YwDj_Type.Lsd + "','" + YwDj_Type.Pf_zsd + "','" + YwDj_Type.Pf_cjtzd + "')"

                If Not IsNothing(Dreader) Then Dreader.Close()
                Call CNmain.RunSql(sqlstr, Dreader)
                If Dreader.HasRows Then
                    Dreader.Read()
                    Dr.Item("销售数量") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售数量")) * -1
                    Dr.Item("销售码洋") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售码洋")) * -1
                    Dr.Item("销售实洋") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售实洋")) * -1
                    Dr.Item("销售成本") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售成本")) * -1
                    Dr.Item("销售毛利") = OC_DbFiledVal_Ret_DecimalVal(Dreader.Item("销售毛利")) * -1
                End If
                Dr.Item("毛利率") = Cmp_Mll(Dr.Item("销售实洋"), Dr.Item("销售毛利"))
                Me.Dt.Rows.Add(Dr)
            Next
            With CLass_Dgv
                .T_Dt = Me.Dt
                .T_Sumcol_Text = Sumcol_Text
                .T_Sumcol_hjcols = hjcols
                .OC_DT_Add_SumRow(Nothing, Nothing, "", "")
                .T_RowHeadersVisible = False
                .T_Dgv = Me.DGV
                .OC_Set_DGV_CellFormat()
                .OC_Set_DGV_Colwidth()
                .OC_Dt_To_Dgv()
            End With
            Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售实洋").Value, Me.DGV.Rows(Me.DGV.Rows.Count - 1).Cells("销售毛利").Value)
            Call Check_Qx()
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" + vbCrLf + vbCrLf + ex.Message, vbCritical)
        Finally
            If Not IsNothing(Dreader) Then Dreader.Close()
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub Check_Qx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' The clicked column index is passed to the shared helper that holds the currently bound
        ' table.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        ' The key is the form name and the grid name joined with a dot, and it is passed to the
        ' print window along with the grid.
        Get_Tab_Dgv_Name = Me.Name + "." + Me.DGV.Name
    End Function
    Private Sub btnlookmx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookmx.Click
        Call lookmx()
    End Sub
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Call lookmx()
    End Sub
    Private Sub lookmx()
        ' The detail report opens without blocking. Show comes first, so anything the detail
        ' form's Load sets runs before the barcode, dates and store are copied in, and Find_sp
        ' runs only after all of them are set.
        Dim windows = New frmreport_spxsmxb
        If windows Is Nothing OrElse windows.IsDisposed Then
            Exit Sub
        End If
        windows.Show()
        windows.Find_SP_Window_FLag_SetAndRet = True
        windows.UC_find_windows_sp1.Txttxm.Text = Me.txttxm.Text
        windows.DTPrq1.Value = Me.DTPrq1.Value
        windows.DTPrq2.Value = Me.DTPrq2.Value
        windows.cmbStoreName.Text = Me.cmbStoreName.Text
        windows.Find_sp()
    End Sub

    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click
        Call look_Doc()
    End Sub
    Private Sub look_Doc()
        Dim CLASS_sp As New Class_SP
        ' The barcode in the text box is always looked up again. A bkid kept from an earlier
        ' search is used only when the box is empty.
        If bkid = 0 And Me.txttxm.Text = "" Then
            MessageBox.Show("请先录入条形码!")
            Exit Sub
        ElseIf Me.txttxm.Text <> "" Then
            bkid = Get_bkid_simp_From_Txm(Me.txttxm.Text, "=", False)
            If bkid = 0 Then
                MessageBox.Show("录入的条形码不能找到匹配的书籍，请重新录入条形码！")
                Exit Sub
            End If
            txttxm.Text = CLASS_sp.Sp_Read_Txm(bkid)
        End If
        ' A zero bkid opens nothing.
        If bkid <> 0 Then
            Call CLASS_sp.OPEN_window_SP_Look(bkid)
        End If
    End Sub

    Private Sub BtnSelect_spbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect_spbh.Click
        ' The find window is opened for single selection. When the barcode box has text, it is
        ' pre-filtered on bkid containing that text, with quotes doubled.
        Dim wind_find As New frmDoc_Find
        If wind_find Is Nothing OrElse wind_find.IsDisposed Then
            Exit Sub
        End If
        Call wind_find.Set_Window_Work_State("单选")
        If Me.txttxm.Text <> "" Then
            Call wind_find.Set_Window_Findsql("bookinfo.bkid like '%" + Replace(Me.txttxm.Text, "'", "''") + "%'", False)
        End If
        wind_find.WindowState = FormWindowState.Normal
        If wind_find.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' On OK, the first selected item's barcode is put into the box. No search starts until
            ' Find is pressed.
            Me.txttxm.Text = wind_find.Select_SP_txm2(0)
        End If
        wind_find.Dispose()
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        ' Only a right-button release is handled, and it passes the pointer's screen position to
        ' the shared context-menu routine.
        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            '右键
            proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
        End If
    End Sub
End Class
