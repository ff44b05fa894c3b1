Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' A daily sales report form. Find_sp lists the day's retail and wholesale documents and derives
''' the sales, returns, net, cost, profit and margin columns. disp_chart embeds a chart of chosen
''' columns in panchart.
''' </summary>
Public Class frmreport_xsrbb
    Private CLass_Dgv As New Class_SQLRD_DT_DGV                 '读取OLEDBDataReader并且填充数据表和绑定数据表到DataGridView
    ''' <summary>
    ''' Find_sp recreates this table on every search, so merged results never build up across
    ''' searches.
    ''' </summary>
    Private Dt As New DataTable

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        '检查业务权限
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_销售年、月、日报表", True, "") Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtprq.Value = Today
        Fill_Yggh(cmbgh)
        ' Find_sp compares these exact texts. "所有业务" runs both queries, and each of the other two
        ' runs only its own.
        cmbywtype.Items.Clear() : cmbywtype.Items.Add("所有业务") : cmbywtype.Items.Add("零售") : cmbywtype.Items.Add("批发")
        cmbywtype.Text = "所有业务"
        Fill_StoreName(cmbStoreName, True, True, True) '加载门店名称至combobox控件
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim FRM As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "日销售报表", "日期:" & dtprq.Text)
        If FRM Is Nothing OrElse FRM.IsDisposed Then Exit Sub
        FRM.ShowDialog()
        FRM.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
        ' After a search the chart shows only net sales. btnchart shows all five amount columns.
        disp_chart({"实际销售"})   '显示图表
    End Sub

    ''' <summary>
    ''' One row for each retail and wholesale document of the day, with the same amounts as the
    ''' monthly report's day row: returns are shown positive and taken off the sales.
    ''' </summary>
    Public Sub Find_sp()
        ' When this check fails, Find_sp returns before clearing the grid, so the previous results
        ' stay visible.
        If Not OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub
        DGV.DataSource = Nothing
        Dim hjcol As String() = {"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利", "毛利率"}
        ' The range covers the whole chosen day, from midnight to one second before the next
        ' midnight.
        Dim dtime1 As DateTime = dtprq.Value.Date, dtime2 As DateTime = dtprq.Value.Date.AddDays(1).AddSeconds(-1)
        Cursor = Cursors.WaitCursor
        Try
            Dt = New DataTable
            Dim Sqls As New List(Of String)
            If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "零售" Then
                Sqls.Add("select '零售' as 业务,单据编号,日期,门店名称,工号,退货,合计金额,合计成本金额,合计毛利金额 from 零售总表 where 日期 between ? and ?")
            End If
            If cmbywtype.Text = "所有业务" Or cmbywtype.Text = "批发" Then
                ' Wholesale keeps only documents whose 作废 equals the valid-document state. Its
                ' 合计实洋 is renamed 合计金额 so both queries merge into the same columns.
                Sqls.Add("select '批发' as 业务,单据编号,日期,门店名称,工号,退货,合计实洋 as 合计金额,合计成本金额,合计毛利金额 from 批发总表 where 日期 between ? and ? and 作废='" & Mdl_全局变量.YwDj_Zt.YXDJ & "'")
            End If
            For Each Sql As String In Sqls
                ' Each query gets a fresh parameter list, since the store and employee conditions
                ' are appended to each SQL string separately.
                Dim Para As New List(Of Object) From {dtime1, dtime2}
                If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then Sql &= " and 门店名称 = ?" : Para.Add(cmbStoreName.Text)
                If cmbgh.Text <> "" Then Sql &= " and 工号 = ?" : Para.Add(cmbgh.Text)
                ' Each query is ordered by date on its own. After Merge, all retail rows come
                ' before the wholesale rows instead of being interleaved by time.
                Dt.Merge(Get_CNmain_Dt(Sql & " order by 日期", Para.ToArray()))
            Next
            ' If the business text matches neither query, nothing was merged and the table has no
            ' columns. Exit Sub still runs Finally.
            If Dt.Columns.Count = 0 Then Exit Sub
            For Each c As String In hjcol
                Dt.Columns.Add(c, GetType(Decimal))
            Next
            For Each dr As DataRow In Dt.Rows
                Dim je As Decimal = OC_DbFiledVal_Ret_DecimalVal(dr("合计金额"))
                ' A sale of 200 gives 200, 0 and 200 for sales, returns and net. A return whose
                ' 合计金额 is -50 gives 0, 50 and -50.
                dr("销售货款") = IIf(dr("退货").ToString = "退货", 0, je)
                dr("销售退货") = IIf(dr("退货").ToString = "退货", -je, 0)
                dr("实际销售") = dr("销售货款") - dr("销售退货")
                dr("销售成本") = OC_DbFiledVal_Ret_DecimalVal(dr("合计成本金额"))
                dr("销售毛利") = OC_DbFiledVal_Ret_DecimalVal(dr("合计毛利金额"))
                ' The margin rate is taken from each row's net sales and profit.
                dr("毛利率") = Cmp_Mll(dr("实际销售"), dr("销售毛利"))
            Next
            ' The raw amount columns are removed once they are derived, so only the derived
            ' columns reach the grid.
            Dt.Columns.Remove("合计金额") : Dt.Columns.Remove("合计成本金额") : Dt.Columns.Remove("合计毛利金额")

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Sumcol_Text = "单据编号"
            CLass_Dgv.T_Sumcol_hjcols = hjcol
            CLass_Dgv.T_Add_NO = True
            ' The totals row also sums 毛利率. That sum is overwritten after binding with a rate
            ' worked out from the summed amounts.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "") '加入汇总行
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.OC_Set_DGV_CellFormat()
            CLass_Dgv.OC_Set_DGV_Colwidth()
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The totals row's margin rate comes from its summed net sales and profit.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("实际销售").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)

            ' Column permissions are applied after binding, because binding rebuilds the grid's
            ' columns.
            Check_Qx()
        Catch ex As Exception
            ' Prompt_Proc_Close runs here before the message box, and again in Finally.
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Cursor = Cursors.Default : Call Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub Check_Qx()
        '设置列的业务权限
        Dim ZZ() As String = {"销售成本", "销售毛利", "毛利率"}
        Dim FM() As String = {}
        MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, ZZ, FM)
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim frm As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        frm.Left = Control.MousePosition.X
        frm.Top = Control.MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
        ' The grid menu may change columns, so the permissions are applied again after it closes.
        Check_Qx()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Header clicks (negative index) and the totals row (last row) open no document.
        If e.RowIndex < 0 OrElse e.RowIndex = DGV.Rows.Count - 1 Then Exit Sub
        ' The 业务 text picks the document type: "零售" opens a retail document, and anything else
        ' opens a wholesale one.
        Call Look_YWDJ(IIf(DGV.Rows(e.RowIndex).Cells("业务").Value = "零售", Mdl_全局变量.YwDj_Type.Lsd, Mdl_全局变量.YwDj_Type.Pf_zsd), DGV.Rows(e.RowIndex).Cells("单据编号").Value.ToString, False, False)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click
        disp_chart({"销售货款", "销售退货", "实际销售", "销售成本", "销售毛利"})   '显示图表
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = MouseButtons.Right Then Call proc_dgv_mouse_right(sender, e, Control.MousePosition, "")
    End Sub

    Private Sub disp_chart(select_colname__Array As String())    '显示图表
        ' With no rows there is nothing to chart and the panel keeps its previous chart.
        If DGV.Rows.Count = 0 Then Exit Sub
        Dim FRM As frmchart = MyProg.Mdl_公共子程序.Chart_Disp(DGV, LBmain.Text, "单据编号", select_colname__Array, DGV.Rows.Count - 1, True)
        If IsNothing(FRM) Then Exit Sub
        ' The chart form's own panel is hidden before embedding.
        FRM.Panmain.Visible = False
        f_To_Panel(panchart, FRM)
    End Sub
    Private Sub f_To_Panel(ByRef Tb As Panel, ByRef f As Form) '加入到容器
        f.WindowState = FormWindowState.Normal
        f.ControlBox = False
        f.FormBorderStyle = FormBorderStyle.None
        f.Dock = DockStyle.Fill
        ' TopLevel must be False before a form can be added to a panel's controls.
        f.TopLevel = False
        ' The old controls are copied out before Clear so they can be disposed afterwards. This
        ' way each new chart replaces the previous one instead of adding up.
        Dim olds(Tb.Controls.Count - 1) As Control : Tb.Controls.CopyTo(olds, 0)
        Tb.Controls.Clear()
        For Each old As Control In olds : old.Dispose() : Next
        Tb.Controls.Add(f)
        f.Show()
    End Sub
End Class
