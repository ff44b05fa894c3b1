' Runs the member side of the retail checkout form: entering or clearing a member card, repricing
' grid rows, computing member points, deleting sold items, opening the cash drawer and recording
' pickups against a book pre-order. A card from the dialog or zzsy_input_hykh flows through
' proc_btn_input_hykh, then Input_HY, then NewHy_ReComput_DjANDZk. Each changed row is reported to
' JE_Row_Chg with its old quantity and amount, then Check_HD re-evaluates promotions and
' JE_Row_Chg(5) refreshes totals; deletions end the same way. The methods share the DGV grid,
' lbhykh holding the current card, txtdjbh holding the sale number, and module-level settings.
' Option Compare Text makes string = and <> ignore case, which affects payment-name and
' promotion-name matching.
Option Compare Text

Imports WindowsApplication1.Mdl_全局变量
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyDJ.Mdl_金额_收款单_付款单
Imports WindowsApplication1.Mdl_数据库相关
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.MyDevice.Mdl_硬件接口
Imports WindowsApplication1.MyHD.Mdl_零售活动

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False without opening when LOC_Int_useqx is 0; opens unconditionally when
    ''' LOC_Int_Qtls_Jsfs_OpenCash_Use is 0; otherwise opens only if some payment's name equals one
    ''' of three configured names. Example: configured "现金","","" with payments "现金","银行卡" matches
    ''' at index 0, so the drawer opens and True is returned.
    ''' </summary>
    Private Function JS_opencash(ByVal jsfs() As frmqt_jywc.QtJs_struc) As Boolean
        Dim i As Integer
        Dim have_it As Boolean

        If LOC_Int_useqx = 0 Then Return False

        If LOC_Int_Qtls_Jsfs_OpenCash_Use = 0 Then
            OPEN_CASH("", "")
            Return True
        End If
        ' A Nothing payment array only matters when the per-method rule is on, and then no drawer
        ' opens.
        If IsNothing(jsfs) Then Return False

        have_it = False
        For i = 0 To jsfs.GetUpperBound(0)
            ' The <> "" tests stop an empty configured slot from matching a payment whose name is
            ' also empty.
            If jsfs(i).name = LOC_Str_Qtls_Jsfs_OpenCash_1 And LOC_Str_Qtls_Jsfs_OpenCash_1 <> "" Then
                have_it = True
                Exit For
            ElseIf jsfs(i).name = LOC_Str_Qtls_Jsfs_OpenCash_2 And LOC_Str_Qtls_Jsfs_OpenCash_2 <> "" Then
                have_it = True
                Exit For
            ElseIf jsfs(i).name = LOC_Str_Qtls_Jsfs_OpenCash_3 And LOC_Str_Qtls_Jsfs_OpenCash_3 <> "" Then
                have_it = True
                Exit For
            End If
        Next
        If have_it = True Then
            OPEN_CASH("", "")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs only when the sale picks up a pre-order (Sjyd_Djbh set) and is not a return. Each row's
    ''' quantity is added to that order's taken quantity, capped at what remains, and the header is
    ''' stamped with this sale number and time. Returns True when there is nothing to do or every
    ''' step succeeded; any exception shows a message and returns False.
    ''' </summary>
    Private Function Sjyd_Proc() As Boolean
        Dim RsTemp As OleDb.OleDbDataReader = Nothing
        Dim _bkid As Long
        Dim _GrdRow As DataGridViewRow
        Dim _yqsl As Decimal
        Dim _rs As IDataReader
        Dim _new_qhsj As DateTime
        Dim _djbh_sql As String

        Try
            If Sjyd_Djbh = "" Then Return True

            If optth.Checked = True Then Return True

            ' Doubling single quotes lets the order number sit inside the SQL literal; bkid and
            ' quantities are numeric and are inserted as they are.
            _djbh_sql = Replace(Sjyd_Djbh, "'", "''")

            For Each _GrdRow In DGV.Rows
                _bkid = _GrdRow.Cells("bkid").Value
                _yqsl = _GrdRow.Cells("数量").Value

                ' Only detail lines still short of their ordered quantity match; no row means
                ' nothing is left to take for this item, so it is skipped.
                SqlStr = "select 数量-已取数量 as 剩余数量 from 图书预订明细表 where 单据编号='" & _djbh_sql & "' and 已取数量<数量 and bkid=" & _bkid

                ' The reader comes back through _rs and is assigned back into RsTemp before it is
                ' read.
                _rs = RsTemp
                CNmain.RunSql(SqlStr, _rs)
                RsTemp = _rs


                If RsTemp.HasRows = True Then
                    RsTemp.Read()

                    ' Example: 5 sold, 10 ordered, 7 already taken gives 3 remaining, so only 3 is
                    ' added and the taken quantity never passes the ordered one.
                    If _yqsl > RsTemp.Item("剩余数量") Then _yqsl = RsTemp.Item("剩余数量")

                    SqlStr = "update 图书预订明细表 set  已取数量=已取数量 + " & _yqsl & " where 单据编号='" & _djbh_sql & "' and 已取数量<数量 and bkid=" & _bkid
                    CNmain.RunSql(SqlStr)

                    ' The header gets the same capped amount, so its taken quantity accumulates
                    ' over all rows of the order.
                    SqlStr = "update 图书预订总表 set  已取数量=已取数量 + " & _yqsl & " where 单据编号='" & _djbh_sql & "'"
                    CNmain.RunSql(SqlStr)
                End If
            Next


            _new_qhsj = Now
            SqlStr = "update 图书预订总表 set  取货零售单号='" & Replace(txtdjbh.Text, "'", "''") & "',取货时间='" & _new_qhsj.ToString(OC_format_DateTime) & "' where 单据编号='" & _djbh_sql & "'"
            CNmain.RunSql(SqlStr)

            ' Called only after all quantity and header updates above have run.
            SJYD.sjyd.Tui_DJ(Sjyd_Djbh)

            SJYD.sjyd.JD_Update(Sjyd_Djbh, "")

            Return True
        Catch ex As Exception
            MessageBox.Show("更新图书预订单:" & Sjyd_Djbh & " 的已取数量失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counts only rows flagged 积分商品. Rows are skipped when they carry a discount and
    ''' LOA_Int_JF_Zksp_Nojf is 1, or have a promotion name and LOA_Int_JF_lshdsp_Nojf is 1. Mode 0
    ''' sums amounts and divides once by LOA_Sng_hyjf_Hsmode_0_je; mode -1 divides each row by its
    ''' item ratio; mode 1 divides by the card's ratio; a ratio of 0 or less adds nothing.
    ''' </summary>
    Private Function Comput_spjf(ByVal Use_Hyjs_hjje As Decimal) As Decimal    '计算积分
        Dim _GrdRow As DataGridViewRow
        Dim _jf_hjje As Decimal '计算积分的商品合计金额
        Dim Result_jf As Decimal '最终的积分
        Dim _spjf_bl As Decimal
        Dim _yingshou_hjje As Decimal
        Dim _sp_ji_fen As Boolean
        Dim _shuliang As Decimal
        Dim _hejin_je As Decimal

        Dim _bkid As Long

        _jf_hjje = 0
        Result_jf = 0


        For Each _GrdRow In DGV.Rows
            _sp_ji_fen = OC_DbFiledVal_Ret_BooleanVal(_GrdRow.Cells("积分商品").Value)
            If _sp_ji_fen = False Then Continue For
            _shuliang = _GrdRow.Cells("数量").Value
            _hejin_je = _GrdRow.Cells("金额").Value
            _bkid = _GrdRow.Cells("bkid").Value

            ' With this setting on, any 折扣 other than exactly 1 excludes the row, values above 1
            ' included.
            If LOA_Int_JF_Zksp_Nojf = 1 And _GrdRow.Cells("折扣").Value <> 1 Then Continue For
            If LOA_Int_JF_Zksp_Nojf = 1 Then
                If _GrdRow.Cells("折扣").Value < 1 Then
                    Continue For
                End If
            End If
            If LOA_Int_JF_lshdsp_Nojf = 1 And _GrdRow.Cells("活动名称").Value <> "" Then Continue For

            Select Case LOA_Sng_hyjf_Hsmode
                Case 0
                    If _sp_ji_fen = True Then _jf_hjje += _hejin_je
                Case -1
                    If _sp_ji_fen = True Then _yingshou_hjje = _hejin_je

                    _spjf_bl = hy.Get_jfbl_spbh(_bkid)
                    If _spjf_bl > 0 Then
                        Result_jf += _yingshou_hjje / _spjf_bl   '积分数
                    End If
                Case 1
                    If _sp_ji_fen = True Then _yingshou_hjje = _hejin_je

                    _spjf_bl = hy.Get_jfbl_hykh(lbhykh.Text)
                    If _spjf_bl > 0 Then
                        Result_jf += _yingshou_hjje / _spjf_bl   '积分数
                    End If
            End Select
        Next

        ' Only mode 0 divides after the loop. Example: rate 10, eligible rows 35 and 20,
        ' Use_Hyjs_hjje 15 with the member-settlement setting on gives (55-15)/10 = 4.
        Select Case LOA_Sng_hyjf_Hsmode
            Case 0
                If LOA_Int_JF_hyjs_Nojf = 1 Then _jf_hjje -= Use_Hyjs_hjje  '不积分会员结算的商品不能再次计算积分
                Result_jf = _jf_hjje / LOA_Sng_hyjf_Hsmode_0_je
        End Select

        ' Fix truncates toward zero, so 4.9 points become 4 in single-purchase mode.
        If LOA_Str_hy_jffs = "单次消费" Then Result_jf = Fix(Result_jf)

        Return Result_jf
    End Function


    '更改会员卡号，用于智能收银
    Public Sub zzsy_input_hykh(ByVal hykh As String)
        ' Takes the same path as the dialog, but shows no card dialog and writes no change log.
        proc_btn_input_hykh(hykh)
    End Sub

    ''' <summary>
    ''' Prefills the dialog with the current card and asks for a password when
    ''' LOA_Int_hy_zk_qtls_input_pwd_check is 1. Comparing the label before and after decides the
    ''' log entry: cancelled when it is now empty, entered otherwise. Cancelling the dialog leaves
    ''' the label as it was, so nothing is logged.
    ''' </summary>
    Private Sub btnhyk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnhyk.Click, MnuHyk.Click, lbhykh.DoubleClick
        Dim _hyk_old, _hyk_new As String
        Dim frmhyxx_GetHykh As frmhyxx_GetHykh
        Dim _pwd_check As Boolean

        Try
            _hyk_old = lbhykh.Text
            _pwd_check = False
            If LOA_Int_hy_zk_qtls_input_pwd_check = 1 Then _pwd_check = True
            frmhyxx_GetHykh = New frmhyxx_GetHykh(True, "消费", _pwd_check, True)
            frmhyxx_GetHykh.txthykh.Text = lbhykh.Text
            If frmhyxx_GetHykh.ShowDialog() = Windows.Forms.DialogResult.OK Then
                proc_btn_input_hykh(frmhyxx_GetHykh.txthykh.Text)
            End If

            frmhyxx_GetHykh.Dispose()


            _hyk_new = lbhykh.Text
            If _hyk_old <> _hyk_new Then
                If _hyk_new = "" Then
                    If LOA_Int_Qtls_Sysrec_ALL = 1 Then Call Sysrec_Add(Now, OC_Curr_Gh, "前台零售-取消会员")
                Else
                    If LOA_Int_Qtls_Sysrec_ALL = 1 Then Call Sysrec_Add(Now, OC_Curr_Gh, "前台零售-录入会员" & "-卡号:" & _hyk_new)
                End If
            End If


            txtbhtm.Focus()
        Catch ex As Exception
            MessageBox.Show("录入会员卡号失败!" & vbCrLf & ex.Message)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' After applying the card, clearing it resets each row that is not wmsp to its 零售折扣, drops
    ''' promotion names, and recomputes amount and commission.
    ''' </summary>
    Private Sub proc_btn_input_hykh(ByVal hykh As String)
        Dim _GridRow As DataGridViewRow
        Dim dj_old As Decimal
        Dim Old_Zk As Decimal


        Try
            Call Input_HY(hykh)

            If hykh = "" Then
                For Each _GridRow In DGV.Rows
                    If SP.check_sp_is_wmsp(OC_DbFiledVal_Ret_LongVal(_GridRow.Cells("bkid").Value)) = True Then Continue For

                    _GridRow.Cells("活动名称").Value = ""
                    _GridRow.Cells("活动类型").Value = ""

                    ' Old_Zk receives the quantity, which is what JE_Row_Chg takes as its
                    ' old-quantity argument in every call here.
                    Old_Zk = _GridRow.Cells("数量").Value
                    dj_old = _GridRow.Cells("金额").Value


                    _GridRow.Cells("折扣").Value = _GridRow.Cells("零售折扣").Value
                    ' Example: price 20, quantity 3, discount 0.9 gives je_to_zero(54).
                    _GridRow.Cells("金额").Value = je_to_zero(_GridRow.Cells("单价").Value * _GridRow.Cells("数量").Value * _GridRow.Cells("折扣").Value)
                    _GridRow.Cells("提成金额").Value = _GridRow.Cells("金额").Value * _GridRow.Cells("提成点数").Value

                    Call JE_Row_Chg(3, _GridRow, Old_Zk, dj_old)
                Next
            End If

            Call Check_HD(Me, "")
            JE_Row_Chg(5, Nothing, 0, 0)
        Catch ex As Exception
            MessageBox.Show("录入会员卡号失败!" & vbCrLf & ex.Message)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Reprices only when the card actually changes, so re-entering the same card keeps the current
    ''' prices.
    ''' </summary>
    Private Sub Input_HY(ByVal hykh As String)
        Dim _old_input_yhk As String = lbhykh.Text

        If hykh <> "" Then
            lbhykh.Text = hykh
            lbhy_info.Text = hy.Get_Hy_Disp_Qtls_Info(lbhykh.Text)
        Else
            lbhykh.Text = ""
            lbhy_info.Text = ""
        End If

        If _old_input_yhk <> lbhykh.Text Then
            NewHy_ReComput_DjANDZk()
        End If
    End Sub

    ''' <summary>
    ''' Skipped entirely when LOC_Int_QTLS_hy_backinput is 1. Each row first gets its ordinary price
    ''' and discount; when member pricing exists, the member discount is raised to 最低零售折扣 and kept
    ''' only if it gives the lower net unit price. Example: ordinary 30×0.9=27; member 0.85 raised
    ''' to a floor of 0.88 gives 26.4, so the member price wins.
    ''' </summary>
    Private Function NewHy_ReComput_DjANDZk() As Boolean
        Dim _Row As DataGridViewRow
        Dim _yq_ls_dj As Decimal
        Dim _youhui_zk As Decimal
        Dim _youhui_dj As Decimal
        Dim _bkid As Long
        Dim _yq_ls_zk As Decimal
        Dim _shuliang As Decimal
        Dim _hejin_je As Decimal
        Dim _lszk As Decimal

        If LOC_Int_QTLS_hy_backinput = 1 Then Return True

        _lszk = -1
        _yq_ls_dj = -1
        _yq_ls_zk = -1
        _youhui_zk = 0  '优惠后的单价、折扣
        _youhui_dj = 0
        _shuliang = 0
        _hejin_je = 0
        _bkid = 0
        Try
            For Each _Row In DGV.Rows

                ' Rows inside a promotion keep their price, which Check_HD controls.
                If _Row.Cells("活动类型").Value.ToString <> "" Then Continue For




                If SP.check_sp_is_wmsp(OC_DbFiledVal_Ret_LongVal(_Row.Cells("bkid").Value)) = True Then Continue For


                _bkid = _Row.Cells("bkid").Value
                _shuliang = _Row.Cells("数量").Value
                _hejin_je = _Row.Cells("金额").Value

                Get_Ls_DjANDZk(_bkid, _shuliang, _youhui_dj, _youhui_zk)

                _lszk = SP.SP_Read_Val(_bkid, "最低零售折扣")
                If hy.Get_Sp_Hy_DjAndZk(_bkid, cmbck.Text, lbhykh.Text, _yq_ls_dj, _yq_ls_zk) = True Then


                    If _yq_ls_zk < _lszk Then _yq_ls_zk = _lszk

                    If _yq_ls_dj * _yq_ls_zk < _youhui_dj * _youhui_zk Then
                        _youhui_dj = _yq_ls_dj
                        _youhui_zk = _yq_ls_zk
                    End If
                End If
                _Row.Cells("单价").Value = _youhui_dj
                _Row.Cells("折扣").Value = _youhui_zk
                ' 码洋 is quantity times unit price, before the discount.
                _Row.Cells("码洋").Value = _Row.Cells("数量").Value * _Row.Cells("单价").Value
                _Row.Cells("金额").Value = je_to_zero(_Row.Cells("数量").Value * _Row.Cells("单价").Value * _Row.Cells("折扣").Value)
                _Row.Cells("提成金额").Value = je_to_zero(_Row.Cells("金额").Value * _Row.Cells("提成点数").Value)

                ' Passes the quantity and amount read before the row was rewritten, so JE_Row_Chg
                ' can apply the difference.
                JE_Row_Chg(3, _Row, _shuliang, _hejin_je)

            Next


            '更新屏显
            Call pd_Disp("总计", "", 0, CDec(txthjje.Text), 0)


            Return True
        Catch ex As Exception
            MessageBox.Show("重新计算销售单价、折扣失败！" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function


    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click, mnudel.Click
        Call Del_Row(False)
        txtbhtm.Focus()
    End Sub
    '智能收银上删除商品
    Public Sub zzsy_del_row(ByVal r As Integer)
        Dim frmenter As frmenter

        ' Always asks for authorization, while Del_Row asks only when the employee lacks the
        ' permission.
        frmenter = New frmenter("零售_删除商品")
        Dim _dlg_ret As Windows.Forms.DialogResult = frmenter.ShowDialog()
        frmenter.Dispose()
        If _dlg_ret <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' Selecting row r makes Del_Row's selected-row loop remove it; r must be a valid row
        ' index.
        DGV.CurrentCell = DGV.Rows(r).Cells(0)
        DGV.Rows(r).Selected = True

        Call Del_Row(True)
    End Sub


    ''' <summary>
    ''' The zzsy path skips the permission check and the confirmation. Every selected row, or else
    ''' the current row, is optionally logged, reported to JE_Row_Chg mode 2, removed from abort_dj
    ''' and deleted. The collected promotion names then go to Clear_Hdmc_Samp_Row before
    ''' renumbering, rechecking promotions and refreshing totals and the display.
    ''' </summary>
    Private Sub Del_Row(ByVal zzsy_flag As Boolean)
        ' Del_Row_Count starts at -1, so the first deleted row's promotion name lands at index 0
        ' over the empty slot.
        Dim rTmp_h() As String = {""}
        Dim del_flag As Boolean
        Dim Del_Row_Count As Integer = -1
        Dim i As Integer
        Dim frmenter As frmenter

        If zzsy_flag = False Then
            If OC_Check_Ygqx("零售_删除商品", False, "") = False Then
                frmenter = New frmenter("零售_删除商品")
                Dim _dlg_ret As Windows.Forms.DialogResult = frmenter.ShowDialog()
                frmenter.Dispose()
                If _dlg_ret <> Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            If MessageBox.Show("您确认要删除商品吗？", "删除提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                Exit Sub
            End If
        End If


        del_flag = False
        ' Walking backward keeps the indexes of rows not yet visited valid after RemoveAt.
        For i = DGV.Rows.Count - 1 To 0 Step -1

            If DGV.Rows(i).Selected = True Then

                Del_Row_Count += 1
                ReDim Preserve rTmp_h(Del_Row_Count)
                rTmp_h(Del_Row_Count) = DGV.Rows(i).Cells("活动名称").Value.ToString

                If LOA_Int_Qtls_Sysrec_ALL = 1 Then Call Sysrec_Add(Now, OC_Curr_Gh, "前台零售-删除商品" & "-品名:" & DGV.Rows(i).Cells("品名").Value.ToString & _
                                                    ",数量:" & DGV.Rows(i).Cells("数量").Value.ToString & _
                                                    ",单价:" & DGV.Rows(i).Cells("单价").Value.ToString & _
                                                    ",折扣:" & DGV.Rows(i).Cells("折扣").Value.ToString & _
                                                    ",金额:" & DGV.Rows(i).Cells("金额").Value.ToString)

                ' Reported before removal, while the row's cells can still be read.
                Call JE_Row_Chg(2, DGV.Rows(i), DGV.Rows(i).Cells("数量").Value, DGV.Rows(i).Cells("金额").Value)
                abort_dj.del(YwDj_Type.Lsd, txtdjbh.Text, DGV.Rows(i).Cells("bkid").Value)
                DGV.Rows.RemoveAt(i)
                del_flag = True
            End If
        Next

        ' Falls back to the current row only when nothing is selected.
        If del_flag = False Then
            If DGV.CurrentRow Is Nothing = False Then

                Del_Row_Count += 1
                ReDim Preserve rTmp_h(Del_Row_Count)
                rTmp_h(Del_Row_Count) = DGV.CurrentRow.Cells("活动名称").Value.ToString

                If LOA_Int_Qtls_Sysrec_ALL = 1 Then Call Sysrec_Add(Now, OC_Curr_Gh, "前台零售-删除商品" & "-品名:" & DGV.CurrentRow.Cells("品名").Value.ToString & _
                                                    ",数量:" & DGV.CurrentRow.Cells("数量").Value.ToString & _
                                                    ",单价:" & DGV.CurrentRow.Cells("单价").Value.ToString & _
                                                    ",折扣:" & DGV.CurrentRow.Cells("折扣").Value.ToString & _
                                                    ",金额:" & DGV.CurrentRow.Cells("金额").Value.ToString)


                Call JE_Row_Chg(2, DGV.CurrentRow, DGV.CurrentRow.Cells("数量").Value, DGV.CurrentRow.Cells("金额").Value)
                abort_dj.del(YwDj_Type.Lsd, txtdjbh.Text, DGV.CurrentRow.Cells("bkid").Value)
                DGV.Rows.Remove(DGV.CurrentRow)
                del_flag = True
            End If
        End If
        If del_flag = True Then
            Call Clear_Hdmc_Samp_Row(rTmp_h)
            Class_Dgv.OC_Dgv_XH_rewrite()
            Call Check_HD(Me, "")  '检查满额、满件、满零等活动
            JE_Row_Chg(5, Nothing, 0, 0)

            Call pd_Disp("总计", "", 0, CDec(txthjje.Text), 0)
        Else
            MsgBox("您还没有选中商品，请点击表格选择商品！")
        End If
    End Sub

    ''' <summary>
    ''' For each non-empty promotion name, removes every row carrying it, reporting each to
    ''' JE_Row_Chg mode 2 first.
    ''' </summary>
    Private Sub Del_Hdmc_Samp_Row(ByVal Del_Row_Hdmc() As String)
        Dim i As Integer
        Dim k As Integer
        For i = 0 To Del_Row_Hdmc.GetUpperBound(0)
            If Del_Row_Hdmc(i) <> "" Then
                For k = 0 To DGV.Rows.Count - 1
                    If DGV.Rows.Count = 0 Then Exit For
                    ' The For bound is fixed at the start, so this guard stops the loop once
                    ' removals have shrunk the grid.
                    If k >= DGV.Rows.Count Then Exit For
                    If DGV.Rows(k).Cells("活动名称").Value.ToString = Del_Row_Hdmc(i) Then
                        Call JE_Row_Chg(2, DGV.Rows(k), DGV.Rows(k).Cells("数量").Value, DGV.Rows(k).Cells("金额").Value)
                        DGV.Rows.RemoveAt(k)
                        ' Stepping back makes Next revisit the same index, which now holds the
                        ' following row. Example: A, B(X), C(X) removes B at 1, returns to 1 and
                        ' removes C, then 1 >= 1 ends the loop.
                        k -= 1
                    End If
                Next
            End If
        Next
    End Sub


End Class
