' Builds a per-member purchase summary report for a date range, store, business type, member
' filter and optional product filter. Find_sp assembles a grouped query over the retail detail and
' header tables and joins member details onto it. It then loads the rows into a DataTable, adds a
' sequence column and a margin column, and passes everything to CLass_Dgv to add a totals row and
' bind to DGV. Find_SP_Window_FLag controls both whether the product filter panel shows and
' whether its conditions enter the query. The flag is changed through
' Find_SP_Window_FLag_SetAndRet so the panel layout stays in step with it.
Option Compare Text
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx

Public Class frmreport_hy_gwhz_hy
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim SqlStr As String
    Dim Dt As New DataTable
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Call SetIcon(Me)

        ' 检测权限
        If Not OC_Check_Ygqx("报表_会员购物汇总\明细", True, "") Then
            Me.Close()
            Exit Sub
        End If
        cmbywlx.Items.Clear()
        cmbywlx.Items.Add("所有")
        cmbywlx.Items.Add("零售业务")
        cmbywlx.Items.Add("积分赠送")
        cmbywlx.Text = "所有"
    End Sub

    Dim Find_SP_Window_FLag As Boolean = False
    Private Sub me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Applies the current flag through the property once the form is visible, so the panel's
        ' initial height and button caption match it.
        Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub
    Private Sub btnfind_sp_Click(sender As Object, e As EventArgs) Handles btnfind_sp.Click
        Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    ''' <summary>
    ''' Every assignment redraws the filter panel, including one that leaves the value unchanged, so
    ''' callers such as btnlook rely on it for layout.
    ''' </summary>
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal value As Boolean)
            Find_SP_Window_FLag = value
            Call Find_SP_Windows_Disp()
        End Set
    End Property
    Private Sub UC_find_windows_sp1_Resize(sender As Object, e As EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the panel tall enough to reach the bottom of the product filter control when that
        ' control changes size.
        Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
    End Sub
    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            ' When the product filter is hidden, the panel shrinks to end at the bottom of Pandj.
            Pan_find.Height = Pandj.Top + Pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub

    Private Sub frmreport_sysrec_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()
        Call Fill_Uc_Find_windows_hy(UC_find_windows_hy1)
        Call Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)
        Call Fill_StoreName(cmbStoreName, True, True, True)


    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        Dim F As New frmprndgv(Me.DGV, Me.Name & "." & Me.DGV.Name, "会员购物汇总表_会员统计", "起始时间:" & Me.DTPrq1.Text & ControlChars.CrLf & "终止时间:" & Me.DTPrq2.Text)
        If F Is Nothing OrElse F.IsDisposed = True Then Exit Sub
        F.ShowDialog()
        F.Dispose()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call Find_sp()
    End Sub
    Public Sub Find_sp()
        Dim sumcol_Text As String = "会员卡号"
        Dim sumcol_hjcols() As String = {"销售数量", "销售码洋", "销售实洋", "销售成本", "销售毛利"}
        Dim rdr As OleDbDataReader = Nothing
        Dim i As Integer
        Dim strHy As String
        Dim strsql_Pre As String, strsql_Sp As String, strsql As String
        Dim dr As DataRow
        '检测输入条件
        Me.Cursor = Cursors.WaitCursor
        Try
            strHy = ""
            ' An empty member condition means no card list subquery, and the query falls back to
            ' excluding blank card numbers instead.
            If UC_find_windows_hy1.Get_SQLstr <> "" Then
                strHy = "select 会员卡号 from 会员信息 where " & UC_find_windows_hy1.Get_SQLstr
            End If
            ' 先根据查询条件生成商品代码表
            strsql_Pre = ("select " &
                    "zb.会员卡号, " &
                         "sum(mx.数量) as 销售数量" & ",sum(mx.码洋) as 销售码洋,sum(mx.金额) as 销售实洋,sum(mx.成本金额) as 销售成本 ,sum(mx.毛利金额) as 销售毛利  ")
            strsql_Pre = strsql_Pre & " from 零售明细表 mx left join 零售总表 zb on mx.单据编号=zb.单据编号"
            strsql_Pre = strsql_Pre & " where zb.[日期] between ###" & DTPrq1.Value.ToString(OC_format_DateTime) & "### and ###" & DTPrq2.Value.ToString(OC_format_DateTime) & "###"


            ' A store name such as O'Brien is sent as O''Brien, with each single quote doubled
            ' inside the SQL literal.
            If cmbStoreName.Text <> "" And cmbStoreName.Text <> "所有门店" Then
                strsql_Pre = strsql_Pre & " and zb.门店名称 ='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If


            ' Choosing 所有 matches neither case, so no 单据备注 condition is added.
            Select Case cmbywlx.Text
                Case "零售业务"
                    strsql_Pre = strsql_Pre & " and zb.单据备注 <>'积分赠送'"
                Case "积分赠送"
                    strsql_Pre = strsql_Pre & " and zb.单据备注 ='积分赠送'"
            End Select


            ''会员条件
            If strHy <> "" Then
                strsql_Pre = strsql_Pre & " and zb.会员卡号 in ( " & strHy & " )"
            Else
                '不筛选出所有非会员
                strsql_Pre = strsql_Pre & " and zb.会员卡号<>''"
            End If


            ''商品条件
            If Find_SP_Window_FLag = True Then
                If UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, "") <> "" Then
                    strsql_Sp = "select bkid  from bookinfo"
                    strsql_Sp = strsql_Sp & " where " & UC_find_windows_sp1.Get_SQLstr(cmbStoreName.Text, "")
                    strsql_Pre = strsql_Pre & " and mx.bkid in ( " & strsql_Sp & " )"
                End If
            End If

            ' The inner query yields one row per member card, which the outer query then joins to
            ' 会员信息 for name, category and phone.
            strsql_Pre = strsql_Pre & " group by zb.会员卡号"

            strsql = ("select zb.会员卡号,hy.姓名,hy.会员类别,hy.手机,zb.销售数量,zb.销售码洋,zb.销售实洋,zb.销售成本,zb.销售毛利")
            strsql = strsql & " from  (" & strsql_Pre & ") zb left join 会员信息 hy on zb.会员卡号=hy.会员卡号 order by zb.会员卡号"

            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            CNmain.RunSql(strsql, rdr)

            Dt = New DataTable
            Dt.Load(rdr)
            ' SetOrdinal(0) moves the sequence column to the front, and the margin column is
            ' appended after the loaded columns.
            Dt.Columns.Add("序号", Type.GetType("System.Int32")).SetOrdinal(0)
            Dt.Columns.Add("毛利率", Type.GetType("System.Decimal"))

            i = 0
            ' Numbers rows from 1 in query order, which is by card number, and computes each row's
            ' margin from its own revenue and profit.
            For Each dr In Dt.Rows
                i = i + 1
                dr("序号") = i
                dr("毛利率") = Cmp_Mll(OC_DbFiledVal_Ret_DecimalVal(dr("销售实洋")), OC_DbFiledVal_Ret_DecimalVal(dr("销售毛利")))

            Next

            ' The order of these settings follows what the two calls below use: the table, grid,
            ' label column, summed columns and layout name.
            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.T_Dgv = Me.DGV
            CLass_Dgv.T_Sumcol_Text = sumcol_Text
            CLass_Dgv.T_Sumcol_hjcols = sumcol_hjcols
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name & "." & DGV.Name
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()
            ' The margin in the last grid row is recomputed from that row's own revenue and profit
            ' totals rather than keeping a value summed from the per-row margins.
            DGV.Rows(DGV.Rows.Count - 1).Cells("毛利率").Value = Cmp_Mll(CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售实洋").Value), CDec(DGV.Rows(DGV.Rows.Count - 1).Cells("销售毛利").Value))
            ' Column permissions are applied after binding because the grid columns only exist
            ' once OC_Dt_To_Dgv has run.
            Call Check_Qx()
        Catch ee As Exception
            MsgBox("统计出错！" & ControlChars.CrLf & ControlChars.CrLf & ee.Message, MsgBoxStyle.Critical)
        Finally
            ' The reader is closed here whether or not the query or the binding failed.
            If Not IsNothing(rdr) Then rdr.Close()
            Me.Cursor = Cursors.Default
            Call Prompt_Proc_Close()
        End Try
    End Sub
    Private Sub Check_Qx()
        ' These are the cost and profit columns that the permission helper is given for DGV.
        Dim dgvcol As String() = {"销售毛利", "毛利率", "销售成本"}
        Dim freecolumns As String() = {}

        Set_DGV_YgQx(Me.DGV, dgvcol, freecolumns)

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub


    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        Dim F As frmDgvMenu
        F = New frmDgvMenu(Me, Me.DGV, "", Nothing, Nothing)
        F.Left = MousePosition.X
        F.Top = MousePosition.Y
        F.ShowDialog()
        F.Dispose()
        ' Permissions are reapplied after the settings dialog so any column changes made there
        ' cannot bypass them.
        Call Check_Qx()
    End Sub

    Private Sub btnlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlook.Click
        Dim F As New frmreport_hy_gwmx
        If F Is Nothing OrElse F.IsDisposed = True Then Exit Sub
        ' The detail form is shown before its filters are copied in, and Find_sp runs on it only
        ' after every copied value is set.
        F.Show()
        Call Copy_UC_find_windows_sp(UC_find_windows_sp1, F.UC_find_windows_sp1)
        Call Copy_UC_find_windows_hy(UC_find_windows_hy1, F.UC_find_windows_hy1)
        ' Assigning through the property also updates the detail form's product panel layout.
        F.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag_SetAndRet
        F.DTPrq1.Value = DTPrq1.Value
        F.DTPrq2.Value = DTPrq2.Value
        F.cmbStoreName.Text = cmbStoreName.Text
        F.cmbywlx.Text = cmbywlx.Text
        F.Find_sp()
    End Sub

    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
