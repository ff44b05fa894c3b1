' Builds a per-product sales and commission summary for a date range from 库存动态表, filtered by
' business type, customer, salesperson, store and optional product conditions, and shows it in a
' grid ending in a total row. The load handler fills the filter controls, and Find_sp builds the
' SQL, loads the rows into a DataTable, adds derived columns and hands the table to CLass_Dgv for
' display. The product filter's visibility lives in Find_SP_Window_FLag and is changed through
' Find_SP_Window_FLag_SetAndRet, so the layout follows every change. lookmx opens the detail form
' with these filters copied and runs its query.
Option Compare Text
Imports System.Data.OleDb
Public Class frmreport_ywyhzb
    ''' <summary>
    ''' Find_sp configures this helper, and the column header click handler forwards to the same
    ''' instance.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    ''' <summary>
    ''' Find_sp assigns DT, which is this same field because VB names ignore case, and gives it a
    ''' fresh table on each search.
    ''' </summary>
    Dim Dt As New DataTable
    Dim Find_SP_Window_FLag As Boolean = False
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' When the permission check returns False, the form is closed and the rest of the
        ' constructor is skipped.
        If OC_Check_Ygqx("报表_业务员业绩汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Applying the stored flag through the property on Shown sets the button text and panel
        ' height for the starting hidden state.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub

    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal Value As Boolean)
            Find_SP_Window_FLag = Value
            ' The setter re-runs the layout on every assignment, even when the value is unchanged.
            Call Find_SP_Windows_Disp()
        End Set
    End Property

    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' While the filters are shown, Pan_find keeps its height matched to the bottom of the product filter control.
        If Find_SP_Window_FLag = True Then Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    ''' <summary>
    ''' When hidden, Pan_find shrinks to pandj's height; when shown, it reaches the bottom of the
    ''' product filter control.
    ''' </summary>
    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            Pan_find.Height = pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub
    Private Sub my_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1) '查询条件中的商品筛选控件模块初始化

        Call Fill_Yggh(cmbywy)
        Call Fill_StoreName(cmbStoreName, True, True, True)
        Call Uc_kh1.Fill_Val(False, cmbkhlb)
        Call Fill_Khlb(cmbkhlb)

        ' If this check for "kh" is False, wholesale is unchecked and hidden with the customer
        ' panel, so searches can only use retail.
        If QEM_NORLEREL_msf_no_dispdata("kh") = False Then
            Me.chkpf.Checked = False
            Me.chkpf.Visible = False
            Me.Pankh.Visible = False
        End If
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim F As New frmprndgv(DGV, Me.Name & "." & DGV.Name, "业务员业绩汇总表", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)

        If F Is Nothing OrElse F.IsDisposed = True Then Exit Sub
        Call F.ShowDialog()
        Call F.Dispose()
    End Sub
    Private Sub BtnFind_Click_1(sender As Object, e As EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub

    Private Sub btnchart_Click(sender As Object, e As EventArgs) Handles btnchart.Click
        ' Row count minus one is passed, the last grid row being the total row that Find_sp adds.
        Call Chart_Disp(DGV, LBmain.Text, "品名", New String() {"销售数量", "销售码洋", "销售实洋", "提成金额", "销售毛利"}, DGV.Rows.Count - 1, False)
    End Sub
    Public Sub Find_sp()
        ' The grid is unbound first, so an early exit or an error leaves it empty rather than
        ' showing stale rows.
        DGV.DataSource = Nothing

        Dim sumcol_hjcols() As String = {"销售数量", "销售码洋", "销售实洋", "提成金额", "销售毛利"}
        Dim sumcol_Text As String = "品名"      '统计在此列显示“合计”
        Dim DR As OleDb.OleDbDataReader = Nothing
        Dim SQL As String
        Dim SQL_SP As String = ""
        Dim sqltmp As String

        Me.Cursor = Cursors.WaitCursor
        Try
            Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            ' Sales movements are summed with their sign flipped, so a sale stored as quantity -3
            ' at unit price 20 yields 销售数量 3 and 销售码洋 60; 提成金额 is summed unflipped.
            SQL = "select dtb.bkid,sum(dtb.数量*-1) as 销售数量,sum(dtb.单价*dtb.数量*-1) as 销售码洋,sum(dtb.金额*-1) as 销售实洋,sum(dtb.提成金额) as 提成金额 ,sum(dtb.成本金额*-1) as 销售成本 "
            SQL = SQL & " from  库存动态表 as dtb left join bookinfo on dtb.bkid=bookinfo.bkid  "
            SQL = SQL & " where  dtb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) _
                & "###"

            ' The branches are exclusive: a chosen customer wins over a customer category, and
            ' either one limits the query to the two wholesale types even when retail is checked.
            ' With neither box checked, Exit Sub still runs Finally, which restores the cursor and
            ' closes the prompt.
            If chkls.Checked = False And chkpf.Checked = False Then
                MessageBox.Show("请先选择至少一种统计的业务类型!")
                Exit Sub
            ElseIf Uc_kh1.GetBh <> "" And chkpf.Checked = True Then
                SQL = SQL & " and 单位编号='" & Sql_Text(Uc_kh1.GetBh()) & "'"
                SQL = SQL & " and 业务 in (" & "'" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
            ElseIf cmbkhlb.Text <> "" And chkpf.Checked = True Then
                sqltmp = "select 客户编号 as 单位编号 from 客户信息 where 类别='" & Sql_Text(cmbkhlb.Text) & "'"
                SQL = SQL & " and 单位编号 in (" & sqltmp & ")"
                SQL = SQL & " and 业务 in (" & "'" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
            ElseIf chkls.Checked = True And chkpf.Checked = True Then
                SQL = SQL & " and 业务 in (" & "'" & YwDj_Type.Lsd & "','" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
            ElseIf chkls.Checked = True Then
                SQL = SQL & " and 业务 in (" & "'" & YwDj_Type.Lsd & "'" & ")"
            ElseIf chkpf.Checked = True Then
                SQL = SQL & " and 业务 in (" & "'" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Pf_cjtzd & "')"
            End If

            ' Unless zero-commission rows are included, only movements with nonzero commission are
            ' summed.
            If chkInFdlZero.Checked = False Then
                SQL = SQL & " and dtb.提成金额 <> 0 "
            End If

            If cmbywy.Text <> "" Then
                SQL = SQL & " and dtb.业务员='" & Sql_Text(cmbywy.Text) & "'"
            End If

            ' The "所有门店" entry means no store filter.
            If cmbStoreName.Text <> "" AndAlso cmbStoreName.Text <> "所有门店" Then
                SQL = SQL & " and dtb.门店名称='" & Sql_Text(cmbStoreName.Text) & "'"
            End If

            ' Product conditions apply only while the filter panel is shown; conditions typed into
            ' a hidden panel are ignored.
            If Find_SP_Window_FLag = True Then
                SQL_SP = UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, "")
            End If
            If SQL_SP <> "" Then
                SQL = SQL & "  and " & SQL_SP
            End If

            ' Grouping by bkid gives one row per product in the inner query.
            SQL = SQL & " group by dtb.bkid"

            ' The outer query joins the aggregates back to bookinfo for descriptive columns; the
            ' unqualified 销售成本 comes from mx.
            sqltmp = "select [bookinfo].[bkid],[bookinfo].[条形码],[bookinfo].[品名],[bookinfo].[类别],[bookinfo].[其它属性2] as 供应商,[bookinfo].[单位],[bookinfo].[单价],mx.销售数量,mx.销售码洋,mx.销售实洋,mx.提成金额,销售成本 ,[出版社],版次,著作,译者,开本,装帧,读者对象,页数,其它属性1 as 微商城分类  "
            sqltmp = sqltmp & " from  (" & SQL & ") mx left join bookinfo" _
                        & "  on mx.bkid=bookinfo.bkid"

            Call CNmain.RunSql(sqltmp, DR)

            DT = New DataTable
            DT.Load(DR)
            ' 序号 is moved to ordinal 0 so it becomes the first column.
            DT.Columns.Add("序号", Type.GetType("System.Int32")).SetOrdinal(0)
            DT.Columns.Add("提成率", Type.GetType("System.Decimal"))
            DT.Columns.Add("销售毛利", Type.GetType("System.Decimal"))
            DT.Columns.Add("毛利率", Type.GetType("System.Decimal"))
            For n = 0 To DT.Rows.Count - 1
                DT.Rows(n)("序号") = n + 1
                ' Both ratios come from Cmp_Mll with 销售实洋 as base; for 销售实洋 100 and 销售成本 70, 销售毛利
                ' is 30, and 毛利率 uses 100 and 30.
                DT.Rows(n)("提成率") = Cmp_Mll(DT.Rows(n)("销售实洋"), DT.Rows(n)("提成金额"))
                DT.Rows(n)("销售毛利") = DT.Rows(n)("销售实洋") - DT.Rows(n)("销售成本")
                DT.Rows(n)("毛利率") = Cmp_Mll(DT.Rows(n)("销售实洋"), DT.Rows(n)("销售毛利"))
            Next

            CLass_Dgv.T_Dt = DT
            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = False
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            ' The total row is appended before binding, summing the sumcol_hjcols columns and
            ' putting the total label in 品名.
            Call CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            Call CLass_Dgv.OC_Dt_To_Dgv()

            ' A sum of per-row ratios means nothing, so the total row's 毛利率 is recomputed from the
            ' summed amounts; rows of 100/30 and 200/20 give 300/50.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(DGV.Rows(DGV.Rows.Count - 1).Cells("销售实洋").Value, DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value)

            ' Runs after binding because it acts on the grid's columns, passing the cost and
            ' margin columns to Set_DGV_YgQx.
            Call Check_Qx()
        Catch ex As Exception
            ' The prompt is closed before the message box so it does not sit over it; Finally
            ' closes it again.
            Call Prompt_Proc_Close()

            MsgBox("报表出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Finally
            ' The reader is closed here so success, error and the early exit all release it.
            If IsNothing(DR) = False Then DR.Close()

            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal; Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Function Sql_Text(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("'", "''")
    End Function
    Private Sub Check_Qx()
        Dim qx_col() As String = {"销售成本", "销售毛利", "毛利率"}
        Dim qx_DT_col() As String = {}

        Call Set_DGV_YgQx(DGV, qx_col, qx_DT_col)
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim f As New frmDgvMenu(Me, DGV, "", Nothing, Nothing)

        f.Left = MousePosition.X
        f.Top = MousePosition.Y
        Call f.ShowDialog()
        Call f.Dispose()

        ' Column permissions are applied again once the settings dialog closes.
        Call Check_Qx()
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub lookmx()
        Dim bkid As Long
        ' No current row or the last row, which is the total row, gives bkid 0, so the detail
        ' opens with only the copied filters.
        If IsNothing(DGV.CurrentRow) = True OrElse DGV.CurrentRow.Index = DGV.Rows.Count - 1 Then
            bkid = 0
        Else
            bkid = DGV.CurrentRow.Cells("bkid").Value
        End If

        Dim f As New frmreport_ywymxb

        If f Is Nothing OrElse f.IsDisposed = True Then Exit Sub
        f.Show()

        Call Copy_UC_find_windows_sp(UC_find_windows_sp1, f.UC_find_windows_sp1) '复制查询条件中的商品窗体
        ' Copying the flag through the property makes the detail form lay out its own filter
        ' panel.
        f.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag_SetAndRet
        ' A product row narrows the detail to that product's barcode, matched exactly; the total
        ' row keeps only the copied filters.
        If bkid <> 0 Then
            f.UC_find_windows_sp1.Txttxm.Text = DGV.CurrentRow.Cells("条形码").Value.ToString
            f.UC_find_windows_sp1.chkFind_SPbh_mhcz.Checked = False
            f.Find_SP_Window_FLag_SetAndRet = True
        End If
        ' Every other filter is copied before f.Find_sp so the detail runs with the same
        ' conditions.
        f.chkInFdlZero.Checked = chkInFdlZero.Checked
        f.DTPrq1.Value = DTPrq1.Value
        f.DTPrq2.Value = DTPrq2.Value
        f.cmbywy.Text = cmbywy.Text
        f.chkls.Checked = chkls.Checked
        f.chkpf.Checked = chkpf.Checked
        f.Uc_kh1.SetBh(Uc_kh1.GetBh)
        f.cmbkhlb.Text = cmbkhlb.Text
        f.cmbStoreName.Text = cmbStoreName.Text
        Call f.Find_sp()
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnlookmx.Click
        Call lookmx()
    End Sub
    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        Call lookmx()
    End Sub
    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Only the clicked column index is forwarded; the helper set up in Find_sp handles the
        ' rest.
        Call CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only the right button is handled, passing the screen mouse position to the shared
            ' grid menu routine.
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
End Class
