' Shows a retail activity statistics report for a date range, with optional store, activity name
' and activity type filters that are filled on load. Find_sp builds an OleDb query that joins
' retail detail rows to their headers by document number and totals them per activity name and
' type. It loads the result into Dt, adds a 序号 column and a 毛利率 column, and hands Dt to CLass_Dgv,
' which appends a sum row and binds it to DGV. Check_Qx then hides the cost and profit columns by
' permission. The chart and detail lookups read DGV and treat its last row as the sum row.
Option Compare Text
Imports System.Data.OleDb

Public Class frmreport_lshdtj
    Private CLass_Dgv As New Class_SQLRD_DT_DGV
    Private Dt As New DataTable
    Sub New()
        InitializeComponent()
        SetIcon(Me)
        ' If the permission check returns False, Close is called from the constructor.
        If OC_Check_Ygqx("报表_零售活动统计表", True, "") = False Then Me.Close()
    End Sub
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Fill_All_HDname(cmbhdname)
        Fill_All_HDtype(cmbhdtype)
        Fill_StoreName(cmbStoreName, True, True, True)
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        Dim frmprndgv As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "零售活动统计表", "")
        If frmprndgv Is Nothing OrElse frmprndgv.IsDisposed Then Exit Sub
        frmprndgv.ShowDialog()
        frmprndgv.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub

    Private Sub btnchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchart.Click
        ' The count passed is one less than the row count, which matches the sum row that Find_sp
        ' places last.
        Chart_Disp(DGV, LBmain.Text, "活动名称", New String() {"数量", "销售码洋", "销售实洋", "销售成本", "销售毛利"}, DGV.Rows.Count - 1, False)
    End Sub

    Sub Find_sp()
        Dim Hjcols As String() = {"数量", "销售码洋", "销售实洋", "销售成本", "销售毛利"}
        Dim Sumcol_Text As String = "活动名称"
        Dim sql As String = ""
        Dim dr As OleDbDataReader = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            sql = "select mx.活动名称,mx.活动类型, sum(数量) as 数量,sum(金额) as 销售实洋,sum(码洋) as 销售码洋,sum(成本金额) as 销售成本,sum(毛利金额) as 销售毛利  "
            sql = sql & " from 零售明细表 mx  left join 零售总表 zb on mx.单据编号=zb.单据编号" & _
                    " where zb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"
            ' Option Compare Text makes these comparisons case-insensitive. The 所有门店 entry, like
            ' an empty box, adds no store filter.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                ' Single quotes are doubled so a name containing an apostrophe stays inside the
                ' SQL literal.
                sql = sql & " and zb.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            If cmbhdname.Text <> "" Then
                sql = sql & " and mx.活动名称 ='" & Replace(cmbhdname.Text, "'", "''") & "'"
            End If
            If cmbhdtype.Text <> "" Then
                sql = sql & " and mx.活动类型 ='" & Replace(cmbhdtype.Text, "'", "''") & "'"
            End If
            ' Rows with an empty activity name are dropped, so only sales tied to an activity are
            ' counted.
            sql = sql & " and mx.活动名称 <>''"
            ' Rows are sorted by type and then by name, and the 序号 values assigned below follow
            ' this order.
            sql = sql & " group by mx.活动名称,mx.活动类型 order by mx.活动类型,mx.活动名称 "
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(sql, dr)
            Dt = New DataTable
            ' Load reads the reader to the end. The reader itself is closed in Finally, on both
            ' success and failure.
            Dt.Load(dr)
            ' SetOrdinal(0) moves the new numbering column to the front.
            Dt.Columns.Add("序号", GetType(Integer)).SetOrdinal(0) '创建一列,列名为“序号”，并排在第一列  
            Dt.Columns.Add("毛利率", GetType(Decimal)) '创建一列,列名为“毛利率”
            Dim clasSP = New Class_SP
            Dim days As Integer = DateDiff(DateInterval.Day, DTPrq1.Value, DTPrq2.Value) + 1
            For i = 0 To Dt.Rows.Count - 1
                Dt.Rows(i).Item("序号") = i + 1
                ' Each row's rate comes from that row's own 销售实洋 and 销售毛利.
                Dt.Rows(i).Item("毛利率") = Cmp_Mll(Dt.Rows(i).Item("销售实洋"), Dt.Rows(i).Item("销售毛利"))
            Next
            '传到DGV中
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = Hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The sum row's rate is recomputed from its totals, because adding up the per-row
            ' rates would not give the overall rate.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售实洋").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)
            ' Permission hiding is applied after binding, once the grid's columns exist.
            Check_Qx()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(dr) Then dr.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        Dim cbm_Cols() As String = {"销售成本", "销售毛利"} '在模板中需要权限控制的列
        Dim Qx_cols() As String = {}  '指定权限字符串的列
        Set_DGV_YgQx(DGV, cbm_Cols, Qx_cols)
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim FRM As frmDgvMenu = New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name(), Nothing, Nothing)
        FRM.Left = MousePosition.X
        FRM.Top = MousePosition.Y
        FRM.ShowDialog()
        FRM.Dispose()
        ' Permission hiding is reapplied after the grid settings dialog closes.
        Check_Qx()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        ' The form name and grid name together form the key passed to the print and grid-settings
        ' forms.
        Get_Tab_Dgv_Name = Me.Name & "." & DGV.Name
    End Function

    Private Sub lookmx()
        Dim hdname As String = ""
        ' hdname stays empty when no row is current or when the current row is the sum row.
        If Not IsNothing(DGV.CurrentRow) AndAlso DGV.CurrentRow.Index <> DGV.Rows.Count - 1 Then
            hdname = DGV.CurrentRow.Cells("活动名称").Value.ToString
        End If
        Look_DJ_FindLsjr("", "", DTPrq1.Value, DTPrq2.Value, "", hdname, cmbStoreName.Text)
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookmx.Click
        lookmx()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        lookmx()
    End Sub

    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only a right-click triggers the context handling.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
