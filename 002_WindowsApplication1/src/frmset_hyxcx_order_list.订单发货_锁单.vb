' Handles this order list's menu actions: moving selected orders to their next progress stage,
' completing every received order and refreshing item sales totals, showing the line items of the
' highlighted order, and locking or unlocking orders. Each action follows the same order of steps.
' It gathers the selected rows, checks the staff permission or the statistics-mode flag, and asks
' the user to confirm. It then calls the HY_wxxcx routines once per order and reloads the list
' through Find_sp. Option Compare Text makes the progress and delivery-mode string comparisons
' text-based and case-insensitive.
Option Compare Text

Partial Public Class frmset_hyxcx_order_list
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one selected row's order number, member card number, progress name and delivery mode.
    ''' </summary>
    Structure select_info_struc '选择行结构定义表
        Dim order_djbh As String
        Dim hykh As String
        Dim jdname As String
        Dim psmode As String
    End Structure
    ''' <summary>
    ''' Two menu items share this handler, so the action is picked from the first selected row's
    ''' progress and delivery mode, not from the item clicked. 待发货 with 配送/快递 ships the orders, 待发货
    ''' with 自提 moves them to 待提货, 待收货/待提货 with 配送/快递 moves them to 已收货, and 待提货 with 自提 moves them
    ''' to 已提货.
    ''' </summary>
    Private Sub 订单发货或订单待自提ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 订单发货或订单待自提ToolStripMenuItem.Click, 进度已收货已提货ToolStripMenuItem.Click
        Dim chg_order_djbh() As String
        Dim chg_order_hykh() As String
        Dim chg_jdname() As String
        Dim chg_Psmode() As String
        Dim jd As frmset_hyxcx_order_jd_chg
        Dim s As String
        Dim gc, kc As Integer


        select_row_get()
        If IsNothing(SELECT_ROW) = True Then Exit Sub

        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then Exit Sub


        '先检查选中的订单配送方式是否相同
        For gc = 0 To SELECT_ROW.GetUpperBound(0) - 1
            ' Comparing each row with the next makes every selected row share row 0's delivery
            ' mode; with a single row the loop body never runs.
            If SELECT_ROW(gc).psmode <> SELECT_ROW(gc + 1).psmode Then
                MessageBox.Show("选中操作订单的配送方式要求相同")
                Exit Sub
            End If
        Next

        '-------------------
        chg_order_djbh = Nothing
        chg_order_hykh = Nothing
        chg_jdname = Nothing
        chg_Psmode = Nothing

        ' All four arrays get SELECT_ROW's upper bound, so one index names the same order in each;
        ' three selected rows give bound 2 and arrays of length 3.
        ReDim chg_order_djbh(SELECT_ROW.GetUpperBound(0))
        ReDim chg_order_hykh(SELECT_ROW.GetUpperBound(0))
        ReDim chg_jdname(SELECT_ROW.GetUpperBound(0))
        ReDim chg_Psmode(SELECT_ROW.GetUpperBound(0))

        For kc = 0 To SELECT_ROW.GetUpperBound(0)
            chg_order_djbh(kc) = SELECT_ROW(kc).order_djbh
            chg_order_hykh(kc) = SELECT_ROW(kc).hykh
            chg_jdname(kc) = SELECT_ROW(kc).jdname
            chg_Psmode(kc) = SELECT_ROW(kc).psmode
        Next

        '---------------
        gc = 7 '-默认选套的是待收货项
        s = ""
        '多单发货
        If SELECT_ROW(0).jdname = "待发货" And (SELECT_ROW(0).psmode = "配送" Or SELECT_ROW(0).psmode = "快递") Then
            For kc = 0 To SELECT_ROW.GetUpperBound(0)
                ' If any order fails the progress recheck, the list is reloaded and the whole
                ' batch is abandoned before anything changes.
                If HY_wxxcx.mdl_wxxcx_hy_para.order_check_jd(SELECT_ROW(kc).order_djbh, "待发货", "") = False Then Find_sp() : Exit Sub
            Next
            s = "您现在要将选中的【" & CStr(SELECT_ROW.GetUpperBound(0) + 1) & "】张订单的进行【发货】操作吗?" & vbCrLf & vbCrLf & _
                "发货后,订单的进度更新为【待收货】"
        End If
        If SELECT_ROW(0).jdname = "待发货" And SELECT_ROW(0).psmode = "自提" Then
            For kc = 0 To SELECT_ROW.GetUpperBound(0)
                If HY_wxxcx.mdl_wxxcx_hy_para.order_check_jd(SELECT_ROW(kc).order_djbh, "待发货", "") = False Then Find_sp() : Exit Sub
            Next
            s = "您现在要将选中的【" & CStr(SELECT_ROW.GetUpperBound(0) + 1) & "】张订单的进度更新为【待提货】吗?" & vbCrLf & vbCrLf & _
                "客户看到【待提货】进度的订单表示可以来提货了"
        End If
        ' A 待提货 order with 配送 or 快递 also lands here, so the recheck accepts either of the two
        ' progress values.
        If (SELECT_ROW(0).jdname = "待收货" Or SELECT_ROW(0).jdname = "待提货") And (SELECT_ROW(0).psmode = "配送" Or SELECT_ROW(0).psmode = "快递") Then
            For kc = 0 To SELECT_ROW.GetUpperBound(0)
                If HY_wxxcx.mdl_wxxcx_hy_para.order_check_jd(SELECT_ROW(kc).order_djbh, "待收货", "待提货") = False Then Find_sp() : Exit Sub
            Next
            s = "您现在要将选中的【" & CStr(SELECT_ROW.GetUpperBound(0) + 1) & "】张订单的进度更新为【已收货】吗?"
        End If
        If SELECT_ROW(0).jdname = "待提货" And SELECT_ROW(0).psmode = "自提" Then
            For kc = 0 To SELECT_ROW.GetUpperBound(0)
                If HY_wxxcx.mdl_wxxcx_hy_para.order_check_jd(SELECT_ROW(kc).order_djbh, "待提货", "") = False Then Find_sp() : Exit Sub
            Next
            s = "您现在要将选中的【" & CStr(SELECT_ROW.GetUpperBound(0) + 1) & "】张订单的进度更新为【已提货】吗?"
        End If


        ' s stays empty when no case above matched, for example an order already 已收货, and the
        ' handler quits without a prompt.
        If s = "" Then Exit Sub
        If MessageBox.Show(s, "进度更新", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub



        ' The dialog receives the four parallel arrays and does the update; the list is reloaded
        ' after it closes, whatever the dialog did.
        jd = New frmset_hyxcx_order_jd_chg(chg_order_djbh, chg_order_hykh, chg_jdname, chg_Psmode)
        jd.ShowDialog()
        jd.Dispose()

        Me.Find_sp()

    End Sub


    ''' <summary>
    ''' Returns False while statistics display mode is checked; callers pass prompt_flag False to
    ''' skip the message, as keyboard navigation does.
    ''' </summary>
    Private Function chck_order_oper_flag(Optional ByVal prompt_flag As Boolean = True) As Boolean '检查订单操作标志

        If Optdispmode_tj.Checked = True Then
            If prompt_flag = True Then MessageBox.Show("商品统计模式,不能操作单据")
            Return False
        End If


        Return True
    End Function
    Private Sub 进度已完结所有已收货已提货的订单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 进度已完结所有已收货已提货的订单ToolStripMenuItem.Click
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim s As String = ""
        '将所有已收货的订单更新为已完结
        Dim i As Integer
        Dim djbh() As String = Nothing
        Dim jd() As String = Nothing
        Dim kc As Integer

        If Me.chck_order_oper_flag() = False Then Exit Sub


        If MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then Exit Sub

        If MessageBox.Show("您确认要将所有订单进度为【已收货】状态的更新为【已完结】吗?" & vbCrLf _
                           & "完结后:会生成零售记录，不可再取消和退货。", "完结订单", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            ' i starts at -1 so it ends as the last filled index; with no 已收货 rows it stays -1 and
            ' the completion loop never runs.
            i = -1
            s = "select 单据编号,进度 from 微商城_订单总表 where 进度 ='已收货'"
            CNmain.RunSql(s, dr)

            While dr.Read = True
                i = i + 1
                ' Both arrays grow by one per row read, keeping each order number aligned with its
                ' progress.
                ReDim Preserve djbh(i)
                ReDim Preserve jd(i)

                djbh(i) = dr("单据编号").ToString()
                jd(i) = dr("进度").ToString()

            End While

            For kc = 0 To i

                ' Each order is rechecked as still 已收货 before completion. On the first failure the
                ' loop stops. Orders already completed stay completed, and sales totals are still
                ' recalculated.
                If HY_wxxcx.mdl_wxxcx_hy_para.order_check_jd(djbh(kc), jd(kc), "") = False Then Exit For

                ' proc completes one order; a False return stops the remaining orders.
                If HY_wxxcx.mdl_wxxcx_hy_para.proc(djbh(kc)) = False Then Exit For
            Next

            ' The whole list read from the database is passed, not only the orders completed
            ' before any early stop.
            Call proc_order_sp_alreadysaleNum(djbh)
            '成功完结加载看看
            Find_sp()
        Catch ex As Exception
            MessageBox.Show("进度已完结操作失败:" & vbCrLf & ex.Message)
            Me.Cursor = Cursors.Default
        Finally
            If IsNothing(dr) = False Then dr.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Builds an IN list of the orders, loads the distinct bkid of their line items into the [单据]
    ''' table, sums 库存动态表 quantities for the two business types per bkid, and writes each sum,
    ''' negated, into bookinfo.总销售数量. For example, {"A1","B'2"} becomes " in ('A1','B''2')" once the
    ''' trailing comma is trimmed.
    ''' </summary>
    Private Sub proc_order_sp_alreadysaleNum(djbh As String())
        Dim s, where_djbh As String
        Dim rs As OleDb.OleDbDataReader = Nothing
        Dim i As Integer
        s = ""
        where_djbh = ""

        Try

            For i = 0 To djbh.GetUpperBound(0)
                where_djbh = where_djbh & "'" & djbh(i).Replace("'", "''") & "',"
            Next
            where_djbh = where_djbh.Trim(",")
            where_djbh = " in (" & where_djbh & ")"


            '1.清空临时表[单据],记录要操作单据的bkid

            s = "delete * from [单据]"
            ' Emptying [单据] first keeps bkid values from an earlier run out of the totals.
            CNmain.RunSql(s, rs)

            s = "insert into [单据] (bkid,数量,单价,折扣,备注)" & _
                " select distinct bkid,0 as 数量,0 as 单价,0 as 折扣,'' as 备注" & _
               " from 微商城_订单明细表  " & _
               " where 单据编号 " & where_djbh
            CNmain.RunSql(s, rs)

            '2.累计sp总销售数量
            s = "select bkid,sum(数量) as hjsl from 库存动态表 " & _
                " where 业务  in ('" & YwDj_Type.Pf_zsd & "','" & YwDj_Type.Lsd & "')" & _
                " and bkid in ( select bkid from [单据])" & _
                "  group by bkid"
            CNmain.RunSql(s, rs)


            While rs.Read = True
                ' A failed update for one book is swallowed so the remaining books are still
                ' updated.
                Try
                    ' The sum is multiplied by -1 before it is stored: an hjsl of -5 is written as
                    ' 5.
                    s = "update bookinfo set 总销售数量= " & CStr(MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(rs.Item("hjsl")) * -1) & _
                        " where bkid=" & MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(rs.Item("bkid")) & ""
                    CNmain.RunSql(s)
                Catch ex As Exception
                End Try
            End While

        Catch ex As Exception
            ' Failures are written to the system log with the current time and OC_Curr_Gh, not
            ' shown to the user.
            MyProg.Mdl_公共子程序.Sysrec_Add(Now(), OC_Curr_Gh, "订单进度完结-更新累计总销售数量失败:" & ex.Message)
        Finally
            If IsNothing(rs) = False Then rs.Close()
        End Try

    End Sub

    Private Sub btnoper_Click(sender As Object, e As EventArgs) Handles btnoper.Click
        ' Opens the context menu at the mouse position, which exposes the handlers in this file.
        Me.ContextMenuStrip1.Show(MousePosition.X, MousePosition.Y)

    End Sub

    Private Sub btnsp_dgvset_Click(sender As Object, e As EventArgs) Handles btnsp_dgvset.Click
        Dim frmx As frmDgvMenu
        frmx = New frmDgvMenu(Me, DGVgoodslist, "", Nothing, Nothing)
        frmx.Left = MousePosition.X
        frmx.Top = MousePosition.Y
        frmx.ShowDialog()
        frmx.Dispose()

    End Sub
    ''' <summary>
    ''' Runs on KeyUp, after the grid has moved its current row, so the label and goods list show
    ''' the order the arrow key moved to.
    ''' </summary>
    Private Sub DGV_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV.KeyUp


        If IsNothing(DGV.CurrentRow) = True Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Down, Keys.Up
                '刷新goodlist中的数据
                If IsNothing(DGV.CurrentRow) = False Then
                    '检查
                    If Me.chck_order_oper_flag(False) = False Then Exit Sub

                    Dim djbh, hykh, jd As String
                    djbh = DGV.CurrentRow.Cells("单据编号").Value.ToString()
                    hykh = DGV.CurrentRow.Cells("会员卡号").Value.ToString()
                    jd = DGV.CurrentRow.Cells("进度").Value.ToString()
                    lbmx_djbh_hykh.Text = hykh & "，" & jd & "，" & djbh

                    Call load_goodslist(djbh)
                End If
        End Select

    End Sub

#Region "锁单"
    ''' <summary>
    ''' The value 1 sets the lock; the prompt states that locked orders cannot be cancelled by the
    ''' customer.
    ''' </summary>
    Private Sub 锁单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 锁单ToolStripMenuItem.Click
        If MsgBox("您确认要将选中的订单进行【锁单】吗？" & vbCrLf & vbCrLf _
                  & "锁单后客户将不可以申请取销订单", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        lock_dj(1)
    End Sub

    Private Sub 撤销锁单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 撤销锁单ToolStripMenuItem.Click
        If MsgBox("您确认要将选中的订单进行【撤消锁单】吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The value 0 clears the lock.
        lock_dj(0)
    End Sub

    ''' <summary>
    ''' Collects the order numbers of ticked rows, or of the current row when none is ticked, and
    ''' removes those rows from the grid. It then writes the lock value for each order.
    ''' </summary>
    Private Sub lock_dj(ByVal set_dj_lock_val As Integer)
        Dim selected_djbh() As String
        Dim b_have_sel As Integer
        Dim g As Integer
        Dim k As Integer
        Dim chk_true_flag As Boolean = False

        If Me.chck_order_oper_flag() = False Then Exit Sub

        selected_djbh = Nothing
        ' An empty array paired with b_have_sel = -1 means nothing has been collected yet.
        ReDim selected_djbh(-1)

        b_have_sel = -1

        ' The loop walks backwards so RemoveAt does not shift rows still to be visited; starting
        ' at Count - 2 leaves the grid's last row unexamined.
        For g = DGV.Rows.Count - 2 To 0 Step -1
            If DGV.Rows(g).Cells("选取").Value = True Then
                b_have_sel = b_have_sel + 1
                ReDim Preserve selected_djbh(b_have_sel)
                selected_djbh(b_have_sel) = DGV.Rows(g).Cells("单据编号").Value.ToString()
                ' Ticked rows leave the grid before the database is updated; the grid is reloaded
                ' if the lock update below fails.
                DGV.Rows.RemoveAt(g)
                chk_true_flag = True
            End If
        Next

        If chk_true_flag = False Then

            ' Falls back to the current row only when no row was ticked.
            If Not DGV.CurrentRow Is Nothing Then
                b_have_sel = b_have_sel + 1
                ReDim Preserve selected_djbh(b_have_sel)
                selected_djbh(b_have_sel) = DGV.CurrentRow.Cells("单据编号").Value.ToString()
                DGV.Rows.Remove(DGV.CurrentRow)
                chk_true_flag = True

            End If
        End If

        For k = 0 To b_have_sel
            ' The first failed update reloads the list and stops; orders updated before it keep
            ' their new lock value.
            If HY_wxxcx.mdl_wxxcx_hy_para.order_update_lock_val(selected_djbh(k), set_dj_lock_val) = False Then Find_sp() : Exit Sub
        Next


        ' chk_true_flag is False only when nothing was ticked and there was no current row.
        If chk_true_flag = True Then
            MsgBox("操作完成！", MsgBoxStyle.Information)
            Exit Sub
        Else
            MsgBox("您还没有选中单据", MsgBoxStyle.OkOnly)
        End If
    End Sub

#End Region
End Class
