' Builds a per-day table of sales per customer for the date range chosen in dtprq3 to dtprq4,
' optionally limited to one store, and shows it in DGV. One column is then charted through
' Disp_Data, picked by the display type passed in. For each day, one aggregate query against 零售总表
' gives the revenue total, the quantity total and the row count. The averages come from dividing
' those totals by the count. The remaining handlers send two buttons to other statistics routines
' and route right-clicks on two grids to a shared handler.
Option Compare Text

Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports WindowsApplication1.MyProg.Mdl_公共子程序

Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 统计特定时间内客单价变化图表
    ''' </summary>
    Private Sub Tj_Chart_kdj(ByVal disp_type As String)
        Dim sqlstr As String = ""
        ' One reader is reused for every day's query, so it is closed before each new query and
        ' again in Finally.
        Dim dtreader As OleDbDataReader = Nothing

        Dim Avg_kdj As Decimal = 0
        Dim Avg_kdl As Decimal = 0
        Dim kll, kdj, kdl As Decimal
        Try
            dt = New DataTable
            dt.Columns.Add("日期", GetType(String))
            dt.Columns.Add("客单价", GetType(Decimal))
            dt.Columns.Add("客单量", GetType(Decimal))
            dt.Columns.Add("客流量", GetType(Integer))

            Dim dr As DataRow
            ' The range is inclusive: from the 1st to the 3rd gives 2, so the loop makes 3 rows.
            ' If the end date is earlier than the start date, no rows are produced.
            Dim days As Integer = DateDiff(DateInterval.Day, dtprq3.Value, dtprq4.Value)

            For i As Integer = 0 To days
                kll = 0 : kdj = 0 : kdl = 0
                ' These are reset each day so that a day whose query returns no row records zeros.
                Dim hjje2 As Decimal = 0 : Dim hjsl2 As Decimal = 0 : Dim kll2 As Decimal = 0
                sqlstr = "select sum(合计金额) as hjje2,sum(合计数量) as hjsl2,count(*) as kll from 零售总表 "
                ' Each day is bounded from 00:00:01 to 23:59:59, formatted with the shared
                ' date-time format.
                sqlstr &= " where [日期] between ###" & CDate(DateAdd(DateInterval.Day, i, dtprq3.Value).ToString(OC_format_Date) & " 00:00:01").ToString(OC_format_DateTime) & "### and ###" & CDate(DateAdd(DateInterval.Day, i, dtprq3.Value).ToString(OC_format_Date) & " 23:59:59").ToString(OC_format_DateTime) & "###"
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                    ' Single quotes are doubled so the store name stays inside the SQL string
                    ' literal.
                    sqlstr &= " and [门店名称]='" & cmbStoreName.Text.Replace("'", "''") & "'"
                End If

                If Not IsNothing(dtreader) Then
                    dtreader.Close()
                End If

                CNmain.RunSql(sqlstr, dtreader)
                Do While dtreader.Read
                    kll2 = OC_DbFiledVal_Ret_DecimalVal(dtreader("kll"))
                    hjsl2 = OC_DbFiledVal_Ret_DecimalVal(dtreader("hjsl2"))
                    hjje2 = OC_DbFiledVal_Ret_DecimalVal(dtreader("hjje2"))
                    kdl = hjsl2
                    ' With a zero count the raw total is kept. Otherwise, for example, a quantity
                    ' of 10 over 4 sales gives 2.5.
                    If kll2 <> 0 Then
                        kdl = hjsl2 / kll2
                    End If
                    kdj = hjje2
                    If kll2 <> 0 Then
                        ' Revenue 500 over 4 sales gives 125.
                        kdj = hjje2 / kll2
                    End If
                Loop
                dr = dt.NewRow
                dr("日期") = DateAdd(DateInterval.Day, i, dtprq3.Value).ToString("MM-dd")
                ' Formatting to "0.00" and converting back rounds the stored value to two
                ' decimals.
                dr("客单价") = CDec(kdj.ToString("0.00"))
                dr("客单量") = CDec(kdl.ToString("0.00"))
                dr("客流量") = kll2
                dt.Rows.Add(dr)
            Next

            ' The source is cleared first so the grid rebuilds its columns from the new table.
            DGV.DataSource = Nothing
            DGV.DataSource = dt
            DGV.Columns("客单价").DefaultCellStyle.Format = "0.00"
            DGV.Columns("客单量").DefaultCellStyle.Format = "0.00"
            DGV.Columns("客流量").DefaultCellStyle.Format = "0.##"
            ' An unrecognised type updates no chart, but Chart1 is still made visible.
            Select Case disp_type
                Case "kdj"
                    Disp_Data(DGV, "客单价走势图", "客单价", "日期", "客单价", DGV.Rows.Count)
                Case "kdl"
                    Disp_Data(DGV, "客单量走势图", "客单量", "日期", "客单量", DGV.Rows.Count)
                Case "kll"
                    Disp_Data(DGV, "客流量走势图", "客流量", "日期", "客流量", DGV.Rows.Count)
            End Select
            Chart1.Visible = True
        Catch ex As Exception
            MessageBox.Show("统计失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(dtreader) Then
                dtreader.Close()
            End If
        End Try
    End Sub

    Private Sub btncxsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncxsp.Click
        Tj_pic_cxsp()
    End Sub

    Private Sub dgvcxsp_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvcxsp.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The handler receives the clicked grid and the screen cursor position.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub btnzxsp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzxsp.Click
        Tj_pic_zxsp()
    End Sub

    Private Sub dgvzxsp_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvzxsp.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
