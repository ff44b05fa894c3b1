' Event handlers for the online-store order list form: stage buttons set curr_jd and rerun
' Find_sp, grid clicks load the clicked order's goods, and menu items act on the chosen orders.
' select_row_get fills the shared SELECT_ROW array from ticked 选取 rows, or else from the current
' row, and the handlers then loop over it. Handlers that act on orders first pass
' chck_order_oper_flag and, for most menu actions, the OC_Check_Ygqx permission. Option Compare
' Text makes string tests such as the 已收货 stage check compare in text mode.
Option Compare Text

Imports System.Threading ' 使用多线程
Imports AopSdk
Imports Newtonsoft.Json
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports System.Drawing.Printing
Imports F2FPayDll
Imports System.Security.Cryptography
Imports zxing
Imports zxing.QrCode
Imports zxing.qrcode.decoder
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.HY_wxxcx
Imports WindowsApplication1.MyYgxx
Partial Public Class frmset_hyxcx_order_list
    Inherits System.Windows.Forms.Form

#Region "加操作权限11111111111111111111111111111"

#End Region

    ''' <summary>
    ''' Each stage button sets curr_jd to its stage name and requeries. It exits while the form is
    ''' hidden, so no query runs then.
    ''' </summary>
    Private Sub btnjd_wait_rec_Click(sender As System.Object, e As System.EventArgs) Handles btnjd_wait_rec.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "待收货"
        ' Every stage button hides this checkbox, whichever stage it selects.
        chkalljd_already_end_no_disp.Visible = False
        Call Find_sp()
    End Sub
    Private Sub btnjd_wait_th_Click(sender As System.Object, e As System.EventArgs) Handles btnjd_wait_th.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "待提货"
        chkalljd_already_end_no_disp.Visible = False
        Call Find_sp()
    End Sub
    Private Sub btnjd_already_rec_Click(sender As System.Object, e As System.EventArgs) Handles btnjd_already_rec.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "已收货"
        chkalljd_already_end_no_disp.Visible = False
        Call Find_sp()
    End Sub
    Private Sub btnjd_already_cancel_Click(sender As System.Object, e As System.EventArgs) Handles btnjd_already_cancel.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "已取消"
        chkalljd_already_end_no_disp.Visible = False
        Call Find_sp()
    End Sub
    Private Sub btnjd_already_end_Click(sender As System.Object, e As System.EventArgs) Handles btnjd_already_end.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "已完结"
        chkalljd_already_end_no_disp.Visible = False
        Call Find_sp()
    End Sub
    Private Sub btnjd_sqqx_sqth_Click(sender As System.Object, e As System.EventArgs) Handles btnjd_sqqx_sqth.Click
        If Me.Visible = False Then Exit Sub
        curr_jd = "申请取消"
        chkalljd_already_end_no_disp.Visible = False
        Call Find_sp()
    End Sub

    ''' <summary>
    ''' A right-button release passes the grid and the screen mouse position to
    ''' proc_dgv_mouse_right. DGVgoodslist does the same below.
    ''' </summary>
    Private Sub DGV_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGV.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub
    Private Sub btndown_ssq_info_Click(sender As System.Object, e As System.EventArgs) Handles btndown_ssq_info.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' An empty return from down_ssq_info is treated as success: cmbshe is refilled and a
        ' notice is shown. Any other return shows nothing here.
        If Class_ocean.down_ssq_info(Class_ocean.SOFTID) = "" Then
            Call fill_cmbshe(cmbshe)
            MessageBox.Show("下载完成")
        End If
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    Private Sub BtnHelp_wxxcx_Click(sender As Object, e As EventArgs) Handles BtnHelp_wxxcx.Click

        Call Show_Help("微商城")
    End Sub

    ''' <summary>
    ''' With no current row, window_talk_open is still called, but with an empty card number.
    ''' </summary>
    Private Sub btntalk_Click(sender As System.Object, e As System.EventArgs) Handles btntalk.Click
        Dim hykh As String
        hykh = ""
        If IsNothing(DGV.CurrentRow) = False Then
            hykh = DGV.CurrentRow.Cells("会员卡号").Value.ToString
        End If

        window_talk_open(hykh)
    End Sub

    Private Sub FrmDOC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Windows.Forms.Keys.F3
                ' Each shortcut runs its button's handler only while that button is both enabled
                ' and visible, so a key can't bypass a disabled button.
                If btnmsgcent.Enabled = True And btnmsgcent.Visible = True Then Call btnmsgcent_Click(Me, Nothing)
            Case Windows.Forms.Keys.F5
                If btntalk.Enabled = True And btntalk.Visible = True Then Call btntalk_Click(Me, Nothing)

        End Select
    End Sub

#Region "订单列表操作"

    Private Sub DGV_DoubleClick(sender As Object, e As EventArgs) Handles DGV.DoubleClick

        ' A double-click reuses the view-order handler with Nothing arguments, so it behaves
        ' exactly like btnlooksp.
        Call btnlooksp_Click(Me, Nothing)

    End Sub


    Private Sub DGV_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.ColumnHeaderMouseClick
        ' Sorting is delegated to CLass_Dgv using only the clicked column index.
        CLass_Dgv.DGVColumnHeaderMouseClick(e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Shared by btnselect_open and btnhide. Both toggle the filter panel, and the arrow in the
    ''' text shows its state.
    ''' </summary>
    Private Sub btnselect_open_Click(sender As Object, e As EventArgs) Handles btnselect_open.Click, btnhide.Click

        If panselect.Visible = True Then
            panselect.Visible = False
            btnselect_open.Text = "筛选订单▲"

        Else
            panselect.Visible = True
            btnselect_open.Text = "筛选订单▼"
        End If


    End Sub

    ''' <summary>
    ''' Returns member card numbers from the highlighted grid rows. If none are highlighted, it
    ''' returns the current row's number. It returns Nothing when the operation check fails or there
    ''' is neither a selection nor a current row.
    ''' </summary>
    Private Function get_select_hykh() As String()

        If Me.chck_order_oper_flag(True) = False Then Return Nothing

        Dim had As Boolean
        had = False
        Dim hykh() As String
        Dim CNT As Integer
        CNT = -1
        hykh = Nothing
        ' The loop runs from the last row up, so the array is in reverse grid order: with rows 0
        ' and 2 selected, hykh = {row 2, row 0}. Duplicate card numbers are kept.
        For n = DGV.Rows.Count - 1 To 0 Step -1

            If DGV.Rows(n).Selected = True Then

                CNT += 1
                ReDim Preserve hykh(CNT)
                hykh(CNT) = DGV.Rows(n).Cells("会员卡号").Value.ToString
                had = True

            End If

        Next

        If had = False Then
            If IsNothing(DGV.CurrentRow) = False Then
                CNT += 1
                ReDim Preserve hykh(CNT)
                hykh(CNT) = DGV.CurrentRow.Cells("会员卡号").Value.ToString
            End If
        End If
        Return hykh

    End Function

    ''' <summary>
    ''' Sets the ByRef card and document numbers from the current row. On any failure both are left
    ''' as the caller set them, so callers start them at "" and test for that.
    ''' </summary>
    Private Sub get_simp_hykh(ByRef hykh As String, ByRef djbh As String)

        If Me.chck_order_oper_flag(True) = False Then Exit Sub

        If IsNothing(DGV.CurrentRow) = True Then
            MessageBox.Show("请先点击表格,选择订单!")
            Exit Sub
        End If

        hykh = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("会员卡号").Value.ToString)
        djbh = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("单据编号").Value.ToString)

    End Sub

#Region "订单的各种操作"

    Private Sub btnmsg_send_ytj_Click(sender As System.Object, e As System.EventArgs) Handles btnmsg_send_ytj.Click

        ' The context menu appears only after the permission check passes, at the cursor's screen
        ' position.
        If OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then Exit Sub

        ContextMenuStrip_msg.Show(MousePosition.X, MousePosition.Y)
    End Sub
    ''' <summary>
    ''' Rebuilds SELECT_ROW with one entry per distinct document number among rows ticked in 选取,
    ''' holding card number, stage and delivery mode. If none are ticked, the current row is used.
    ''' If nothing is found, SELECT_ROW stays Nothing, which every caller tests.
    ''' </summary>
    Private Sub select_row_get()

        ' Clears the array first, so a failed call never leaves the previous selection for callers
        ' to act on.
        SELECT_ROW = Nothing
        If Me.chck_order_oper_flag(True) = False Then Exit Sub
        Dim CNT As Integer
        CNT = -1

        Dim had As Boolean
        had = False


        SELECT_ROW = Nothing
        Dim JDname As String
        Dim djbh As String
        ' Starts at Count-2, so the last row is never collected; that row's 选取 click acts as the
        ' tick-all switch in DGV_CellMouseClick.
        For N = DGV.Rows.Count - 2 To 0 Step -1

            If DGV.Rows(N).Cells("选取").Value = True Then

                djbh = OC_DbFiledVal_Ret_StrVal(DGV.Rows(N).Cells("单据编号").Value.ToString)
                ' Rows with an empty document number are skipped and never counted.
                If IsNothing(djbh) = True Or djbh = "" Then Continue For

                Dim look As Boolean
                look = False
                ' A linear scan removes duplicates. With CNT at -1 the loop runs zero times, so
                ' the first ticked row is always added. If rows 5 and 2 share one document number,
                ' only row 5's data is stored.
                For m = 0 To CNT
                    If SELECT_ROW(m).order_djbh = djbh Then
                        look = True
                        Exit For
                    End If
                Next

                If look = False Then

                    CNT += 1
                    ReDim Preserve SELECT_ROW(CNT)
                    SELECT_ROW(CNT).order_djbh = djbh

                    SELECT_ROW(CNT).hykh = OC_DbFiledVal_Ret_StrVal(DGV.Rows(N).Cells("会员卡号").Value.ToString)

                    SELECT_ROW(CNT).jdname = OC_DbFiledVal_Ret_StrVal(DGV.Rows(N).Cells("进度").Value.ToString)
                    SELECT_ROW(CNT).psmode = OC_DbFiledVal_Ret_StrVal(DGV.Rows(N).Cells("配送方式").Value.ToString)

                    had = True
                End If

            End If

        Next

        If had = False Then

            If Not IsNothing(DGV.CurrentRow) Then

                Dim cur_djbh As String = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("单据编号").Value.ToString)
                ' A current row with an empty document number exits with no message, leaving
                ' SELECT_ROW Nothing.
                If IsNothing(cur_djbh) = True Or cur_djbh = "" Then Exit Sub

                CNT += 1
                ReDim Preserve SELECT_ROW(CNT)
                SELECT_ROW(CNT).order_djbh = cur_djbh
                SELECT_ROW(CNT).hykh = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("会员卡号").Value.ToString)
                SELECT_ROW(CNT).jdname = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("进度").Value.ToString)
                SELECT_ROW(CNT).psmode = OC_DbFiledVal_Ret_StrVal(DGV.CurrentRow.Cells("配送方式").Value.ToString)

                had = True

            End If

        End If

        ' CNT is still -1 only when no row qualified.
        If CNT = -1 Then
            MessageBox.Show("请先选表格的单据!")
            Exit Sub
        End If


    End Sub

    Private Sub 发送活动消息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 发送活动消息ToolStripMenuItem.Click

        ' The card array may be Nothing; the dialog is shown only if the new form was not already
        ' disposed during construction.
        Dim msg As New frmset_hyxcx_msgcent_send(Me.get_select_hykh())

        If msg Is Nothing OrElse msg.IsDisposed Then Exit Sub
        msg.ShowDialog()
    End Sub

    Private Sub 查看客户消息历史ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 查看客户消息历史ToolStripMenuItem.Click
        Dim hykh As String = ""
        Dim djbh As String = ""
        Call Me.get_simp_hykh(hykh, djbh)
        ' Both numbers must be non-empty, though only the card number is used to open the history.
        If hykh = "" Or djbh = "" Then Exit Sub

        window_msgcent_history_open(hykh)

    End Sub
#End Region

#End Region
    Private Sub btnmsgcent_Click(sender As System.Object, e As System.EventArgs) Handles btnmsgcent.Click
        window_msgcent_list_open()
    End Sub

    Private Sub btnfind2_Click(sender As System.Object, e As System.EventArgs) Handles btnfind2.Click
        Call Find_sp()

    End Sub
    Private Sub DGVgoodslist_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGVgoodslist.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call proc_dgv_mouse_right(sender, e, MousePosition, "")
        End If
    End Sub

    Private Sub DGV_MouseClick(sender As Object, e As MouseEventArgs) Handles DGV.MouseClick

        ' Only a left click with a current row, after a passing check, loads the goods list. The
        ' check is called with False here, unlike the True used elsewhere.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        If IsNothing(DGV.CurrentRow) = True Then Exit Sub

        If Me.chck_order_oper_flag(False) = False Then Exit Sub

        Dim djbh As String = DGV.CurrentRow.Cells("单据编号").Value.ToString
        Dim hykh As String = DGV.CurrentRow.Cells("会员卡号").Value.ToString
        Dim jdname As String = DGV.CurrentRow.Cells("进度").Value.ToString

        ' The label reads card number, stage and document number, joined by full-width commas.
        lbmx_djbh_hykh.Text = hykh & "，" & jdname & "，" & djbh

        Call load_goodslist(djbh)

    End Sub
    Private Sub DGV_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseClick
        ' Header clicks (index -1) and clicks on any column but 选取 are ignored.
        If e.ColumnIndex = -1 Then Exit Sub

        If e.RowIndex = -1 Then Exit Sub

        If DGV.Columns(e.ColumnIndex).Name <> "选取" Then Exit Sub

        ' A DBNull cell counts as unticked and becomes True; otherwise the value is inverted.
        If IsDBNull(DGV.Rows(e.RowIndex).Cells("选取").Value) = True Then

            DGV.Rows(e.RowIndex).Cells("选取").Value = True
        Else
            DGV.Rows(e.RowIndex).Cells("选取").Value = Not DGV.Rows(e.RowIndex).Cells("选取").Value
        End If

        Dim chk As Boolean = DGV.Rows(e.RowIndex).Cells("选取").Value
        ' When the clicked row is the last one, its new value is copied to all rows. With 5 rows
        ' and row 4 just ticked, all five become True.
        If e.RowIndex = DGV.Rows.Count - 1 Then
            For n As Integer = 0 To DGV.Rows.Count - 1
                DGV.Rows(n).Cells("选取").Value = chk
            Next
        End If

    End Sub
    ''' <summary>
    ''' Builds a fixed-column table of the order's goods from ORDER_INFO after Order_info_read, then
    ''' binds it to DGVgoodslist. If the read fails, or ORDER_INFO is Nothing, a message is shown
    ''' and the whole form closes.
    ''' </summary>
    Private Sub load_goodslist(ByVal djbh As String)

        '读取订单货品信息到表格
        Dim Class_DGV_goods As New Class_SQLRD_DT_DGV

        Dim dr As DataRow
        Dim dt As New DataTable

        dt.Columns.Add("bkid", GetType(Long))
        dt.Columns.Add("条形码", GetType(String))
        dt.Columns.Add("品名", GetType(String))
        dt.Columns.Add("单位", GetType(String))
        dt.Columns.Add("订购规格", GetType(String))
        dt.Columns.Add("单价", GetType(Decimal))
        dt.Columns.Add("折扣", GetType(Decimal)) 'decimal
        dt.Columns.Add("售价", GetType(Decimal))
        dt.Columns.Add("数量", GetType(Decimal))
        dt.Columns.Add("金额", GetType(Decimal))
        dt.Columns.Add("减免金额", GetType(Decimal))
        dt.Columns.Add("实收金额", GetType(Decimal))
        dt.Columns.Add("备注", GetType(String))
        dt.Columns.Add("出版社", GetType(String))
        dt.Columns.Add("版次", GetType(String))
        dt.Columns.Add("著作", GetType(String))
        dt.Columns.Add("库位", GetType(String))

        ' A Nothing or empty document number skips the read, so an empty table is bound and the
        ' goods grid is cleared.
        If IsNothing(djbh) = False Then
            If djbh <> "" Then

                If Order_info_read(djbh) = False Then
                    MessageBox.Show("订单读取失败!")
                    Me.Close()
                    Exit Sub
                End If

                If IsNothing(ORDER_INFO) = True Then
                    MessageBox.Show("订单读取失败!")
                    Me.Close()
                    Exit Sub
                End If

                If IsNothing(ORDER_INFO.goodslist) = False Then

                    ' goodslist is walked as an array from index 0 to its upper bound, giving one
                    ' table row per item.
                    For n As Integer = 0 To ORDER_INFO.goodslist.GetUpperBound(0)
                        With ORDER_INFO.goodslist(n)

                            dr = dt.NewRow

                            dr("bkid") = .bkid

                            dr("条形码") = .txm
                            dr("品名") = .cpname
                            dr("单位") = .dw
                            dr("订购规格") = .ggmc
                            dr("备注") = .bz

                            dr("单价") = .soudj
                            dr("折扣") = .zk

                            dr("售价") = .zhdj
                            dr("数量") = .num
                            dr("金额") = .spsoumoney
                            dr("减免金额") = .spdecmoney
                            dr("实收金额") = .spssmoney

                            dr("出版社") = .cbs
                            dr("著作") = .zhuzuo
                            dr("版次") = .bc

                            ' The storage location is looked up per item from its bkid and the
                            ' current store name.
                            dr("库位") = class_kw.SP_get_kwmc_str(.bkid, OC_Curr_StoreName)

                            dt.Rows.Add(dr)

                        End With
                    Next

                End If

            End If
        End If

        Class_DGV_goods.T_Dt = dt
        Class_DGV_goods.T_Dgv = DGVgoodslist

        ' No total columns or total text are configured, so the goods grid shows no sums.
        Class_DGV_goods.T_Sumcol_Text = ""
        Class_DGV_goods.T_Sumcol_hjcols = New String() {}

        Class_DGV_goods.T_Add_NO = True


        Class_DGV_goods.T_RowHeadersVisible = True

        ' The table name joins form and grid names, e.g. "frmset_hyxcx_order_list.DGVgoodslist".
        Class_DGV_goods.T_table_Name = Me.Name & "." & DGVgoodslist.Name
        Class_DGV_goods.OC_Dt_To_Dgv()

    End Sub
    ''' <summary>
    ''' The view button and every listed order menu item all open Look_dj for the current row's
    ''' document number. The list and order counts are reread after it returns.
    ''' </summary>
    Private Sub btnlooksp_Click(sender As System.Object, e As System.EventArgs) Handles btnlooksp.Click, 调整收货地址自提地址ToolStripMenuItem.Click, 调价ToolStripMenuItem.Click, 订单退货ToolStripMenuItem.Click, 订单取消ToolStripMenuItem.Click, 删除订单ToolStripMenuItem.Click, 拒绝退货拒绝取消ToolStripMenuItem.Click, 订单同意取消同意退货ToolStripMenuItem.Click
        If DGV.Rows.Count = 0 Then Exit Sub

        If IsNothing(DGV.CurrentRow) = False Then

            If Me.chck_order_oper_flag(True) = False Then Exit Sub

            Dim djbh As String = DGV.CurrentRow.Cells("单据编号").Value.ToString
            Call Look_dj(djbh)

            Call Find_sp()

            Call disp_order_num()


        End If

    End Sub

    Private Sub 进度已完结单个订单ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 进度已完结单个订单ToolStripMenuItem.Click

        Try

            ' Unlike the message handlers, selection runs before the permission check, so the
            ' "select first" message can show before a permission refusal.
            Call Me.select_row_get()

            If IsNothing(SELECT_ROW) = True Then Exit Sub

            If OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then Exit Sub

            ' Every selected order must be at stage 已收货. The first one that isn't stops the whole
            ' batch before any change.
            For n As Integer = 0 To SELECT_ROW.GetUpperBound(0)
                If SELECT_ROW(n).jdname <> "已收货" Then
                    MessageBox.Show("订单：【" & SELECT_ROW(n).order_djbh & "】的当前进度不是：【已收货】，不可以完结操作！")
                    Exit Sub
                End If
            Next


            If MessageBox.Show("您确认要将选中订单的状态更新为【已完结】吗?" & vbCrLf & "完结后:会生成零售记录，不可再取消和退货。", "完结订单", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            For n As Integer = 0 To SELECT_ROW.GetUpperBound(0)
                ' Orders are processed in SELECT_ROW order. The first False from proc stops the
                ' rest, but the list is still requeried.
                If proc(SELECT_ROW(n).order_djbh) = False Then Exit For
            Next

            Me.Cursor = Windows.Forms.Cursors.Default
            Call Find_sp()

        Catch ex As Exception
            ' After an exception the cursor is restored but Find_sp is skipped, so the grid may
            ' show stale stages.
            Me.Cursor = Windows.Forms.Cursors.Default
            MessageBox.Show("订单更新进度到【已完结】失败!" & vbCrLf & ex.Message)


        End Try

    End Sub

    Private Sub 发送订单已受理消息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 发送订单已受理消息ToolStripMenuItem.Click

        If OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then Exit Sub

        Call Me.select_row_get()

        If IsNothing(SELECT_ROW) = True Then Exit Sub

        ' Since + binds tighter than &, the count is GetUpperBound(0)+1, so 3 selected orders show
        ' 3.
        If MessageBox.Show("您现在要向选中的【" & SELECT_ROW.GetUpperBound(0) + 1 & "】张订单的这些客户发送【订单已受理】消息吗?", "发送消息", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        For n As Integer = 0 To SELECT_ROW.GetUpperBound(0)
            ' The first failed send stops the loop and skips the "sent" notice; earlier messages
            ' are already sent.
            If msgcent_send("订单已受理", SELECT_ROW(n).hykh, SELECT_ROW(n).order_djbh, "", "") = False Then Exit Sub
        Next
        MessageBox.Show("消息已发送!")

    End Sub

    Private Sub 发送订单已调价消息ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 发送订单已调价消息ToolStripMenuItem.Click

        If OC_Check_Ygqx("微商城_订单_其它操作", True, "") = False Then Exit Sub

        Call Me.select_row_get()

        If IsNothing(SELECT_ROW) = True Then Exit Sub

        If MessageBox.Show("您现在要向选中的【" & SELECT_ROW.GetUpperBound(0) + 1 & "】张订单的这些客户发送【订单已调价】消息吗?", "发送消息", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
        For n As Integer = 0 To SELECT_ROW.GetUpperBound(0)
            ' As with the 已受理 message, sending stops at the first failure, and the "sent" notice
            ' appears only when all succeed.
            If msgcent_send("订单已调价", SELECT_ROW(n).hykh, SELECT_ROW(n).order_djbh, "", "") = False Then Exit Sub
        Next
        MessageBox.Show("消息已发送!")

    End Sub


#Region "窗体声明"

#End Region

End Class
