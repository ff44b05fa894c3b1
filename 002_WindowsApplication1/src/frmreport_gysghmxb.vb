' Shows each supplier's purchase documents within a chosen date range in a grid, with optional
' subtotal rows and a sum row. The constructor runs a check and closes the form when it returns
' False. On load, the date pickers and supplier picker are filled. Find_sp builds a query over the
' purchase header joined to supplier info, filtered by date, an optional supplier and the
' valid-document status. It then passes the reader to the shared CLass_Dgv helper, which fills Dt
' and binds the result to DGV. Printing, column setup and opening a document all act on the grid
' that Find_sp fills.
Option Compare Text
'供应商供货明细表
Public Class frmreport_gysghmxb
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As New System.Text.StringBuilder
    Dim Dt As New DataTable
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' When the check returns False the form is closed and construction stops, so Load's setup
        ' never runs for it.
        If OC_Check_Ygqx("报表_供应商供货汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Uc_Gys1.Fill_Val(False, Me.DTPrq1)
    End Sub


    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnPrn.Click
        ' The print form gets the grid, a key built from form and grid names, the report title,
        ' and both date texts as a two-line header.
        Dim frm As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "供应商供货明细表", "起始时间:" & DTPrq1.Text & vbNewLine & "终止时间:" & DTPrq2.Text)
        ' The print form may dispose itself during construction, in which case nothing is shown.
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub BtnFind_Click_1(sender As Object, e As EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Public Sub Find_sp()
        ' The grid is cleared first, so a failed search leaves it empty rather than showing old
        ' results.
        DGV.DataSource = Nothing
        Dim SqlText As String
        Dim Sumcol_Text As String = "供应商编号"
        Dim Sumcol_hjcols As String() = {"采购码洋", "采购实洋", "采购数量", "已付款", "去零", "应付款"}
        Dim gsbh As String = ""
        Dim rd As OleDb.OleDbDataReader = Nothing
        Dim class_gys1 As New Class_GYS
        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            SqlText = "select 日期,jh.[供应商编号],gys.供应商 as 供应商名称,单据编号,业务类型,合计码洋 as [采购码洋],合计实洋 as [采购实洋],统计用合计数量 as [采购数量],jh.已付款,jh.去零,jh.应付款,退货,单据备注 "

            SqlText &= " from  进货总表 jh left join 供应商信息 gys on jh.供应商编号=gys.供应商编号"
            ' Both ends of the date range are inclusive because the filter uses BETWEEN.
            SqlText = SqlText & " where [日期] between ###" & Me.DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & Me.DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            If Uc_Gys1.GetBh <> "" Then
                ' Single quotes in the supplier number are doubled so the value stays inside the
                ' SQL string literal.
                SqlText = SqlText & " and jh.供应商编号 ='" & Replace(Uc_Gys1.GetBh, "'", "''") & "'"
            End If

            SqlText = SqlText & " and 作废='" & YwDj_Zt.YXDJ & "'"
            ' Ordering by supplier number and then date keeps each supplier's rows together and in
            ' date order.
            SqlText &= " order by jh.[供应商编号],jh.日期 "

            CNmain.RunSql(SqlText, rd)

            ' A fresh DataTable is handed to the helper on every search, together with the reader,
            ' grid, sum columns and layout flags. All of these must be set before
            ' OC_SQLreader_fill_DT is called.
            Dt = New DataTable
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_SQLreader = rd
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_SQLreader_fill_DT()
            If chksubtotal.Checked = True Then
                ' Subtotal rows are added only when the checkbox is ticked. The sum row is always
                ' added afterwards.
                CLass_Dgv.OC_DT_Add_xjRow(False, Nothing, Nothing, "", "")
            End If
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()


        Catch ex As Exception
            Prompt_Proc_Close()
            MsgBox("报表出错！" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Finally
            ' The reader is closed whether or not filling succeeded; it stays Nothing if RunSql
            ' did not assign it.
            If Not IsNothing(rd) Then rd.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub


    Private Sub BtnDgvSet_Click(sender As Object, e As EventArgs) Handles BtnDgvSet.Click
        Dim frm As frmDgvMenu
        frm = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        frm.Left = MousePosition.X
        frm.Top = MousePosition.Y
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub Btnclose_Click(sender As Object, e As EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub


    Private Sub Look_dj()
        Dim djbh As String = ""
        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' Selecting the grid's last row is rejected with the same message as having no selection.
        If DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        End If
        ' The document number from the selected row is opened as a purchase document.
        djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString
        Look_YWDJ(YwDj_Type.Jh_zsd, djbh, False, False)
    End Sub
    Private Sub btnlook_Click(sender As Object, e As EventArgs) Handles Btnlook.Click
        Look_dj()
    End Sub
    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Look_dj()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = MouseButtons.Right Then
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
