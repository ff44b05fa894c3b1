Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
''' <summary>
''' Stock-alert report: Find_sp builds one SQL query, runs it through Get_CNmain_Dt, adds a shortage
''' column, and hands the table to the CLass_Dgv field, which adds a total row and fills DGV. That
''' field keeps the last result, so header clicks sort it, and the print and grid-settings dialogs
''' read DGV as it was filled. A double-click or the look button opens the selected product by its
''' bkid.
''' </summary>
Public Class frmreport_kcbj
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable()
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        ' Without the 报表_库存报警 right the form closes and the constructor stops here.
        If Not OC_Check_Ygqx("报表_库存报警") Then Me.Close() : Exit Sub
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    ''' <summary>
    ''' Lists the products with 库存提醒 set whose stock is below 库存下限, the same products the
    ''' start prompt counts. With chkjhyd checked the quantities on pending purchase documents count
    ''' as stock too.
    ''' </summary>
    Public Sub Find_sp()
        ' The grid is detached first, so after a failed query it stays empty rather than showing
        ' old rows.
        Me.DGV.DataSource = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Strsql As String = "select bookinfo.bkid,条形码,品名,类别,单位,单价,出版社,数量 as 库存数量,库存下限"
            ' Yd is spliced into the where clause below; it stays the literal 0 unless pending
            ' purchases are counted.
            Dim Yd As String = "0"
            If chkjhyd.Checked Then
                ' Null pending quantities (no pending lines) count as 0, in each database's form.
                Yd = IIf(LOC_Str_DbType = "access", "iif(ISNULL(jhyd.预订数量),0,jhyd.预订数量)", "ISNULL(jhyd.预订数量,0)")
                Strsql &= "," & Yd & " as 待审核进货数"
                Strsql &= " from bookinfo left join (select bkid,sum(数量) as 预订数量 from 进货待审核单明细表 group by bkid) jhyd on bookinfo.bkid=jhyd.bkid"
            Else
                Strsql &= " from bookinfo"
            End If
            ' Example: 库存下限 10, 数量 3 and pending 4 give 10-3-4=3, which is above 0, so the row is
            ' listed; with pending 7 the result is -4 and the row is left out.
            Strsql &= " where bookinfo.库存下限-bookinfo.数量-" & Yd & ">0 and bookinfo.库存提醒 = true order by 品名"
            Dt = Get_CNmain_Dt(Strsql)
            Dt.Columns.Add("缺货数量", GetType(Decimal))
            For Each dr As DataRow In Dt.Rows
                ' The If operator skips reading 待审核进货数 when the box is unchecked, since that
                ' column is absent then; the example above yields 缺货数量 3.
                dr("缺货数量") = OC_DbFiledVal_Ret_DecimalVal(dr("库存下限")) - OC_DbFiledVal_Ret_DecimalVal(dr("库存数量")) - If(chkjhyd.Checked, OC_DbFiledVal_Ret_DecimalVal(dr("待审核进货数")), 0D)
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = "品名"
            CLass_Dgv.T_Sumcol_hjcols = New String() {"库存数量", "缺货数量"}
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & Me.DGV.Name
            ' The properties must be set before the total row is added and the table is bound.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
        Catch ex As Exception
            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim prn As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "库存报警", "")
        If prn Is Nothing OrElse prn.IsDisposed Then Exit Sub
        prn.ShowDialog()
        prn.Dispose()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim fmenu As New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        fmenu.Left = MousePosition.X
        fmenu.Top = MousePosition.Y
        fmenu.ShowDialog()
        fmenu.Dispose()
    End Sub

    Private Sub btnlooksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlooksp.Click, DGV.DoubleClick
        ' The last grid row is treated as the total row and refused, since it has no product to
        ' open.
        If Me.DGV.CurrentRow Is Nothing OrElse Me.DGV.CurrentRow.Index = Me.DGV.Rows.Count - 1 Then MsgBox("请先在表格中选中商品！", MsgBoxStyle.Information) : Exit Sub
        Dim Class_SP As New Class_SP
        Call Class_SP.OPEN_window_SP_Look(OC_DbFiledVal_Ret_LongVal(Me.DGV.CurrentRow.Cells("bkid").Value))
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button() = MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
End Class
