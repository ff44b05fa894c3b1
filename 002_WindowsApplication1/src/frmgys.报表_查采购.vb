' Adds purchase reporting to the supplier form: a query that lists stock-movement rows for the
' supplier in Txtbh within the DTPrq1–DTPrq2 date range, limited to two purchase business types,
' plus popup menus that open reports and purchase documents for that supplier. Txtbh is the shared
' input that every handler reads. Find_sp fills DGV. Printing, grid settings and the double-click
' handler then all work on what Find_sp put there. Text comparison mode makes string tests such as
' the empty-supplier checks case-insensitive.
Option Compare Text

Imports System.Data.OleDb

Imports WindowsApplication1.MyProg

Partial Public Class frmgys
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refuses to run without a supplier number. Otherwise it shows a new supplier-goods report
    ''' window, hands it the current supplier number and triggers its detail query, in that order.
    ''' </summary>
    Private Sub MnuReport_ghspqd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReport_ghspqd.Click

        If Txtbh.Text = "" Then
            MessageBox.Show("供应商编号为空，请先录入！")
            Return
        End If

        Dim frm As New frmreport_gyssp

        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub

        frm.Show()

        frm.Uc_Gys1.SetBh(Txtbh.Text)
        frm.Find_sp_mx()
    End Sub

    Private Sub BtnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReport.Click
        ' Pops the report menu up at the current mouse position instead of at the button.
        MnuReport.Show(MousePosition.X, MousePosition.Y)
    End Sub


#Region ""

    ''' <summary>
    ''' 采购进货
    ''' </summary>
    Private Sub 采购进货ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购进货ToolStripMenuItem.Click
        ' Each purchase-document menu item passes the current supplier number to a new document
        ' window of its kind. Unlike the report item, these handlers do not check for an empty
        ' number first.
        Mdl_单据打开_删除.Creat_New_Windows_Cg_jh(Txtbh.Text)
    End Sub

    Private Sub 采购退货ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退货ToolStripMenuItem.Click

        Mdl_单据打开_删除.Creat_New_Windows_Cg_th(Txtbh.Text)

    End Sub

    Private Sub 采购预付ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 预付ToolStripMenuItem.Click

        Mdl_单据打开_删除.Creat_New_Windows_Cgyf(Txtbh.Text)

    End Sub

    Private Sub 采购付款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 付款结算ToolStripMenuItem.Click

        Mdl_单据打开_删除.Creat_New_Windows_Cgfk(Txtbh.Text)

    End Sub


    Private Sub 差价调整ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 差价调整ToolStripMenuItem.Click

        Mdl_单据打开_删除.Creat_New_Windows_Cg_tk(Txtbh.Text)

    End Sub

    Private Sub BtnCg_Js_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCg_Js.Click
        MnuCg.Show(MousePosition.X, MousePosition.Y)
    End Sub

#End Region

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' Previews DGV with the title "商品采购明细表". The form.grid key passed here is the same key
        ' Find_sp gives as the table name.
        Dim Frm_Dgv As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "商品采购明细表", "")

        If Frm_Dgv Is Nothing OrElse Frm_Dgv.IsDisposed Then Exit Sub

        Frm_Dgv.ShowDialog()
        ' ShowDialog does not dispose the form, so it is released explicitly once the dialog
        ' closes.
        Frm_Dgv.Dispose()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click

        Find_sp()

    End Sub

    Sub Find_sp()

        If Txtbh.Text = "" Then
            MessageBox.Show("请先选择一个供应商！")
            Return
        End If
        ' Unbinding first means that if the query throws, the grid is left empty rather than
        ' showing the previous supplier's rows.
        DGV.DataSource = Nothing

        ' 条形码 is passed as the summary-row text column. 数量 and 金额 are the columns that get totals.
        Dim str_select_sumcols As String = "条形码"
        Dim Array_select_sumcols() As String = New String(1) {"数量", "金额"}
        Dim OLDR As OleDbDataReader = Nothing
        Dim DT As New DataTable
        Dim OC_Class_SQLRD_DT_DGV As New Class_SQLRD_DT_DGV
        Dim SQL As String = ""


        Me.Cursor = Cursors.WaitCursor
        Try
            Mdl_prompt.Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            SQL = "select mx.日期,mx.单位名称 as 供应商名称,mx.单据编号,mx.业务 as 业务类型,mx.bkid,[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[单位],mx.数量,mx.单价,mx.折扣,mx.金额,mx.仓库,mx.门店名称"
            SQL &= " from  库存动态表 as mx  left join bookinfo  on mx.bkid=bookinfo.bkid"

            ' BETWEEN includes both ends, so rows dated exactly on DTPrq1 or DTPrq2 are kept.
            SQL &= " where [日期] between ###" & DTPrq1.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(Mdl_全局变量.OC_format_DateTime) & "###"
            ' Single quotes are doubled for the SQL literal, so a number like A'B is sent as
            ' 'A''B'.
            SQL &= " and mx.单位编号 ='" & Txtbh.Text.Replace("'", "''") & "'"

            ' Only these two business types are listed, so double-click can only open documents of
            ' these types.
            SQL &= " and mx.业务 in ('" & YwDj_Type.Jh_zsd & "','" & YwDj_Type.jh_cjtzd & "')"


            SQL &= " order by mx.日期,mx.单据编号 "

            ' RunSql returns its reader through OLDR, and the Finally block closes it on both
            ' success and failure.
            Mdl_数据库相关.CNmain.RunSql(SQL.ToString, OLDR)

            DT = New DataTable

            OC_Class_SQLRD_DT_DGV.T_Dt = DT
            OC_Class_SQLRD_DT_DGV.T_SQLreader = OLDR
            OC_Class_SQLRD_DT_DGV.T_Dgv = Me.DGV
            OC_Class_SQLRD_DT_DGV.T_Sumcol_Text = str_select_sumcols
            OC_Class_SQLRD_DT_DGV.T_Sumcol_hjcols = Array_select_sumcols
            OC_Class_SQLRD_DT_DGV.T_Add_NO = True
            OC_Class_SQLRD_DT_DGV.T_RowHeadersVisible = False

            OC_Class_SQLRD_DT_DGV.T_table_Name = Me.Name & "." & Me.DGV.Name


            ' Order matters: the reader is loaded into DT, then the sum row is appended, then DT
            ' is bound to DGV, so the totals appear as the last grid row.
            OC_Class_SQLRD_DT_DGV.OC_SQLreader_fill_DT()
            OC_Class_SQLRD_DT_DGV.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            OC_Class_SQLRD_DT_DGV.OC_Dt_To_Dgv()
        Catch ex As Exception
            ' The progress prompt is closed before the error box so it does not stay over it.
            ' Finally closes it again on every path.
            Mdl_prompt.Prompt_Proc_Close()
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(OLDR) Then OLDR.Close()

            Me.Cursor = Cursors.Default
            Mdl_prompt.Prompt_Proc_Close()

        End Try

    End Sub

    Private Sub 表格设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表格设置ToolStripMenuItem.Click
        ' Opens the grid-settings dialog for DGV at the mouse position and disposes it after it
        ' closes.
        Dim frm_DgvMenu As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        frm_DgvMenu.Left = MousePosition.X
        frm_DgvMenu.Top = MousePosition.Y
        frm_DgvMenu.ShowDialog()
        frm_DgvMenu.Dispose()
    End Sub

    Private Sub btnselectfhfs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectfhfs.Click
        Dim s As String = Mdl_公共子程序.Select_info("发货方式")
        ' An empty selection leaves the combo text unchanged.
        If s <> "" Then
            cmbfhfs.Text = s
        End If
    End Sub

    Private Sub btnselectjyfw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectjyfw.Click
        Dim s As String = Mdl_公共子程序.Select_info("经营范围")
        If s <> "" Then
            cmbjyfw.Text = s
        End If
    End Sub

    Private Sub btnselectxydj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselectxydj.Click
        Dim s As String = Mdl_公共子程序.Select_info("信用等级")
        If s <> "" Then
            cmbxydj.Text = s
        End If
    End Sub

    Private Sub DGV_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseDoubleClick

        Dim danjuhao As String = ""
        Dim ywdjtype As String = ""

        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If

        ' These column names are the aliases from Find_sp's SELECT, so renaming either alias there
        ' breaks this lookup.
        danjuhao = DGV.CurrentRow.Cells("单据编号").Value.ToString
        ywdjtype = DGV.CurrentRow.Cells("业务类型").Value.ToString

        Mdl_单据打开_删除.Look_YWDJ(ywdjtype, danjuhao, False, False)

    End Sub
End Class
