' Builds a customer sales detail report over a date range, optionally merged with retail
' documents, shown in DGV with a totals row and a per-row gross margin rate. On load the date
' pickers and the customer, employee-number and store filters are filled; Find_sp turns those
' filters into one SQL string, loads the result into Dt, numbers each row and computes its margin,
' then hands Dt to CLass_Dgv, which appends the totals row and binds it to DGV. Printing, opening
' a document and column settings all read the bound DGV and treat its last row as the totals row,
' so they assume Find_sp has already run.
Option Compare Text
Imports System.Data.OleDb
Public Class frmreport_khxsmxb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Public Sub New()
        InitializeComponent()
        Call MyProg.SetIcon(Me)
        ' The form closes straight from the constructor when the employee lacks the permission for
        ' this report.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_客户销售汇总表\明细表", True, "") Then
            Me.Close()
        Else

        End If
    End Sub
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = MyProg.Get_ReportFind_Start_Date
        DTPrq2.Value = MyProg.Get_ReportFind_End_Date
        Uc_kh1.Fill_Val(False, DTPrq1)
        Call Fill_Yggh(cmbgh)
        Call Fill_StoreName(cmbStoreName, True, True, True)
        Call Fill_StoreName(cmbkhstorename, True, False, True)
    End Sub
    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The printout gets the report title and a two-line header with the start and end dates as
        ' displayed in the pickers.
        Dim Frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "客户销售明细表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If Frm Is Nothing OrElse Frm.IsDisposed Then Exit Sub
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Private Sub BtnFind_Click_1(sender As Object, e As EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    Public Sub Find_sp()
        ' When this check fails the query is skipped and the grid keeps whatever it showed before.
        If Not OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then Exit Sub
        ' Unbinding first lets the grid drop the old table before Dt is replaced.
        DGV.DataSource = Nothing

        ' Col_Group is passed as the sum row's text column and every name in Col_SUM is passed as
        ' a column to total; each must match an alias in the SELECTs below.
        Dim Col_Group As String = "业务类型"
        Dim Col_SUM() As String = {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利", "已收款", "去零", "应收款", "合计提成金额"}

        Dim dr As OleDbDataReader = Nothing
        Dim StrSql As String = ""
        Cursor = Cursors.WaitCursor
        Try
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            Dim str_ywdj As String = "select  业务类型,dj.日期, kh.客户,dj.单据编号,dj.仓库,dj.工号,dj.统计用合计数量 as 销售数量, dj.合计码洋 as 销售码洋,dj.合计实洋 as 销售实洋,dj.已收款,dj.去零,dj.应收款,dj.合计成本金额 as 销售成本,dj.合计毛利金额 as 销售毛利,合计提成金额"
            str_ywdj &= " from  批发总表 as dj  left join 客户信息 as kh  on dj.客户编号=kh.客户编号"
            str_ywdj &= " where dj.日期 between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' A chosen customer takes priority, so the customer-store combo is ignored whenever
            ' Uc_kh1 has a code; single quotes are doubled to keep each string literal intact.
            If Uc_kh1.GetBh <> "" Then
                str_ywdj &= " and dj.客户编号 ='" & Replace(Uc_kh1.GetBh, "'", "''") & "'"
            Else
                If cmbkhstorename.Text <> "" And cmbkhstorename.Text <> "所有门店" Then
                    str_ywdj &= " and dj.客户编号 in (select 客户编号 from 客户信息 where 门店名称='" & Replace(cmbkhstorename.Text, "'", "''") & "')"
                End If
            End If

            ' "所有门店" means no filter. This combo filters on the document's own store, while
            ' cmbkhstorename filters on the customer's store.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                str_ywdj &= " and dj.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If cmbgh.Text <> "" Then
                str_ywdj &= " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
            End If
            ' Only documents whose void flag equals YwDj_Zt.YXDJ are kept.
            str_ywdj &= " and dj.作废='" & YwDj_Zt.YXDJ & "'"

            Dim strSQL_LS As String = ""
            If chkdisp_ls.Checked Then
                ' This SELECT must return the same 15 columns in the same order as the wholesale
                ' one for UNION ALL to line up. Retail rows take YwDj_Type.Lsd as their type, a
                ' fixed "零售" customer and zero payment columns, and the customer filters are not
                ' applied to them.
                Dim str_ywdj_t As String = "select '" & YwDj_Type.Lsd & "' as 业务类型,日期, '零售' as 客户,单据编号,仓库,工号,合计数量 as 销售数量,合计码洋 as 销售码洋,合计金额 as 销售实洋,0 as 已收款, 0 as 去零, 0 as 应收款,合计成本金额 as 销售成本,合计毛利金额 as 销售毛利,合计提成金额"
                str_ywdj_t &= " from  零售总表 "
                str_ywdj_t &= " where 日期 between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
                If (cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店") Then
                    str_ywdj_t &= " and 门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                If cmbgh.Text <> "" Then
                    str_ywdj_t &= " and 工号='" & Replace(cmbgh.Text, "'", "''") & "'"
                End If

                strSQL_LS = str_ywdj & " union all " & str_ywdj_t
            Else
                strSQL_LS = str_ywdj
            End If

            ' The ORDER BY follows the whole union, so retail rows are sorted among customers by
            ' name and then date.
            StrSql = strSQL_LS & " order by 客户,日期 "
            Call CNmain.RunSql(StrSql, dr)

            Dt = New DataTable
            Dt.Load(dr)
            ' 序号 is moved to the first column; 毛利率 is added at the end and filled in the loop.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0)
            Dt.Columns.Add("毛利率", GetType(Decimal))

            Dim Days As Integer = CInt(DateDiff(DateInterval.Day, DTPrq1.Value, DTPrq2.Value) + 1)
            For I As Integer = 0 To Dt.Rows.Count - 1
                Dt.Rows(I)("序号") = I + 1
                ' An empty 销售实洋 or 销售毛利 makes CDec throw, and the Catch then reports the error.
                Dt.Rows(I)("毛利率") = Cmp_Mll(CDec(Dt.Rows(I)("销售实洋")), CDec(Dt.Rows(I)("销售毛利")))
            Next
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Col_Group
            CLass_Dgv.T_Sumcol_hjcols = Col_SUM
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' 毛利率 is not in Col_SUM, so the totals row gets its rate from the summed amounts
            ' rather than from the row rates. For rows of 100/20 and 300/30, Cmp_Mll receives 400
            ' and 50.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售实洋").Value), CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value))
            Call Check_Qx()
        Catch ex As Exception
            Call Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed whether or not loading failed.
            If Not IsNothing(dr) Then dr.Close()
            Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try


    End Sub
    Private Sub Check_Qx()
        Call MyProg.Set_DGV_YgQx(Me.DGV, New String() {"销售成本", "销售毛利", "毛利率"}, New String() {})
    End Sub
    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub Look_dj()
        Dim Ywdjbh As String = ""
        Dim Ywlx As String = ""
        If IsNothing(DGV.CurrentRow) Then MsgBox("请先在表格中选择一行！") : Exit Sub
        ' The last grid row is the totals row, so it is rejected the same way as having no
        ' selection.
        If DGV.CurrentRow.Index = (DGV.Rows.Count - 1) Then MsgBox("请先在表格中选择一行！") : Exit Sub

        Ywdjbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        Ywlx = DGV.CurrentRow.Cells("业务类型").Value.ToString
        ' The row's type and document number choose which document is opened, so retail rows open
        ' through the YwDj_Type.Lsd type.
        Call Mdl_单据打开_删除.Look_YWDJ(Ywlx, Ywdjbh, False, False)
    End Sub
    Private Sub btnlookdj_Click(sender As Object, e As EventArgs) Handles Btnlookdj.Click
        Call Look_dj()
    End Sub
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Call Look_dj()
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub
    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim Frm As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        Frm.Left = MousePosition.X
        Frm.Top = MousePosition.Y
        Frm.ShowDialog()
        Frm.Dispose()
        ' The cost and margin restrictions are applied again after the settings dialog closes.
        Call Check_Qx()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        Return Me.Name & "." & DGV.Name
    End Function
    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call MyProg.proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
