' Lists documents uploaded from the merchant mini-program that are still waiting to be handled,
' and turns them into real business documents. Two grids are filled from the pending-import header
' table: DGV holds every type except customer self-service orders, and DGVkh holds self-service
' orders. Whichever grid last took focus becomes oper_dgv, and print, settings, view, create,
' delete and merge all act on it. Create and view first load a document into the shared
' Wxxcx.MDL_wxxcx.DJinfo with read_dj and then read from that state. A timer calls re_load, which
' refills both grids.
Option Compare Text
Imports AopSdk
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports ZXing


Imports Newtonsoft.Json
Public Class frmreport_wxxcx

    ''' <summary>
    ''' Bound to DGV by Find_sp. Find_kh uses its own instance for DGVkh, so the header-click sort
    ''' on DGV uses DGV's state.
    ''' </summary>
    Dim CLass_Dgv As New Class_SQLRD_DT_DGV
    Dim Dt As New DataTable
    Public Sub New()


        ' 此调用是Windows窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用后添加任何初始化。
        oper_dgv = DGV

    End Sub

    ''' <summary>
    ''' Runs before Shown, so sort combos, saved parameters and the timer are ready before re_load
    ''' first fills the grids.
    ''' </summary>
    Private Sub frmreport_dsh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The checkbox caption names the current store, so the user can see which store's view
        ' rights the filter checks.
        chkhide_no_look_curr_storename_dj_hide.Text = "将没有查看【" & OC_Curr_StoreName & "】门店权限的传入账号上传的单据隐藏不显示"
        ' Setting Checked here raises CheckedChanged, which turns the timer on or off to match the
        ' stored option.
        chkTX_Dsh_auto_refert.Checked = IIf(LOC_Int_Auto_Open_ywtx = 1, True, False)

        nudTX_Dsh_auto_refert_minute.Value = 5
        Try
            ' The minute box is set to 5 just above, so this gives 5 × 1000 × 60 = 300000 ms. The
            ' Catch falls back to ten minutes.
            Timer_dsh.Interval = Convert.ToInt32(nudTX_Dsh_auto_refert_minute.Value * 1000 * 60)
        Catch ex As Exception
            Timer_dsh.Interval = 1000 * 60 * 10
        End Try

        ' The timer is enabled here whatever the auto-refresh box says. Timer1_Tick therefore
        ' checks the box again before it reloads.
        Timer_dsh.Enabled = True
        ' This last assignment decides the interval after Load, so the timer starts at five
        ' minutes no matter what the Try block set.
        Timer_dsh.Interval = 1000 * 60 * 5

        ' The sort-field combo has to be filled before its Text is set from the stored value
        ' below.
        Me.Fill_Cmb_Sp_Sort(cmbDoc_Find_Sort_Main)

        cmbDoc_Find_Sort_fx.Items.Clear()
        cmbDoc_Find_Sort_fx.Items.Add("从小到大")
        cmbDoc_Find_Sort_fx.Items.Add("从大到小")
        cmbDoc_Find_Sort_fx.Text = "从小到大"

        ' Saved sort settings are read from the system table. If either is empty, the defaults are
        ' 品名 and ascending, the same defaults btnsave_para_Click uses.
        LOA_Str_XCX_DOC_FIND_Sort_Main = Mdl_读系统表.Read_sysinfo_simp_para("商家小程序_商品查询排序_主")
        LOA_Str_XCX_DOC_FIND_Sort_Fx = Mdl_读系统表.Read_sysinfo_simp_para("商家小程序_商品查询排序方向")
        If LOA_Str_XCX_DOC_FIND_Sort_Main = "" Then LOA_Str_XCX_DOC_FIND_Sort_Main = "品名"
        If LOA_Str_XCX_DOC_FIND_Sort_Fx = "" Then LOA_Str_XCX_DOC_FIND_Sort_Fx = "从小到大"
        cmbDoc_Find_Sort_Main.Text = LOA_Str_XCX_DOC_FIND_Sort_Main
        cmbDoc_Find_Sort_fx.Text = LOA_Str_XCX_DOC_FIND_Sort_Fx

        ' Stored as the integer 1 or 0. Only 1 ticks the box.
        chkLOC_Int_wxxcx_pfxsd_zdr_set_ywy.Checked = IIf(LOC_Int_wxxcx_pfxsd_zdr_set_ywy = 1, True, False)

    End Sub

    ''' <summary>
    ''' Writes the chosen sort field and direction back to the system table under the same keys Load
    ''' reads. An empty choice is saved as the default, not as blank.
    ''' </summary>
    Private Sub btnsave_para_Click(sender As System.Object, e As System.EventArgs) Handles btnsave_para.Click
        LOA_Str_XCX_DOC_FIND_Sort_Main = cmbDoc_Find_Sort_Main.Text
        If LOA_Str_XCX_DOC_FIND_Sort_Main = "" Then LOA_Str_XCX_DOC_FIND_Sort_Main = "品名"
        LOA_Str_XCX_DOC_FIND_Sort_Fx = cmbDoc_Find_Sort_fx.Text
        If LOA_Str_XCX_DOC_FIND_Sort_Fx = "" Then LOA_Str_XCX_DOC_FIND_Sort_Fx = "从小到大"
        Call Mdl_读系统表.write_sysinfo_simp_para("商家小程序_商品查询排序_主", LOA_Str_XCX_DOC_FIND_Sort_Main)
        Call Mdl_读系统表.write_sysinfo_simp_para("商家小程序_商品查询排序方向", LOA_Str_XCX_DOC_FIND_Sort_Fx)
        MessageBox.Show("参数已保存!")
    End Sub

    ''' <summary>
    ''' The first item is an empty string, so the user can clear the choice. Saving and loading both
    ''' turn an empty field into 品名.
    ''' </summary>
    Private Sub Fill_Cmb_Sp_Sort(ByRef cmb As ComboBox)
        With cmb
            .Items.Clear()
            .Items.Add("")
            .Items.Add("条形码")
            .Items.Add("品名")
            .Items.Add("类别")
            .Items.Add("单价")
            .Items.Add("出版社")
            .Items.Add("版次")
            .Items.Add("库存数")
            .Items.Add("零售折扣")
            .Items.Add("批发折扣1")
            .Items.Add("批发折扣2")
            .Items.Add("进货折扣")
            .Items.Add("最后进货价")
            .Items.Add("成本单价")
            .Items.Add("建档时间")
            .Items.Add("最后变更时间")
            .Items.Add("最后进货时间")
            .Items.Add("最后销售时间")
        End With
    End Sub

    ''' <summary>
    ''' The first load runs on Shown rather than Load, so the form is already visible behind the
    ''' progress prompt.
    ''' </summary>
    Private Sub me_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call re_load()
    End Sub

    ''' <summary>
    ''' Central refresh, used by Shown, the Find button, the timer, delete, create and merge.
    ''' check_use gates it, and Find_sp has to run before Find_kh. Any exception is dropped here,
    ''' and Finally always restores the cursor and closes the prompt.
    ''' </summary>
    Private Sub re_load()
        Try
            If check_use() = False Then
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Call Prompt_Proc_Disp("软件正在处理，请稍等。。。")

            Call Find_sp()
            Call Find_kh()

            DGV.Focus()

            ' Resets the target grid to DGV after every refresh, even when DGVkh had focus before.
            oper_dgv = DGV
        Catch ex As Exception
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Call Prompt_Proc_Close()
        End Try

    End Sub

    ''' <summary>
    ''' This is the grid that print, grid settings, delete, view, create and merge act on. It is set
    ''' to DGV in New, and again by re_load and by each grid's GotFocus.
    ''' </summary>
    Dim oper_dgv As DataGridView = Nothing
    ''' <summary>
    ''' Prints whichever grid is current. The "form.grid" name is the key the print form is given.
    ''' </summary>
    Private Sub BtnPrn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        Dim print As New frmprndgv(oper_dgv, Me.Name + "." + oper_dgv.Name, "微信小程序传入待处理单据", "")
        If print Is Nothing OrElse print.IsDisposed Then
            Exit Sub
        End If
        print.ShowDialog()
        print.Dispose()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        re_load()
    End Sub

    ''' <summary>
    ''' Hides each DGV row whose 传入帐号 is not among the names returned for the current store. If the
    ''' lookup returns Nothing, every row is hidden.
    ''' </summary>
    Private Sub hide_no_look_cur_storename_ywdj()
        ' Clears the current cell first, so that the row holding it can be made invisible.
        DGV.CurrentCell = Nothing
        Dim arr_storename() As String
        arr_storename = MyYgxx.Mdl_相关函数_员工.Get_all_StoreName_Look_yg_arr(OC_Curr_StoreName, False)
        If IsNothing(arr_storename) Then
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Visible = False
            Next
        Else
            Dim str_cs_code As String
            Dim flag_cz As Boolean
            For i = 0 To DGV.Rows.Count - 1
                ' Because of Option Compare Text, the = test below ignores letter case. For
                ' example, an account "ABC" matches the name "abc".
                str_cs_code = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("传入帐号").Value.ToString)
                flag_cz = False
                For k = 0 To arr_storename.GetUpperBound(0)
                    If str_cs_code = arr_storename(k) Then
                        flag_cz = True
                        Exit For
                    End If
                Next
                If flag_cz = False Then
                    DGV.Rows(i).Visible = False
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Ticking the box applies the filter. Unticking it shows every row again, and also clears the
    ''' current cell first.
    ''' </summary>
    Private Sub chkhide_no_look_curr_storename_dj_hide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkhide_no_look_curr_storename_dj_hide.Click
        If chkhide_no_look_curr_storename_dj_hide.Checked = True Then
            Call hide_no_look_cur_storename_ywdj()
        Else
            DGV.CurrentCell = Nothing
            For i = 0 To DGV.Rows.Count - 1
                DGV.Rows(i).Visible = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills DGV with every pending header whose type is not 自助下单, newest first. Permission
    ''' filtering and the optional store filter are then applied to the filled grid, in that order.
    ''' </summary>
    Public Sub Find_sp()
        ' Every refresh recomputes the timer interval from the minute box. For example, 3 minutes
        ' gives 180000 ms.
        Timer_dsh.Interval = Convert.ToInt32(nudTX_Dsh_auto_refert_minute.Value * 60000)

        Dim Sumcol_Text As String = "" ''统计合计的，定位列首次出现的文本行的文本内容，如Sumcol_Text = 属性 统计属性列为"合计"的合计行
        Dim Sumcol_hjcols() As String = {}

        Dim strSQL As String
        Dim rss As OleDbDataReader = Nothing

        Dim wherezfcr As String = ""
        Dim whereZB As String = ""
        Dim whereMX As String = ""
        Try
            ' Dt is the form-level table, and Find_kh replaces it right after. So after re_load,
            ' the field holds the customer-order data, not DGV's.
            Dt = New DataTable
            wherezfcr = ""
            whereZB = ""
            whereMX = ""
            strSQL = "select 传入时间,业务类型,单位编号,单据编号,仓库 ,备注 ,传入帐号"
            strSQL = strSQL & " from 单据待处理导入汇总  "
            strSQL = strSQL & " where 业务类型 <> '自助下单'"
            strSQL = strSQL & "  order by 传入时间 desc"
            If Not IsNothing(rss) Then rss.Close()

            CNmain.RunSql(strSQL, rss)

            Dt.Load(rss)
            ' A 序号 column is added and moved to position 0, so row numbers come first. T_Add_NO
            ' asks the helper to fill them.
            Dt.Columns.Add("序号", GetType(Integer))
            Dt.Columns("序号").SetOrdinal(0)
            CLass_Dgv.T_Dt = Dt

            CLass_Dgv.T_Dgv = DGV

            ' An empty label text and an empty column list mean no totals are requested for DGV.
            CLass_Dgv.T_Sumcol_Text = Sumcol_Text ''统计合计的，定位列首次出现的文本行的文本内容，如Sumcol_Text = 属性 统计属性列为"合计"的合计行
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            ' The key is "form.grid", built the same way the print and settings buttons build
            ' theirs.
            CLass_Dgv.T_table_Name = Get_Tab_Dgv_Name()
            CLass_Dgv.OC_Dt_To_Dgv()
            ' Check_Qx removes rows after they are in the grid, and the store filter then only
            ' hides rows among those that remain.
            Call Check_Qx()

            If chkhide_no_look_curr_storename_dj_hide.Checked = True Then Call hide_no_look_cur_storename_ywdj()
        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(rss) Then rss.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns False, after showing a message, when there is no merchant ID, when the ID is locked
    ''' (any nonzero flag), or when the mini-program feature flag is 0. re_load exits early on
    ''' False, so neither grid is refreshed.
    ''' </summary>
    Private Function check_use()
        Timer_dsh.Interval = Convert.ToInt32(nudTX_Dsh_auto_refert_minute.Value * 60000)
        If Class_ocean.SOFTID = "" Then
            MessageBox.Show("请先在菜单【增值服务】--【设置商家编号】")
            Return False
        End If
        If Class_ocean.retval_is_lock <> 0 Then
            MessageBox.Show("商家编号已被锁定,请联系管理员")
            Return False
        End If
        If Class_ocean.retval_sjxcx_use_flag = 0 Then
            MessageBox.Show("您没有开启使用【商家版小程序】功能")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Fills DGVkh with self-service orders only, skipping numbers that start with "car-". The
    ''' customer name comes from a left join, so an order whose customer is missing still appears,
    ''' with an empty name.
    ''' </summary>
    Public Sub Find_kh()

        Dim Sumcol_Text As String = "业务类型" ''统计合计的，定位列首次出现的文本行的文本内容，如Sumcol_Text = 属性 统计属性列为"合计"的合计行
        ' Asks the helper to total 合计数量 and 合计金额, using the 业务类型 column to place the totals label.
        Dim Sumcol_hjcols() As String = {"合计数量", "合计金额"}
        ' This local helper shadows the form field, so column-header sorting on DGV keeps its own
        ' instance.
        Dim CLass_Dgv As New Class_SQLRD_DT_DGV


        Dim strSQL As String
        Dim rss As OleDbDataReader = Nothing

        Dim chr_and As String = ""
        Try
            Dt = New DataTable
            Dim whereZB As String = ""
            Dim whereMX As String = ""

            strSQL = "select zb.传入时间,zb.业务类型,zb.单据编号,zb.单位编号 as 客户编号,kh.客户 as 客户名称,合计数量,合计金额,zb.备注,仓库,传入帐号"
            strSQL = strSQL & " from 单据待处理导入汇总 zb left join 客户信息 kh on zb.单位编号=kh.客户编号  "
            strSQL = strSQL & " where zb.业务类型 = '自助下单'"
            strSQL = strSQL & " and zb.单据编号 not like 'car-%'"
            strSQL = strSQL & "  order by zb.传入时间 desc"
            If Not IsNothing(rss) Then rss.Close()

            CNmain.RunSql(strSQL, rss)

            Dt.Load(rss)

            Dt.Columns.Add("序号", GetType(Integer))
            Dt.Columns("序号").SetOrdinal(0)

            CLass_Dgv.T_Dt = Dt

            CLass_Dgv.T_Dgv = DGVkh

            CLass_Dgv.T_Sumcol_Text = Sumcol_Text ''统计合计的，定位列首次出现的文本行的文本内容，如Sumcol_Text = 属性 统计属性列为"合计"的合计行
            CLass_Dgv.T_Sumcol_hjcols = Sumcol_hjcols

            CLass_Dgv.T_Add_NO = True
            CLass_Dgv.T_RowHeadersVisible = True
            CLass_Dgv.T_table_Name = Me.Name + "." + DGVkh.Name
            CLass_Dgv.OC_Dt_To_Dgv()

        Catch ex As Exception
            MsgBox("统计出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(rss) Then rss.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes DGV rows whose document type the employee may not view, then renumbers 序号.
    ''' </summary>
    Private Sub Check_Qx()
        Dim arr_dw_check() As String = {}
        Dim arr_spfl_check() As String = {}
        MyProg.Mdl_公共子程序.Set_DGV_YgQx(DGV, arr_dw_check, arr_spfl_check)

        Dim i As Integer
        Dim ywlx As String
        ' The loop walks backwards so that RemoveAt does not shift rows that have not been checked
        ' yet. It starts at Count − 2, so the last grid row is never tested.
        For i = DGV.Rows.Count - 2 To 0 Step -1
            ywlx = DGV.Rows(i).Cells("业务类型").Value.ToString
            Select Case ywlx
                Case "转仓单"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("库存转仓_查看单据", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
                Case "盘点单"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("库存盘点_查看单据", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
                ' Self-service orders share the wholesale-sales view right, although Find_sp never
                ' loads that type into DGV.
                Case "批发销售单", "批发退货单", "自助下单"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("批发销售_查看单据", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
                Case "采购进货单", "采购退货单"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("采购进货_查看单据", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
                Case "转仓单"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("库存转仓_查看单据", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
                Case "收款单", "预收单"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("销售收款_查看", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
                Case "付款单", "预付单"
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("采购付款_查看", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
                ' For any other type the right name is built from the type itself. For example,
                ' "报损单" is checked as "报损单_查看单据".
                Case Else
                    If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx(ywlx & "_查看单据", False, "") = False Then
                        DGV.Rows.RemoveAt(i)
                    Else
                    End If
            End Select
        Next
        ' Called on the field helper that is bound to DGV, so the numbers are rewritten after the
        ' removals.
        CLass_Dgv.OC_Dgv_XH_rewrite()

    End Sub

    Private Sub DGV_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the column-settings menu at the mouse position for the current grid. Afterwards
    ''' Check_Qx runs again, always on DGV.
    ''' </summary>
    Private Sub BtnDgvSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDgvSet.Click

        Dim dgv_menu As New frmDgvMenu(Me, oper_dgv, Me.Name + "." + oper_dgv.Name, Nothing, Nothing)
        dgv_menu.Left = MousePosition.X
        dgv_menu.Top = MousePosition.Y
        dgv_menu.ShowDialog()
        dgv_menu.Dispose()
        Call Check_Qx()
    End Sub

    Private Function Get_Tab_Dgv_Name() As String
        Get_Tab_Dgv_Name = Me.Name + "." + DGV.Name
    End Function


    ''' <summary>
    ''' Ticking the box turns the timer on and unticking it turns the timer off. The interval itself
    ''' is left as it is.
    ''' </summary>
    Private Sub chkauto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTX_Dsh_auto_refert.CheckedChanged
        Timer_dsh.Enabled = chkTX_Dsh_auto_refert.Checked
    End Sub

    ''' <summary>
    ''' Skips the reload when auto-refresh is off, because Load enables the timer without checking
    ''' the box.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_dsh.Tick
        If chkTX_Dsh_auto_refert.Checked = False Then Exit Sub
        Call re_load()
    End Sub

    ''' <summary>
    ''' Applies a new minute value straight away. For example, 10 gives 600000 ms.
    ''' </summary>
    Private Sub nudsecond_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTX_Dsh_auto_refert_minute.ValueChanged
        Timer_dsh.Interval = Convert.ToInt32(nudTX_Dsh_auto_refert_minute.Value * 60000)
    End Sub
    ''' <summary>
    ''' Deletes one pending document by the 单据编号 of the current row in the current grid, then
    ''' refreshes both grids.
    ''' </summary>
    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        Dim djbh As String

        If oper_dgv.CurrentRow Is Nothing Then
            MessageBox.Show("请先选择表格中的单据！")
            Exit Sub
        End If
        djbh = oper_dgv.CurrentRow.Cells("单据编号").Value.ToString
        If MessageBox.Show("确认要删除单据:" & djbh, "del", MessageBoxButtons.YesNo) = vbNo Then
            Exit Sub
        End If
        Call Wxxcx.MDL_wxxcx.deldj(djbh)
        Call re_load()
    End Sub

    Private Sub btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click
        ' Defaults to No (vbDefaultButton2). The prompt tells the user that self-service orders
        ' have to be selected and deleted one at a time.
        If MsgBox("确认要删除所有员工提交上来的单据吗?" & vbCrLf & vbCrLf & "注：客户自助下单提交上来的单据需要选中单据进行删除，不可以直接删除所有", vbDefaultButton2 + vbYesNo, "删除所有") = vbNo Then
            Exit Sub
        End If

        Call Wxxcx.MDL_wxxcx.deldj("")
        Call re_load()
    End Sub
    ''' <summary>
    ''' This handler has no Handles clause and runs only from the two grid double-click handlers. It
    ''' shows the detail lines of the selected document in a read-only report form.
    ''' </summary>
    Private Sub btnlookdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim djbh As String

        Try


            If oper_dgv.CurrentRow Is Nothing Then
                MessageBox.Show("请先选择表格中的单据！")
                Exit Sub
            End If

            djbh = oper_dgv.CurrentRow.Cells("单据编号").Value.ToString

            ' read_dj loads the document into the shared DJinfo, which the rest of this method
            ' reads. A False return means the row is stale.
            If Not Wxxcx.MDL_wxxcx.read_dj(djbh) Then
                MessageBox.Show("单据不存在,请刷新 ")
                Exit Sub
            End If

            If IsNothing(Wxxcx.MDL_wxxcx.DJinfo.djmx) Then
                MessageBox.Show("单据无明细!")
                Exit Sub
            End If

            Dim frm As New frmFrom_Report
            ' The report form is shown before its table is built. If building fails, the Catch
            ' reports the error and the form stays open, empty.
            frm.Show()
            Dim sp As New Class_SP
            ' This local table shadows the form-level Dt.
            Dim Dt As New DataTable

            Dt.Columns.Add("序号", GetType(Long))
            Dt.Columns.Add("bkid", GetType(Long))
            Dt.Columns.Add("条形码", GetType(String))
            Dt.Columns.Add("书名", GetType(String))
            Dt.Columns.Add("出版社", GetType(String))
            Dt.Columns.Add("数量", GetType(Decimal))
            Dt.Columns.Add("单价", GetType(Decimal))
            Dt.Columns.Add("折扣", GetType(Decimal))
            Dt.Columns.Add("码洋", GetType(Decimal))
            Dt.Columns.Add("实洋", GetType(Decimal))
            Dt.Columns.Add("备注", GetType(String))
            Dt.Columns.Add("数量2", GetType(String))

            Dim row As DataRow
            For i = 0 To Wxxcx.MDL_wxxcx.DJinfo.djmx.GetUpperBound(0)
                row = Dt.NewRow
                row("序号") = i + 1
                ' Looks up each line's product by bkid to get the barcode, title and publisher.
                ' Quantity, price and amounts come from the uploaded line itself.
                sp.SP_Read(Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bkid)
                row("bkid") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bkid
                row("条形码") = sp.Spxx.Txm
                row("书名") = sp.Spxx.Spmc
                row("出版社") = sp.Spxx.Cbs
                row("数量") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).sl
                row("单价") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).dj
                row("折扣") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).zk
                row("码洋") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).my
                row("实洋") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).sy
                row("备注") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bz
                row("数量2") = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).sl2
                Dt.Rows.Add(row)
            Next
            frm.DGV.DataSource = Dt
            frm.DGV.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            frm.DGV.AutoResizeRows(DataGridViewAutoSizeRowsMode.DisplayedCells)
            frm.DGV.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            frm.DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("查看单据失败!" + vbCrLf + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Imports the selected pending document by opening the entry form that matches its type and
    ''' prefilling it from DJinfo. Both grids are refreshed afterwards. A type that matches no case
    ''' opens nothing.
    ''' </summary>
    Private Sub btncreat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncreat.Click
        Dim djbh As String
        Dim ywlx As String
        Try


            If oper_dgv.CurrentRow Is Nothing Then
                MessageBox.Show("请先选择表格中的单据！")
                Exit Sub
            End If
            ywlx = ""

            ' Both type and number go through the field-value helper. An empty result ends the
            ' method silently.
            ywlx = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(oper_dgv.CurrentRow.Cells("业务类型").Value.ToString)
            If ywlx = "" Then Exit Sub
            djbh = ""

            djbh = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_StrVal(oper_dgv.CurrentRow.Cells("单据编号").Value.ToString)
            If djbh = "" Then Exit Sub

            If MessageBox.Show("您确认要导入单据:" + djbh + " 吗?", "填写并生成单据", MessageBoxButtons.YesNo) = DialogResult.No Then
                Exit Sub
            End If

            ' The document is read only after the user confirms, so DJinfo reflects the number
            ' chosen just now.
            If Not Wxxcx.MDL_wxxcx.read_dj(djbh) Then
                MessageBox.Show("单据不存在,请刷新 ")
                Exit Sub
            End If

            Select Case ywlx
                Case "盘点单"
                    Dim fSp As frmkcpd
                    fSp = New frmkcpd(True)

                    If fSp Is Nothing OrElse fSp.IsDisposed Then
                        Exit Sub
                    End If
                    fSp.Show()
                    ' The form is given the pending number through wxxcx_in_djbh, which links the
                    ' new entry back to the uploaded document.
                    fSp.wxxcx_in_djbh = djbh
                    fSp.DTPrq.Value = Wxxcx.MDL_wxxcx.DJinfo.send_rqsj
                    fSp.cmbck.Text = Wxxcx.MDL_wxxcx.DJinfo.ckname
                    fSp.cmbdjbz.Text = Wxxcx.MDL_wxxcx.DJinfo.bz
                    ' Detail lines are staged in Ret_Input_Val, sized to the detail count, just
                    ' before 批量增加行 is called. Stock counts carry only the item, quantity and
                    ' remark.
                    ReDim Ret_Input_Val(Wxxcx.MDL_wxxcx.DJinfo.djmx.GetUpperBound(0))
                    For i = 0 To Ret_Input_Val.GetUpperBound(0)
                        Ret_Input_Val(i).Bkid = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bkid
                        Ret_Input_Val(i).sl = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).sl
                        Ret_Input_Val(i).Bz = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bz
                    Next
                    fSp.批量增加行(False)

                Case "批发销售单", "批发退货单", "自助下单"
                    Dim fSp As frmpf = Nothing
                    If ywlx = "批发退货单" Then
                        ' Returns get the return-form factory, while sales and self-service orders
                        ' both use the sales-form factory.
                        fSp = Creat_New_Windows_pf_th("")
                    Else
                        fSp = Creat_New_Windows_pf_xs("")
                    End If
                    fSp.Show()
                    fSp.wxxcx_in_djbh = djbh
                    fSp.DTPrq.Value = Wxxcx.MDL_wxxcx.DJinfo.send_rqsj
                    ' For sales the party number is set as a customer, while the purchase case
                    ' sets it as a supplier.
                    fSp.Uc_kh1.SetBh(Wxxcx.MDL_wxxcx.DJinfo.dwbh)

                    fSp.cmbck.Text = Wxxcx.MDL_wxxcx.DJinfo.ckname
                    fSp.cmbdjbz.Text = Wxxcx.MDL_wxxcx.DJinfo.bz
                    ReDim Ret_Input_Val(Wxxcx.MDL_wxxcx.DJinfo.djmx.GetUpperBound(0))
                    For i = 0 To Ret_Input_Val.GetUpperBound(0)
                        Ret_Input_Val(i).Bkid = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bkid
                        Ret_Input_Val(i).Dj = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).dj
                        Ret_Input_Val(i).sl = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).sl
                        Ret_Input_Val(i).Zk = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).zk
                        Ret_Input_Val(i).Bz = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bz
                    Next
                    fSp.批量增加行(False)
                    ' When the option is ticked, the salesperson box gets the uploader's ID, and
                    ' this happens only after the lines are added.
                    If chkLOC_Int_wxxcx_pfxsd_zdr_set_ywy.Checked Then fSp.cmbywy.Text = Wxxcx.MDL_wxxcx.DJinfo.send_id
                Case "采购进货单", "采购退货单"
                    Dim fSp As Frmjh = Nothing
                    If ywlx = "采购退货单" Then
                        fSp = Creat_New_Windows_Cg_th("")
                    Else
                        fSp = Creat_New_Windows_Cg_jh("")
                    End If
                    fSp.Show()
                    fSp.wxxcx_in_djbh = djbh
                    fSp.DTPrq.Value = Wxxcx.MDL_wxxcx.DJinfo.send_rqsj
                    fSp.Uc_Gys1.SetBh(Wxxcx.MDL_wxxcx.DJinfo.dwbh)

                    fSp.cmbck.Text = Wxxcx.MDL_wxxcx.DJinfo.ckname
                    fSp.cmbdjbz.Text = Wxxcx.MDL_wxxcx.DJinfo.bz
                    ReDim Ret_Input_Val(Wxxcx.MDL_wxxcx.DJinfo.djmx.GetUpperBound(0))
                    For i = 0 To Ret_Input_Val.GetUpperBound(0)
                        Ret_Input_Val(i).Bkid = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bkid
                        Ret_Input_Val(i).Dj = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).dj
                        Ret_Input_Val(i).sl = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).sl
                        Ret_Input_Val(i).Zk = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).zk
                        Ret_Input_Val(i).Bz = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bz
                    Next
                    fSp.批量增加行(False)
                Case "转仓单"
                    Dim frm As frmkczc
                    Dim ckout_bh, ckin_bh As String
                    ' For transfers, the warehouse field is used as the outgoing warehouse and the
                    ' party number as the incoming warehouse.
                    ckout_bh = Wxxcx.MDL_wxxcx.DJinfo.ckname
                    ckin_bh = Wxxcx.MDL_wxxcx.DJinfo.dwbh

                    frm = New frmkczc(True)

                    If frm Is Nothing OrElse frm.IsDisposed Then
                        Exit Sub
                    End If
                    frm.Show()
                    frm.wxxcx_in_djbh = djbh
                    frm.DTPrq.Value = Wxxcx.MDL_wxxcx.DJinfo.send_rqsj
                    frm.cmbckout.Text = ckout_bh
                    frm.cmbckin.Text = ckin_bh

                    frm.cmbdjbz.Text = Wxxcx.MDL_wxxcx.DJinfo.bz
                    ReDim Ret_Input_Val(Wxxcx.MDL_wxxcx.DJinfo.djmx.GetUpperBound(0))
                    For i = 0 To Ret_Input_Val.GetUpperBound(0)
                        Ret_Input_Val(i).Bkid = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bkid
                        Ret_Input_Val(i).sl = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).sl
                        Ret_Input_Val(i).Bz = Wxxcx.MDL_wxxcx.DJinfo.djmx(i).bz
                    Next
                    frm.批量增加行(False)
                Case "收款单"
                    Dim fSp As frmsk

                    fSp = New frmsk

                    If fSp Is Nothing OrElse fSp.IsDisposed Then
                        Exit Sub
                    End If
                    fSp.Show()
                    ' Receipts and payments take only the number and load the document themselves.
                    ' Advance receipts and payments below are passed header fields from DJinfo
                    ' instead.
                    fSp.load_wxxcx_dj(djbh)

                Case "付款单"
                    Dim fSp As frmfk

                    fSp = New frmfk

                    If fSp Is Nothing OrElse fSp.IsDisposed Then
                        Exit Sub
                    End If
                    fSp.Show()
                    fSp.load_wxxcx_dj(djbh)

                Case "预收单"
                    Dim fSp As frmsk_ys

                    fSp = New frmsk_ys(True)

                    If fSp Is Nothing OrElse fSp.IsDisposed Then
                        Exit Sub
                    End If
                    fSp.Show()
                    fSp.load_wxxcx_dj(Wxxcx.MDL_wxxcx.DJinfo.djbh, Wxxcx.MDL_wxxcx.DJinfo.dwbh, Wxxcx.MDL_wxxcx.DJinfo.ckname, Wxxcx.MDL_wxxcx.DJinfo.hjsy, Wxxcx.MDL_wxxcx.DJinfo.bz)

                Case "预付单"
                    Dim fSp As Frmfk_yf

                    fSp = New Frmfk_yf(True)

                    If fSp Is Nothing OrElse fSp.IsDisposed Then
                        Exit Sub
                    End If
                    fSp.Show()
                    fSp.load_wxxcx_dj(Wxxcx.MDL_wxxcx.DJinfo.djbh, Wxxcx.MDL_wxxcx.DJinfo.dwbh, Wxxcx.MDL_wxxcx.DJinfo.ckname, Wxxcx.MDL_wxxcx.DJinfo.hjsy, Wxxcx.MDL_wxxcx.DJinfo.bz)

            End Select

            ' Refreshes both grids after the entry form is opened, not after it is saved.
            re_load()
        Catch ex As Exception
            MessageBox.Show("创建单据失败!" + vbCrLf + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Both grids open the detail view, and it reads from oper_dgv. That grid's GotFocus sets
    ''' oper_dgv, so the view is expected to show the clicked grid's row.
    ''' </summary>
    Private Sub DGV_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV.DoubleClick
        Call btnlookdj_Click(Me, Nothing)
    End Sub
    Private Sub DGVkh_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGVkh.DoubleClick
        Call btnlookdj_Click(Me, Nothing)
    End Sub


    ''' <summary>
    ''' Makes DGV the target of the toolbar actions. It also marks it active with a bold 12-point
    ''' label and a white panel, and greys out the other grid.
    ''' </summary>
    Private Sub DGV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV.GotFocus
        oper_dgv = DGV

        lbdgv.Font = New System.Drawing.Font("宋体", 12, FontStyle.Bold)
        lbdgvkh.Font = New System.Drawing.Font("宋体", 9)
        pandgv.BackColor = Color.White
        pandgvkh.BackColor = Color.LightGray

    End Sub
    ''' <summary>
    ''' The same as DGV_GotFocus, for the customer-order grid.
    ''' </summary>
    Private Sub DGVkh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVkh.GotFocus
        oper_dgv = DGVkh

        lbdgvkh.Font = New System.Drawing.Font("宋体", 12, FontStyle.Bold)
        lbdgv.Font = New System.Drawing.Font("宋体", 9)
        pandgvkh.BackColor = Color.White
        pandgv.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Right-clicks are passed to the shared grid context-menu helper. Other buttons do nothing
    ''' here.
    ''' </summary>
    Private Sub DGV_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DGV.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, MousePosition, "")
        Else
        End If
    End Sub
    Private Sub DGVkh_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DGVkh.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyProg.Mdl_公共子程序.proc_dgv_mouse_right(sender, e, MousePosition, "")
        Else
        End If
    End Sub
    Private Sub btnhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhelp.Click
        MyProg.Mdl_公共子程序.Show_Help("商家小程序")
    End Sub

    ''' <summary>
    ''' Merges the selected rows of the current grid into one pending document. At least two rows
    ''' are needed, all of the same type, and receipts or payments cannot be merged.
    ''' </summary>
    Private Sub btndjhb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndjhb.Click
        Dim djbh() As String

        Dim djbh_str1, djbh_str2 As String
        Dim hjsl, hjmy, hjsy As Decimal
        Dim newdjbh As String
        Dim dr As DataGridViewRow
        Dim cbl As Integer
        Dim rsck1 As OleDb.OleDbDataReader = Nothing

        Dim ssql1 As String

        Dim ywlx_pub As String

        Try

            ssql1 = ""

            If MessageBox.Show("你确认要将表格中选中的单据合并为一张单据?" & vbCrLf & vbCrLf & "只会合并业务类型相同的单据", "合并", MessageBoxButtons.YesNo) = vbNo Then Exit Sub
            ywlx_pub = ""
            If oper_dgv.SelectedRows.Count <= 1 Then
                MessageBox.Show("至少要选择表格中的两个单据才可以合并!")
                Exit Sub
            End If

            cbl = -1
            For Each dr In oper_dgv.SelectedRows
                If dr.Cells("业务类型").Value.ToString = "收款单" OrElse _
                    dr.Cells("业务类型").Value.ToString = "付款单" Then
                    MessageBox.Show("收款单、付款单:不可以合并!")
                    Exit Sub
                End If
                If ywlx_pub = "" Then
                    ywlx_pub = dr.Cells("业务类型").Value.ToString
                Else
                    If ywlx_pub <> dr.Cells("业务类型").Value.ToString Then
                        MessageBox.Show("只可以合并业务类型是相同的单据!")
                        Exit Sub
                    End If
                End If
                cbl = cbl + 1
                ' Selected numbers are collected in the order SelectedRows returns them. djbh(0)
                ' becomes the header that is kept.
                ReDim Preserve djbh(cbl)
                djbh(cbl) = dr.Cells("单据编号").Value.ToString
            Next


            djbh_str1 = ""
            For i As Integer = 0 To cbl
                ' djbh_str1 quotes every selected number, with single quotes doubled. For example,
                ' A, B and C give 'A','B','C'.
                djbh_str1 = djbh_str1 + "'" + Replace(djbh(i), "'", "''") + "',"
            Next
            djbh_str1 = djbh_str1.Trim(",")


            djbh_str2 = ""
            ' djbh_str2 starts at index 1, so for the example above it is 'B','C'. Those headers
            ' are deleted, while A's header is kept.
            For i As Integer = 1 To cbl
                djbh_str2 = djbh_str2 + "'" + Replace(djbh(i), "'", "''") + "',"
            Next
            djbh_str2 = djbh_str2.Trim(",")

            hjsy = Nothing : hjsl = Nothing : hjmy = Nothing
            newdjbh = ""

            ' New merged detail lines are inserted under newdjbh first. The totals come back
            ' through the ByRef arguments.
            Call hbdj_bkid(ywlx_pub, djbh, djbh_str1, hjsl, hjmy, hjsy, newdjbh)

            If Not IsNothing(rsck1) Then rsck1.Close()

            ' The first header is renamed to the new number and gets the merged totals. 合计金额 takes
            ' hjsy and 合计码洋 takes hjmy.
            ssql1 = "update 单据待处理导入汇总 set 单据编号='" + Replace(newdjbh, "'", "''") + "', 合计数量=" & hjsl & ",合计金额=" & hjsy & ",合计码洋=" & hjmy & " where 单据编号='" & Replace(djbh(0), "'", "''") & "'"

            CNmain.RunSql(ssql1)
            ''删除单据待处理单据
            ssql1 = "delete * from 单据待处理导入汇总 where 单据编号 in (" + djbh_str2 + ")"
            CNmain.RunSql(ssql1)
            ' Deleting by the old numbers removes every original detail line. The merged lines
            ' survive because they already carry newdjbh.
            ssql1 = "delete * from 单据待处理导入明细 where 单据编号 in (" + djbh_str1 + ")"
            CNmain.RunSql(ssql1)
            re_load()
        Catch ex As Exception
            MessageBox.Show("单据合并失败!" + vbCrLf + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one merged detail line per bkid across the given documents, and adds up the quantity
    ''' and money totals. hjsl, hjmy and hjsy are added to and not reset here, so the caller has to
    ''' start them at zero.
    ''' </summary>
    Private Sub hbdj_bkid(ywlx As String, djbh() As String, djbh_str As String, ByRef hjsl As Decimal, ByRef hjmy As Decimal, ByRef hjsy As Decimal, ByRef newdjbh As String)
        Dim bkid() As Long
        Dim rk_sl_bz() As Decimal
        Dim csbh_bkid As Integer
        Dim rsck1 As OleDb.OleDbDataReader = Nothing
        Dim ssql1 As String
        Dim k As Integer
        Dim sl_new, my, sy, dj, zk As Decimal
        Dim bz, sp_txm As String

        ' The new number is the type, a hyphen and the current time. For example, "批发销售单-"
        ' followed by the time formatted with OC_format_DateTime.
        newdjbh = ywlx + "-" + Now.ToString(OC_format_DateTime)


        csbh_bkid = -1

        ssql1 = ""
        ' Quantities for each bkid are summed across all the source documents, so each product
        ' gives exactly one merged line.
        ssql1 = "select bkid, sum(数量) as sl   "
        ssql1 = ssql1 + " from 单据待处理导入明细 where 单据编号 in (" + djbh_str + ") group by bkid"

        If Not IsNothing(rsck1) Then rsck1.Close()

        CNmain.RunSql(ssql1, rsck1)
        Do While rsck1.Read
            csbh_bkid = csbh_bkid + 1

            ReDim Preserve bkid(csbh_bkid)
            bkid(csbh_bkid) = rsck1("bkid")
            ReDim Preserve rk_sl_bz(csbh_bkid)
            rk_sl_bz(csbh_bkid) = rsck1("sl")

        Loop


        For k = 0 To csbh_bkid

            ssql1 = "insert into 单据待处理导入明细 (业务类型,单据编号,bkid,条形码,数量,单价,折扣,金额,备注,数量2,码洋) values ("
            ssql1 = ssql1 & "'" & Replace(ywlx, "'", "''") & "'"
            ssql1 = ssql1 & ",'" & Replace(newdjbh, "'", "''") & "'"
            ssql1 = ssql1 & "," & bkid(k) & ""

            If Not IsNothing(rsck1) Then rsck1.Close()


            ' Price, discount, remark, barcode and 数量2 come from the row with the highest id for
            ' that bkid. 数量2 is copied from that row and not summed.
            CNmain.RunSql("select 单据编号,[bkid],条形码,[数量],[单价],[折扣],[金额],[备注],数量2,码洋 from 单据待处理导入明细 where bkid=" & bkid(k) & " and 单据编号 in (" + djbh_str + ") order by id desc ", rsck1)


            rsck1.Read()
            dj = 0 : zk = 0 : my = 0 : sy = 0
            bz = ""
            sl_new = 0 : sp_txm = ""

            dj = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(rsck1("单价"))
            zk = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(rsck1("折扣"))
            sl_new = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(rsck1("数量2"))
            bz = rsck1("备注").ToString
            sp_txm = rsck1("条形码").ToString

            If Not IsNothing(rsck1) Then rsck1.Close()

            ssql1 = ssql1 + ",'" & Replace(sp_txm, "'", "''") & "'"
            ssql1 = ssql1 + "," & rk_sl_bz(k)
            ' With a summed quantity of 3, a price of 20 and a discount of 0.8, this gives 60, and
            ' the next line gives 48. Each value is rounded through the LOA_Str_dj_xsd format.
            sy = CDec((rk_sl_bz(k) * dj).ToString(LOA_Str_dj_xsd))
            my = CDec((sy * zk).ToString(LOA_Str_dj_xsd))

            ssql1 = ssql1 & "," & dj & ""
            ssql1 = ssql1 & "," & zk & ""
            ' The discounted value goes into 金额, and the undiscounted quantity × price goes into
            ' 码洋, two values later.
            ssql1 = ssql1 & "," & my & ""
            ssql1 = ssql1 & ",'" & Replace(bz, "'", "''") & "'"
            ssql1 = ssql1 & "," & sl_new & ""
            ssql1 = ssql1 & "," & sy & ""
            ssql1 = ssql1 & ")"

            CNmain.RunSql(ssql1)

            hjsl = hjsl + rk_sl_bz(k)
            ' hjsy adds up the 金额 values and hjmy adds up the 码洋 values. Together with hjsl, these
            ' become the merged header's totals.
            hjsy = hjsy + my
            hjmy = hjmy + sy

        Next k

        If Not IsNothing(rsck1) Then rsck1.Close()

    End Sub

    ''' <summary>
    ''' Saves the "use the uploader as salesperson" option right away as 1 or 0 in the company
    ''' parameters, under the variable's own name.
    ''' </summary>
    Private Sub chkLOC_Int_wxxcx_pfxsd_zdr_set_ywy_Click(sender As System.Object, e As System.EventArgs) Handles chkLOC_Int_wxxcx_pfxsd_zdr_set_ywy.Click
        LOC_Int_wxxcx_pfxsd_zdr_set_ywy = IIf(chkLOC_Int_wxxcx_pfxsd_zdr_set_ywy.Checked = True, 1, 0)
        Call Mdl_读系统表.write_gsxx_simp_para("LOC_Int_wxxcx_pfxsd_zdr_set_ywy", LOC_Int_wxxcx_pfxsd_zdr_set_ywy.ToString)
    End Sub

    ''' <summary>
    ''' Opens the customer and supplier list form without blocking, so this form stays usable.
    ''' </summary>
    Private Sub btnset_Click(sender As System.Object, e As System.EventArgs) Handles btnset.Click
        Dim FRM As frmwxxcx_khgys_list
        FRM = New frmwxxcx_khgys_list
        If FRM Is Nothing OrElse FRM.IsDisposed Then
            Exit Sub
        End If
        FRM.Show()
    End Sub
End Class
