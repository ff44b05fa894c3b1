' Builds a stock movement detail report from 库存动态表 joined to bookinfo. It is filtered by date
' range, warehouse and optional product criteria, and each signed quantity is split into one
' column per business type. The constructor checks permission and fills the product filter
' control, and Load sets default dates, warehouses and sort choices. Find_sp runs the query, fills
' the per-type columns, then hands the table to CLass_Dgv, which numbers the rows, adds a sum row
' and binds it to DGV. Find_SP_Window_FLag, changed only through its property, controls whether
' the filter panel is shown and whether its criteria are applied. With Option Compare Text, the
' text comparisons on cmbck and cmbdispsort ignore case.
Option Compare Text
Imports System.Data.OleDb
Public Class frmreport_spkcmxb
    ''' <summary>
    ''' Holds the table, grid and sum settings set up by Find_sp, which the header-click handler
    ''' later relies on.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)

        ' If the permission check fails, the form closes from the constructor and the product
        ' filter control is never filled.
        If OC_Check_Ygqx("报表_商品库存汇总表\明细表", True, "") = False Then
            Me.Close()
            Exit Sub
        End If

        Fill_Uc_Find_windows_Sp(UC_find_windows_sp1)

    End Sub


    Private Sub me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Assigning through the property runs Find_SP_Windows_Disp once at startup, so the button
        ' text and panel height match the initial False state.
        Me.Find_SP_Window_FLag_SetAndRet = Find_SP_Window_FLag
    End Sub

    ''' <summary>
    ''' Read by Find_sp, the Resize handler and Find_SP_Windows_Disp, so showing the panel also
    ''' decides whether its criteria reach the query.
    ''' </summary>
    Dim Find_SP_Window_FLag As Boolean = False
    Private Sub btnfind_sp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfind_sp.Click
        ' Each click flips the flag, and the property setter redraws the panel.
        Me.Find_SP_Window_FLag_SetAndRet = Not Find_SP_Window_FLag
    End Sub
    Public Property Find_SP_Window_FLag_SetAndRet() As Boolean
        Get
            Return Find_SP_Window_FLag
        End Get
        Set(ByVal Value As Boolean)
            Find_SP_Window_FLag = Value
            Find_SP_Windows_Disp()
        End Set
    End Property

    Private Sub UC_find_windows_sp1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UC_find_windows_sp1.Resize
        ' Keeps the panel just tall enough to hold the filter control whenever that control
        ' changes size while it is shown.
        If Find_SP_Window_FLag = True Then
            Pan_find.Height = UC_find_windows_sp1.Height + UC_find_windows_sp1.Top
        End If
    End Sub

    Private Sub Find_SP_Windows_Disp()
        If Find_SP_Window_FLag = False Then
            btnfind_sp.Text = "增加商品筛选条件▼"
            UC_find_windows_sp1.Visible = False
            ' Collapsing to pandj's height keeps only that part of the panel visible.
            Pan_find.Height = pandj.Height
        Else
            btnfind_sp.Text = "隐藏商品筛选条件▲"
            UC_find_windows_sp1.Visible = True
            Pan_find.Height = UC_find_windows_sp1.Top + UC_find_windows_sp1.Height
        End If
    End Sub


    Private Sub my_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DTPrq1.Value = Get_ReportFind_Start_Date()
        DTPrq2.Value = Get_ReportFind_End_Date()

        ' Fills the warehouse list that Find_sp compares against "所有仓库".
        Fill_Ck(cmbck, YwDj_Type.Bs_zsd, True, True, True)

        cmbdispsort.Items.Clear()
        cmbdispsort.Items.Add("单据日期")
        cmbdispsort.Items.Add("实际录单顺序")
        ' Defaults to date order, which is the Case Else branch in Find_sp.
        cmbdispsort.Text = "单据日期"

    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click

        ' The grid-name key lets the print form find the same saved layout, and the date range
        ' goes into the header text.
        Dim frm As New frmprndgv(DGV, Get_Tab_Dgv_Name(), "商品库存明细表", "起始时间:" & Me.DTPrq1.Text & vbCrLf & "终止时间:" & Me.DTPrq2.Text)
        If frm Is Nothing OrElse frm.IsDisposed Then
        Else
            frm.ShowDialog()
            frm.Dispose()
        End If

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Find_sp()
    End Sub
    Sub Find_sp()
        ' Stops the query entirely when this check returns False.
        If Not OEM_NORLEREL.QEM_NORLEREL_msf_no_dispdata("kh") Then
            Exit Sub
        End If

        ' Dgv_sort is passed to CLass_Dgv as the sum row's text column, and col_he lists the
        ' columns to be totalled.
        Dim Dgv_sort As String = "品名"
        Dim col_he() As String = {"变动数量", "金额", "成本金额", "采购入库", "采购退货", "零售", "零售退货", "批发销售", "批发退货", "盘盈", _
           "盘亏", "报损", "报溢", "调拨", "转出", "转入", "租借", "归还"}
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dt.Columns.Add("", GetType(Decimal))
        Dim Sql As String, sql_add As String, sp_find As String = ""


        Dim cmdmain As OleDbDataReader = Nothing

        Me.Cursor = Cursors.WaitCursor

        Try

            sql = "select bookinfo.bkid, bookinfo.条形码,bookinfo.品名,bookinfo.类别,bookinfo.其它属性2 as 供应商,bookinfo.单位,bookinfo.单价,出版社,库存动态表.业务,库存动态表.日期,库存动态表.单位名称,库存动态表.单据编号,"
            sql = sql & "库存动态表.数量 as 变动数量,库存动态表.金额,库存动态表.成本金额,库存动态表.仓库,库存动态表.id as 实际录单顺序  "
            sql = sql & " from 库存动态表  left join bookinfo on 库存动态表.bkid=bookinfo.bkid"

            ' Both bounds are formatted with OC_format_DateTime, and between includes both of
            ' them.
            sql_add = " where 库存动态表.[日期] between ###{0}### and ###{1}###"
            sql_add = String.Format(sql_add, DTPrq1.Value.ToString(OC_format_DateTime), DTPrq2.Value.ToString(OC_format_DateTime))

            If cmbck.Text <> "所有仓库" Then
                ' Doubling apostrophes keeps a warehouse name such as O'Neil a single literal.
                sql_add = sql_add & " and 库存动态表.[仓库]='" + Replace(cmbck.Text, "'", "''") + "'"
            End If

            If Find_SP_Window_FLag = True Then
                ' Criteria are read only while the panel is shown, so conditions left in a hidden
                ' panel are ignored.
                sp_find = UC_find_windows_sp1.Get_SQLstr("", cmbck.Text)
            End If
            If sp_find <> "" Then
                sql_add = sql_add & " and (" & sp_find & ")"
            End If

            ' Both orders group rows by bkid first and differ only in the secondary key: entry id
            ' alone, or date then id.
            Select Case cmbdispsort.Text
                Case "实际录单顺序"
                    sql_add &= " order by 库存动态表.bkid,库存动态表.id"
                Case Else
                    sql_add &= " order by 库存动态表.bkid,库存动态表.日期,库存动态表.id"
            End Select


            Prompt_Proc_Disp("软件正在处理，请稍等。。。")
            CNmain.RunSql(sql & sql_add, cmdmain)
            ' A fresh table is loaded from the reader, so its columns are exactly the query's
            ' aliases.
            Dt = New DataTable
            Dt.Load(cmdmain)

            ' The bucket columns start as DBNull, and the loop below fills at most one of them per
            ' row.
            Dt.Columns.Add("采购入库", GetType(Decimal))
            Dt.Columns.Add("采购退货", GetType(Decimal))
            Dt.Columns.Add("零售", GetType(Decimal))
            Dt.Columns.Add("零售退货", GetType(Decimal))
            Dt.Columns.Add("批发销售", GetType(Decimal))
            Dt.Columns.Add("批发退货", GetType(Decimal))
            Dt.Columns.Add("盘盈", GetType(Decimal))
            Dt.Columns.Add("盘亏", GetType(Decimal))
            Dt.Columns.Add("报损", GetType(Decimal))
            Dt.Columns.Add("报溢", GetType(Decimal))
            Dt.Columns.Add("调拨", GetType(Decimal))
            Dt.Columns.Add("转出", GetType(Decimal))
            Dt.Columns.Add("转入", GetType(Decimal))
            Dt.Columns.Add("租借", GetType(Decimal))
            Dt.Columns.Add("归还", GetType(Decimal))

            Dim changdu As Decimal

            Dim Dr As DataRow
            ' For each row, the 业务 value picks a pair of columns and the sign of 变动数量 picks the
            ' column. For example, a Jh_zsd row with -5 puts 5 in 采购退货, and an Lsd row with -3
            ' puts 3 in 零售. A zero goes to 归还 or 采购入库 for Zj and Jh_zsd, and to the return, 盘盈 or
            ' 转入 column for the others. Rows of any other type keep every bucket empty.
            For Each Dr In Dt.Rows
                changdu = Dr.Item("变动数量")

                Select Case Dr.Item("业务")
                    Case YwDj_Type.Zj
                        If changdu >= 0 Then
                            Dr.Item("归还") = changdu
                        Else
                            Dr.Item("租借") = changdu * -1
                        End If
                    Case YwDj_Type.Jh_zsd
                        If changdu >= 0 Then
                            Dr.Item("采购入库") = changdu
                        Else
                            Dr.Item("采购退货") = changdu * -1
                        End If
                    Case YwDj_Type.Pf_zsd
                        If changdu < 0 Then
                            Dr.Item("批发销售") = changdu * -1
                        Else
                            Dr.Item("批发退货") = changdu
                        End If
                    Case YwDj_Type.Lsd
                        If changdu < 0 Then
                            Dr.Item("零售") = changdu * -1
                        Else
                            Dr.Item("零售退货") = changdu
                        End If
                    Case YwDj_Type.Pd_zsd
                        If changdu < 0 Then
                            Dr.Item("盘亏") = changdu * -1
                        Else
                            Dr.Item("盘盈") = changdu
                        End If
                    Case YwDj_Type.Bs_zsd
                        ' Negated so that an outgoing loss shows as a positive 报损 amount.
                        Dr.Item("报损") = changdu * -1
                    Case YwDj_Type.By_zsd
                        Dr.Item("报溢") = changdu
                    Case YwDj_Type.Db_zsd
                        ' Keeps the sign, so transfers in and out share this one column.
                        Dr.Item("调拨") = changdu
                    Case YwDj_Type.Zc_zsd
                        If changdu < 0 Then
                            Dr.Item("转出") = changdu * -1
                        Else
                            Dr.Item("转入") = changdu
                        End If
                End Select
            Next

            CLass_Dgv.T_Dt = Dt
            CLass_Dgv.OC_Dt_Add_No()
            ' Moved after numbering so the entry-order column is always last, whatever columns
            ' OC_Dt_Add_No added.
            Dt.Columns("实际录单顺序").SetOrdinal(Dt.Columns.Count - 1)

            CLass_Dgv.T_Dgv = DGV
            CLass_Dgv.T_Sumcol_Text = Dgv_sort
            CLass_Dgv.T_Sumcol_hjcols = col_he
            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            ' The sum row is added before binding, so it appears in the grid.
            CLass_Dgv.OC_DT_Add_SumRow(Nothing, Nothing, "", "")
            CLass_Dgv.OC_Dt_To_Dgv()


            ' Applied after binding so the permission rules act on the 金额 and 成本金额 columns now in
            ' the grid.
            Check_Qx()
        Catch ex As Exception
            ' Any failure in the query or the grid steps is shown here, and Finally still closes
            ' the reader, restores the cursor and closes the prompt.
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        Finally
            If IsNothing(cmdmain) = False Then cmdmain.Close()
            Me.Cursor = Cursors.Default
            Prompt_Proc_Close()
        End Try

    End Sub

    Private Sub Check_Qx()
        Dim col_qx() As String = {"金额", "成本金额"}
        Dim col_qx_Text() As String = {""}
        Set_DGV_YgQx(DGV, col_qx, col_qx_Text)
    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Forwards the clicked column index so CLass_Dgv can handle it with its own table
        ' settings.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click
        ' Opens the column settings dialog at the mouse position for this grid's layout key.
        Dim Frm_DgvMenu As New frmDgvMenu(Me, DGV, Get_Tab_Dgv_Name, Nothing, Nothing)
        With Frm_DgvMenu
            .Left = MousePosition.X
            .Top = MousePosition.Y
            .ShowDialog()
            .Dispose()
        End With


        ' Re-applied after the dialog so the permission rules hold for whatever layout it leaves.
        Check_Qx()
    End Sub
    Private Function Get_Tab_Dgv_Name() As String
        ' Form name plus grid name forms the one key used for printing, column settings and
        ' CLass_Dgv.T_table_Name.
        Return Me.Name & "." & DGV.Name
    End Function

    Private Sub btnlookdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlookdj.Click

        Dim YWDJBH As String = "", YWDJLX As String = ""

        If IsNothing(DGV.CurrentRow) Then
            MsgBox("请先在表格中选择一行！")
            Exit Sub
        Else
            ' The document number and 业务 type of the current row identify which source document
            ' Look_YWDJ opens.
            YWDJBH = DGV.CurrentRow.Cells("单据编号").Value.ToString
            YWDJLX = DGV.CurrentRow.Cells("业务").Value.ToString
            Look_YWDJ(YWDJLX, YWDJBH, False, False)
        End If


    End Sub
    Private Sub DGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        ' Double-clicking a row reuses the view-document handler.
        btnlookdj_Click(DGV, e)
    End Sub
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only the right button opens the grid's context handling at the current mouse
            ' position.
            proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

End Class
