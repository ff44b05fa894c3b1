' Builds a product purchase summary report for a chosen date range, warehouse, store and product
' filter. The constructor checks the user's permission and fills the product filter control, and
' Load sets the default dates and the warehouse and store lists. Find_sp totals purchase rows per
' product, joins product details, and passes the reader to CLass_Dgv, which fills the table,
' appends a total row and binds the grid. The detail button or a double-click opens the detail
' report with the same filters, narrowed to the selected product. Option Compare Text makes every
' text comparison here case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmreport_spcghzb
    ''' <summary>
    ''' One instance serves every query and the column-header clicks, so sorting acts on the latest
    ''' results.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        SetIcon(Me)
        ' When the permission check fails, the constructor returns before the product filter
        ' control is filled.
        If OC_Check_Ygqx("报表_商品采购汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
    End Sub

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the panel tall enough to show the filter control's bottom edge as that control
        ' grows or shrinks.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    Private Sub Find_SP_Windows_Disp()
        Me.Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
    End Sub
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()

        DTPrq2.Value = Get_ReportFind_End_Date()

        Call Fill_Ck(cmbck, "", True, True, True)
        Call Fill_StoreName(cmbStoreName, True, True, True)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The caption shows both dates on separate lines; the grid key matches the T_table_Name
        ' set in Find_sp.
        Dim f As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品采购汇总表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If f Is Nothing OrElse f.IsDisposed Then
            Exit Sub
        End If
        f.ShowDialog()
        f.Dispose()
    End Sub
    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    Sub Find_sp()
        ' Clearing first means a failed query leaves an empty grid rather than stale rows.
        DGV.DataSource = Nothing
        Dim ds_Reader As System.Data.OleDb.OleDbDataReader
        Dim HJ_Str As String = "品名"
        Dim Cols_Str() As String = {"采购数量", "采购码洋", "采购实洋"}
        ds_Reader = Nothing
        Dim Sql_str As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            Dim Sql As String
            Sql = "select bkid,sum(数量) as 采购数量,sum(单价*数量) as 采购码洋,sum(金额) as 采购实洋 "
            Sql = Sql & " from  库存动态表  "
            ' Between includes both end dates; the values are formatted with OC_format_DateTime.
            Sql = Sql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            Sql_str = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, cmbck.Text)
            ' An empty filter string means no product restriction; otherwise only products
            ' matching the filter in bookinfo are counted.
            If Sql_str <> "" Then Sql = Sql & " and bkid in (select bkid from bookinfo where " & Sql_str & ")"

            ' Only movements whose business type is one of these two kinds count as purchases.
            Sql = Sql & " and 业务 in ('" & YwDj_Type.Jh_zsd & "','" & YwDj_Type.jh_cjtzd & "')"

            ' The all-warehouses entry skips the filter; single quotes are doubled so a name
            ' containing one stays inside the literal.
            If cmbck.Text <> "所有仓库" Then
                Sql = Sql & " and 仓库='" & Replace(cmbck.Text, "'", "''") & "'"
            End If
            ' A blank store or the all-stores entry skips the store filter.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                Sql = Sql & " and  门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            Sql = Sql & " group by bkid"

            Dim Sql_DT As String
            Sql_DT = "select [bookinfo].[bkid],[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[其它属性2] as 供应商,[bookinfo].[单位],[bookinfo].[单价],mx.采购数量,mx.采购码洋,mx.采购实洋 "
            ' The left join keeps every total even if bookinfo lacks the product. For example, two
            ' movements of 5 and 3 units at price 10 give 采购数量 8 and 采购码洋 80.
            Sql_DT = Sql_DT & " from  (" & Sql & ") mx left join bookinfo  on mx.bkid=bookinfo.bkid"

            Sql_DT = Sql_DT & " order by bookinfo.品名 "
            CNmain.RunSql(Sql_DT, ds_Reader)
            ' The properties must be set before the three calls, which run in order: fill the
            ' table, add the total row, bind the grid.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = ds_Reader
            CLass_Dgv.T_Dgv = DGV
            ' The total row carries its label in the 品名 column and sums the three purchase
            ' columns.
            CLass_Dgv.T_Sumcol_Text = HJ_Str
            CLass_Dgv.T_Sumcol_hjcols = Cols_Str
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            CLass_Dgv.OC_DT_Add_SumRow(, , "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The Finally block still runs on this exit, closing the reader and resetting the
            ' cursor and prompt.
            Exit Sub
        Catch ex As Exception
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(ds_Reader) Then ds_Reader.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim f As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        f.Left = MousePosition.X
        f.Top = MousePosition.Y
        f.ShowDialog()
        f.Dispose()
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub lookmx()

        Dim Bkid As Long
        Dim Lmx As frmreport_spcgmxb
        Dim Uc As UC_find_windows_sp
        Dim UcMx As UC_find_windows_sp
        ' With no current row, or the last row (the total row), Bkid stays 0 and the detail opens
        ' without narrowing to a product.
        If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            Bkid = 0
        Else
            Bkid = OC_DbFiledVal_Ret_LongVal(DGV.CurrentRow.Cells("bkid").Value)
        End If
        Lmx = New frmreport_spcgmxb
        If Lmx Is Nothing OrElse Lmx.IsDisposed Then
            Exit Sub
        End If
        Lmx.Show()
        Uc = UC_find_windows_sp1
        UcMx = Lmx.UC_find_windows_sp1
        Copy_UC_find_windows_sp(Uc, UcMx)
        ' The detail's filter control receives this form's filter settings and display state.
        Lmx.UC_find_windows_sp1.Disp_State_Flag = UC_find_windows_sp1.Disp_State_Flag
        Uc = UC_find_windows_sp1
        Copy_UC_find_windows_sp(Uc, UcMx)
        ' A product row narrows the detail to that product's barcode, matched exactly; the detail
        ' applies product filters only while its product panel is shown.
        If Bkid <> 0 Then
            UcMx.Txttxm.Text = DGV.CurrentRow.Cells("条形码").Value.ToString
            UcMx.chkFind_SPbh_mhcz.Checked = False
            Lmx.Find_SP_Window_FLag_SetAndRet = True
        End If
        ' Dates, warehouse and store are copied before the detail query runs at once.
        Lmx.DTPrq1.Value = DTPrq1.Value
        Lmx.DTPrq2.Value = DTPrq2.Value
        Lmx.cmbck.Text = cmbck.Text
        Lmx.cmbStoreName.Text = cmbStoreName.Text
        Call Lmx.Find_sp()
    End Sub
    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click

        Call lookmx()
    End Sub


    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Call lookmx()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' CLass_Dgv still holds the table from the last query, so the header click acts on that
        ' data.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub


    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click
        ' Passing the row count minus one leaves the final row, the total row, out of the chart.
        Call Chart_Disp(DGV, LBmain.Text, "品名", New String() {"采购数量", "采购码洋", "采购实洋"}, DGV.Rows.Count - 1, False)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, "")
        End If
    End Sub

    Private Sub frmreport_spcghzb_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Recomputes the panel height once the form is visible, as the Resize handler does.
        Call Find_SP_Windows_Disp()
    End Sub
End Class
