' Builds a per-supplier summary report for a chosen date range. One SQL statement left-joins the
' supplier table with grouped purchase and payment subqueries. Sales and stock figures are then
' filled in row by row with further queries on the books linked to each supplier. The finished
' DataTable goes to a shared grid helper that appends a totals row and binds it to DGV, so the
' last grid row is always treated as totals. Detail buttons open other report forms preloaded with
' the selected supplier and this form's dates, then call their Find_sp.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmreport_gysghhzb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Public Sub New()

        ' 此调用是 Windows(R) 窗体设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' If the permission check fails, the constructor closes the form and returns without
        ' further setup.
        If OC_Check_Ygqx("报表_供应商供货汇总表\明细表", True, "") = False Then
            Me.Close() : Exit Sub
        End If
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Uc_Gys1.Fill_Val(False, DTPrq1)
    End Sub
    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim f_PrnDgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "供应商供货汇总表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If f_PrnDgv Is Nothing OrElse f_PrnDgv.IsDisposed = True Then Exit Sub
        f_PrnDgv.ShowDialog()
        f_PrnDgv.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub


    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click

        ' Supplier name is the category column and five amount columns are the series. The row
        ' count minus one leaves out the trailing totals row.
        Chart_Disp(DGV, LBmain.Text, "供应商名称", {"采购数量", "采购码洋", "采购实洋", "付款金额", "去零金额"}, DGV.Rows.Count - 1, False)
    End Sub
    ''' <summary>
    '''  报表查询
    ''' </summary>
    ''' <remarks></remarks>
    Sub Find_sp()
        DGV.DataSource = Nothing
        ' These go to the grid helper as T_Sumcol_Text and T_Sumcol_hjcols before OC_DT_Add_SumRow
        ' builds the totals row.
        Dim Sumcol_Text As String = "供应商编号"
        Dim Sumcol_hjcols() As String = {"采购码洋", "采购实洋", "采购数量", "付款金额", "去零金额", "销售数量", "销售码洋", "销售实洋", "库存数量"}
        Dim Rksql As String = ""
        Dim Rd_ As System.Data.OleDb.OleDbDataReader = Nothing
        Dim GYS_CLass As New Class_GYS
        Dim _Bkid, Gysbh, fksql, jhsql, SumSql, Selsql, Xssql, Kcsql As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            jhsql = "select [供应商编号],sum(合计码洋) as [采购码洋],sum(合计实洋) as [采购实洋],sum(统计用合计数量) as [采购数量]  "
            jhsql &= " from  进货总表 "
            jhsql = jhsql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            jhsql = jhsql & " and [作废]='" & YwDj_Zt.YXDJ & "'"
            ' The optional single-supplier filter doubles any single quotes before putting the
            ' code into the SQL.
            If Uc_Gys1.GetBh <> "" Then jhsql = jhsql & " and 供应商编号 ='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            jhsql &= " group by 供应商编号 "

            ' The unit id is aliased to 供应商编号 so the outer join can match it. Unlike purchases,
            ' payments are kept unless they carry the voided state ZFDJ.
            fksql = "select [单位类型_单位编号] as [供应商编号],sum(付款金额) as [付款金额],sum(去零金额) as [去零金额] "
            fksql &= " from  付款单 "
            fksql = fksql & " where [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            fksql &= " and [单位类型]='供应商'"
            fksql = fksql & " and 作废 <> '" & YwDj_Zt.ZFDJ & "'"
            If Uc_Gys1.GetBh <> "" Then fksql = fksql & " and 单位类型_单位编号 ='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            fksql &= " group by 单位类型_单位编号 "

            ' Starting from the supplier table with a left join keeps suppliers that have no
            ' purchases; their purchase columns come back null.
            Selsql = "select gys.[供应商编号],gys.供应商 as 供应商名称,jh.采购码洋,jh.采购实洋,jh.采购数量 "
            Selsql = Selsql & " from 供应商信息 gys left join (" & jhsql & ") jh on gys.供应商编号=jh.供应商编号 "
            If Uc_Gys1.GetBh <> "" Then Selsql = Selsql & " where gys.[供应商编号]='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"

            SumSql = "select gys.供应商编号,gys.供应商名称,gys.采购码洋,gys.采购实洋,gys.采购数量,fk.付款金额,fk.去零金额 "
            SumSql = SumSql & " from (" & Selsql & ") gys left join (" & fksql & ") fk on gys.供应商编号=fk.供应商编号 "
            ' A supplier with neither purchases nor payments has nulls in all four tested columns,
            ' so no test is true and the row is dropped. 采购码洋 is not tested.
            If chkhidezero.Checked Then SumSql &= " where (采购实洋 <>0  or 采购数量 <>0 or 付款金额 <>0  or 去零金额 <>0) "

            CNmain.RunSql(SumSql, Rd_)
            Dt = New DataTable
            Dt.Load(Rd_)
            ' The four sales and stock columns are added after loading. They stay DBNull for any
            ' row whose query below returns no rows.
            Dt.Columns.Add("销售数量", GetType(Decimal))
            Dt.Columns.Add("销售码洋", GetType(Decimal))
            Dt.Columns.Add("销售实洋", GetType(Decimal))
            Dt.Columns.Add("库存数量", GetType(Decimal))
            For i As Integer = 0 To Dt.Rows.Count - 1
                Gysbh = Dt.Rows(i).Item("供应商编号").ToString
                ' The books belonging to a supplier are found through book进货折扣. This text is
                ' reused as an IN subquery for both the sales and stock queries.
                _Bkid = "select bkid from book进货折扣 where 供应商编号='" & Replace(Gysbh, "'", "''") & "'"
                Xssql = "select sum(库存动态表.数量) as 销售数量 ,sum(库存动态表.单价 * 库存动态表.数量) as 销售码洋,sum(库存动态表.金额) as 销售实洋  "
                Xssql = Xssql & " from  库存动态表  where bkid in (" & _Bkid & ")"
                Xssql = Xssql & " and [日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                ' Only stock movements of the two business types Pf_zsd and Lsd count as sales.
                Xssql = Xssql & " and 库存动态表.业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Lsd & "')"
                ' Rd_ is reused, so the previous reader must be closed first. On the first pass
                ' that is the reader consumed by Dt.Load.
                If Not IsNothing(Rd_) Then Rd_.Close()
                CNmain.RunSql(Xssql, Rd_)
                If Rd_.HasRows Then
                    Rd_.Read()
                    ' Stored sums are negated, so a summed quantity of -30 shows as 30.
                    Dt.Rows(i).Item("销售数量") = OC_DbFiledVal_Ret_DecimalVal(Rd_("销售数量")) * (-1)
                    Dt.Rows(i).Item("销售码洋") = OC_DbFiledVal_Ret_DecimalVal(Rd_("销售码洋")) * (-1)
                    Dt.Rows(i).Item("销售实洋") = OC_DbFiledVal_Ret_DecimalVal(Rd_("销售实洋")) * (-1)
                End If
                ' Stock is the current quantity in bookinfo and is not limited by the date range.
                Kcsql = "select sum(数量) as 库存数量 "
                Kcsql = Kcsql & " from  bookinfo  where bkid in (" & _Bkid & ")"

                If Not IsNothing(Rd_) Then Rd_.Close()
                CNmain.RunSql(Kcsql, Rd_)
                If Rd_.HasRows Then
                    Rd_.Read()
                    Dt.Rows(i).Item("库存数量") = OC_DbFiledVal_Ret_DecimalVal(Rd_("库存数量"))
                End If
            Next
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' The totals row is added to the DataTable before it is bound to the grid on the next
            ' line.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            ' The Finally block still runs after Exit Sub, so the reader is closed and the cursor
            ' restored on error too.
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally
            If Not IsNothing(Rd_) Then Rd_.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()

        End Try
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim f As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)
        ' The column-settings dialog opens at the mouse pointer.
        f.Left = System.Windows.Forms.Control.MousePosition.X
        f.Top = System.Windows.Forms.Control.MousePosition.Y
        f.ShowDialog()
        f.Dispose()
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub lookmx()
        Dim Gys_bh As String
        Dim Gys_Name As String

        ' With no selection, or with the totals row selected, an empty supplier code is passed to
        ' the detail form.
        If IsNothing(DGV.CurrentRow) OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            Gys_bh = ""
            Gys_Name = ""
        Else
            Gys_bh = DGV.CurrentRow.Cells("供应商编号").Value.ToString
            Gys_Name = DGV.CurrentRow.Cells("供应商名称").Value.ToString
        End If

        Dim f As New WindowsApplication1.frmreport_gysghmxb
        If f Is Nothing OrElse f.IsDisposed = True Then Exit Sub
        ' The detail form is shown first, then given the supplier and dates, and Find_sp runs so
        ' it opens with results already displayed.
        f.Show()
        f.Uc_Gys1.SetBh(Gys_bh)
        f.DTPrq1.Value = Me.DTPrq1.Value
        f.DTPrq2.Value = Me.DTPrq2.Value
        f.Find_sp()
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click
        lookmx()
    End Sub
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick

        lookmx()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        ' Only a right-button release opens the grid's context handling.
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        proc_dgv_mouse_right(sender, e, System.Windows.Forms.Control.MousePosition, "")
    End Sub

    Private Sub btnlook_xsmx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook_xsmx.Click
        ' Unlike lookmx, this action needs a real supplier row and refuses the totals row.
        If DGV.CurrentRow Is Nothing OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MessageBox.Show("请先选择表格中的行!") : Exit Sub
        End If
        Dim Gys_bh As String = DGV.CurrentRow.Cells("供应商编号").Value.ToString
        Dim f As New WindowsApplication1.frmreport_spxshzb
        f.Show()
        If f Is Nothing OrElse f.IsDisposed = True Then Exit Sub
        f.DTPrq1.Value = Me.DTPrq1.Value
        f.DTPrq2.Value = Me.DTPrq2.Value
        ' The flag is set before the supplier code is written into the target form's search
        ' control, and Find_sp runs last.
        f.Find_SP_Window_FLag_SetAndRet = True
        f.UC_find_windows_sp1.Uc_Gys1.SetBh(Gys_bh)
        f.Find_sp()

    End Sub


End Class
