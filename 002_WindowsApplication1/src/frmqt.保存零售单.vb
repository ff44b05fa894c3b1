' Saves one retail sale or return from the grid DGV in a single CNmain transaction and returns the
' new document number, or an empty string when the save does not finish. The tender list
' Frm_qtjs.Qtjs comes either from the frmqt_jywc payment dialog or is filled directly for JS_Type
' 2, 4, 5 and 6. Inside the transaction the method writes detail rows, stock changes, stock
' movement records, the header, per-tender cash records with card, IC card, points and voucher
' updates, and member points. Sending member messages, refreshing stock, opening the drawer,
' printing and showing the change form Fzl happen only after Commit. Any early exit before Commit
' leaves Enter_Transaction True, so Finally rolls back. Option Compare Text makes every string
' comparison here, such as the tender names, a text comparison.
Option Compare Text
Imports System.Web
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports NPOI.SS.UserModel
Imports F2FPayDll
Imports System.Data.SqlClient
Imports WindowsApplication1.MyProg

Partial Public Class frmqt
    Inherits Form


    Private Function Save_Lsdj(ByVal JS_Type As Integer, Optional ByVal SouDjbh As String = "", Optional ByVal WX_ZFB_skm As String = "", _
                         Optional ByVal js_Hykh As String = "") As String
        ' This empty default is what the caller gets on every path that does not reach the Return
        ' near the end, including guard failures, rollbacks and cancelled dialogs.
        Save_Lsdj = ""
        Dim Ye_Str As String = ""
        ' This list collects the bkid of each item sold while online. It is handed to
        ' SP_KCSL_cj_proc only after Commit. bkid_his_flag is its last index, and -1 means empty,
        ' in which case the array stays Nothing.
        Dim bkid_his() As Long = Nothing
        Dim bkid_his_flag As Integer = -1
        ' Set before anything else is done. The Finally block or the Exit_save_lsdj label clears
        ' it once the save attempt ends.
        OffLineSale.Mdl_断网销售.Cur_OfflineSale_UploadingOR_Downing_Flag = True
        ' This flag is True when the payment dialog returns No. The sale is then recorded through
        ' Hy_LsWfQk_Add instead of per-tender cash records, and the payment and change amounts on
        ' the header are zeroed.
        Dim Qk_xz_Flag As Boolean = False
        ' This flag tracks whether CNmain holds an open transaction. It stays True from
        ' BeginTransaction until Commit, so both Catch and Finally know whether to roll back.
        Dim Enter_Transaction As Boolean = False
        ' Both guards run before any transaction is opened. Jumping straight to Exit_save_lsdj
        ' only has to clear the offline flag.
        If MyProg.Mdl_公共子程序.END_QCJZ(False) = False Then GoTo Exit_save_lsdj
        If Check_JZ_Date(Now) = False Then GoTo Exit_save_lsdj

        Dim Pd_Str As String = ""
        Dim Ys_He_Je As Decimal = 0
        Dim Ys_He_xjZL As Decimal = 0
        Dim Ys_He_HykZL As Decimal = 0
        Dim HykZl_Bz As String = ""
        Dim Sp_Check As New Class_SP
        ' The grid is checked before any dialog opens, so a failed check leaves nothing to undo.
        If Sp_Check.check_dgv_bkid_exist(DGV, True) = False Then GoTo Exit_save_lsdj
        ' The dialog receives the grid total as text together with the member card label and the
        ' WX_ZFB_skm code. Its Qtjs array becomes the tender list that drives all later payment
        ' records.
        Dim Frm_qtjs As New frmqt_jywc(Me, txthjje.Text, lbhykh.Text, WX_ZFB_skm, False)
        Frm_qtjs.TH_Flag = TH_Flag
        Dim Fzl As New frmqt_zl(Me)
        ' Fzl stays unclosable through the save and is released only after printing.
        Fzl.Allow_Close = False
        ' When a deposit document Sjyd_Djbh is linked, the dialog shows the refundable deposit,
        ' formatted with LOA_Str_dj_xsd.
        If Not (Sjyd_Djbh = "") Then
            Dim xz_sydj As Decimal = SJYD.sjyd.Dj_Ktui_Get(Sjyd_Djbh)
            Frm_qtjs.lbsjyd_sydj.Text = "可退预订金:" & xz_sydj.ToString(LOA_Str_dj_xsd)
            Frm_qtjs.lbsjyd_sydj.Visible = True
        End If
        ' JS_Type chooses how the tender list is filled. Types 2 and 5 use a single cash entry for
        ' the full total. Type 4 copies the mini-program order. Type 6 with a card number uses a
        ' single card entry. Every other case goes through the modal payment dialog. Only that
        ' dialog path sets the change amounts and Pd_Str, so for the other types they stay 0 and
        ' empty.
        Select Case JS_Type
            Case 2, 5
                Frm_qtjs.Qtjs = New frmqt_jywc.QtJs_struc(0) {}
                Frm_qtjs.Qtjs(0).name = "现金"
                Frm_qtjs.Qtjs(0).je = txthjje.Text
                Frm_qtjs.Qtjs(0).hykh = ""
                Frm_qtjs.Lbzlje_Xj.Text = "0"
            Case 4
                ' The index starts at -1 and is raised before each ReDim Preserve. Here the first
                ' entry always lands at 0.
                Dim ql_his_js_count As Integer = -1
                ql_his_js_count = ql_his_js_count + 1
                ReDim Preserve Frm_qtjs.Qtjs(ql_his_js_count)
                Frm_qtjs.Lbzlje_Xj.Text = "0"
                ' Only these two paymode values fill entry 0. The tender name and card number
                ' follow paymode, and the amount is the order's totalmoney.
                Select Case HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.paymode
                    Case "微信"
                        Frm_qtjs.Qtjs(ql_his_js_count).name = "微信"
                        Frm_qtjs.Qtjs(ql_his_js_count).je = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.totalmoney
                        Frm_qtjs.Qtjs(ql_his_js_count).hykh = ""
                    Case "卡内余额"
                        Frm_qtjs.Qtjs(ql_his_js_count).name = "会员卡"
                        Frm_qtjs.Qtjs(ql_his_js_count).je = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.totalmoney
                        Frm_qtjs.Qtjs(ql_his_js_count).hykh = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.hykh
                End Select

                ' Points are added as an extra tender only when some were used. For example,
                ' WeChat plus points plus a voucher gives entries 0, 1 and 2.
                If HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jf_use_num > 0 Then
                    ql_his_js_count = ql_his_js_count + 1

                    ReDim Preserve Frm_qtjs.Qtjs(ql_his_js_count)
                    Frm_qtjs.Qtjs(ql_his_js_count).name = "会员积分"
                    Frm_qtjs.Qtjs(ql_his_js_count).je = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.jf_dec_money
                    Frm_qtjs.Qtjs(ql_his_js_count).hykh = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.hykh
                End If

                ' The voucher code is stored in the hykh slot of its tender entry, and that is
                ' where the voucher handling below reads it from.
                If Not HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sjdjj_use_code = "" Then
                    ql_his_js_count = ql_his_js_count + 1

                    ReDim Preserve Frm_qtjs.Qtjs(ql_his_js_count)
                    Frm_qtjs.Qtjs(ql_his_js_count).name = "代金券"
                    Frm_qtjs.Qtjs(ql_his_js_count).je = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sjdjj_dec_money
                    Frm_qtjs.Qtjs(ql_his_js_count).hykh = HY_wxxcx.mdl_wxxcx_hy_para.ORDER_INFO.sjdjj_use_code

                End If

            Case Else
                ' This shortcut applies only when a card number was passed. JS_Type 6 without one
                ' falls through to the dialog like the other types.
                If JS_Type = 6 And js_Hykh <> "" Then
                    Frm_qtjs.Qtjs = New frmqt_jywc.QtJs_struc(0) {}
                    Frm_qtjs.Qtjs(0).name = "会员卡"
                    Frm_qtjs.Qtjs(0).je = txthjje.Text
                    Frm_qtjs.Qtjs(0).hykh = js_Hykh
                    Frm_qtjs.Lbzlje_Xj.Text = "0"
                    ' This jump skips the dialog, the change display and the change bookkeeping.
                    ' With no dialog shown, Fzl stays hidden, so every later status update on it
                    ' is skipped.
                    GoTo SkipXzxwqk
                End If
                ' For a return made against an earlier document, the source number is handed to
                ' the dialog before it opens.
                If JS_Type = 3 And SouDjbh <> "" Then
                    Frm_qtjs.Set_TH_Soudjbh(SouDjbh)
                End If
                Frm_qtjs.txtje1.Focus()
                Select Case (Frm_qtjs.ShowDialog)
                    Case DialogResult.OK
                        ' A failed voucher amount check ends the save here. No transaction has
                        ' been opened yet.
                        If Check_Djj_jsje(Frm_qtjs) = False Then GoTo Exit_save_lsdj
                        Fzl.txtjelj.Text = Frm_qtjs.lbhjje.Text
                        Fzl.txtzlje.Text = Frm_qtjs.Lbzlje_Xj.Text
                        ' The paid amount is the total plus the cash change. For example, a total
                        ' of 95 with change of 5 shows 100.00.
                        Fzl.txtssje.Text = _
                        (CDec(Fzl.txtzlje.Text) + CDec(Fzl.txtjelj.Text)).ToString("0.00")
                        ' Fzl is shown modeless and disabled so its lbreadme text can report
                        ' progress while the save runs. It is hidden and reopened modally once the
                        ' save is finished.
                        Fzl.Show(Me)
                        Fzl.Set_Enable(False)
                        Fzl.Focus()

                    Case DialogResult.No
                        Qk_xz_Flag = True
                    ' Any other dialog result cancels the save. For a return (type 3), the form
                    ' itself is closed with Close_Window_Prompt_Flag cleared, and the flag is set
                    ' back to True right after.
                    Case Else
                        Select Case JS_Type
                            Case 3
                                Close_Window_Prompt_Flag = False
                                Me.Close()
                                Close_Window_Prompt_Flag = True
                                Save_Lsdj = ""
                                GoTo Exit_save_lsdj
                            Case Else
                                Save_Lsdj = ""
                                GoTo Exit_save_lsdj
                        End Select
                End Select

                MyDevice.Mdl_硬件接口.Pd_Disp("找零", "", 0, 0, Frm_qtjs.Lbzlje_Xj.Text)

                ' The label texts are converted to Decimal here and used for the change
                ' bookkeeping below.
                Ys_He_Je = Frm_qtjs.Lbzlje_HJ.Text
                Ys_He_xjZL = Frm_qtjs.Lbzlje_Xj.Text
                Ys_He_HykZL = Frm_qtjs.Lbzlje_HYK.Text
                HykZl_Bz = ""
                Pd_Str = ""
                ' Pd_Str names each kind of change that is non-zero. With cash change 5 and no
                ' card change, it becomes "现金找零【5】". It is stored as the header's ZL_Mode.
                If Not Ys_He_xjZL = 0 Then Pd_Str = Pd_Str & "现金找零【" & Frm_qtjs.Lbzlje_Xj.Text & "】"
                If Not Ys_He_HykZL = 0 Then
                    Pd_Str = Pd_Str & "找零存卡【" & Frm_qtjs.Lbzlje_HYK.Text & "】"
                    ' Change paid into a card remembers that card's number. The recharge below and
                    ' the header's ZL_Hykh both use it.
                    HykZl_Bz = Frm_qtjs.lbhykh_ZL.Text
                End If


        End Select
SkipXzxwqk:
        Dim Spzl_He As Decimal = 0
        Me.Cursor = Cursors.WaitCursor
        Dim sp As New Class_SP
        Dim JL_Lsdj_ZB As New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Lsd_ZB
        ' When Admin_Flag is set, each stage writes a log line stamped with the current
        ' millisecond, so the time each step takes can be read from the log.
        If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--开始:" & Now.Millisecond.ToString)
        ' Every write from here up to Commit belongs to this one transaction. Every Exit Function
        ' and GoTo DbHsjjabc before Commit leaves Enter_Transaction True, so Finally rolls all of
        ' it back.
        CNmain.BeginTransaction()
        Enter_Transaction = True
        Try
        ' An empty document number ends the save. That exit happens inside Try, so Finally rolls
        ' back the transaction just opened.
        txtdjbh.Text = MyDJBH.Mdl_单据编号.GetORSet_New_Djbh(YwDj_Type.Lsd, True, True)
        If txtdjbh.Text = "" Then Exit Function
        ' The suffixes stack. An offline type-4 sale gets "-off" and then "-wsc" after the
        ' generated number.
        If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = True Then
            txtdjbh.Text = txtdjbh.Text & "-off"
        End If
        If JS_Type = 4 Then
            txtdjbh.Text = txtdjbh.Text & "-wsc"
        End If
        If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--已获取新单据号:" & Now.Millisecond.ToString)
        With JL_Lsdj_ZB
            .djbh = txtdjbh.Text
            .rq = Now
            .ck = cmbck.Text
            ' The header is marked "退货" when TH_Flag is set and "销售" otherwise.
            .Th = IIf(TH_Flag = True, "退货", "销售")
            .hykh = lbhykh.Text
            .jsfs = Frm_qtjs.Jsfs_Str
            .ywy = cmbywy.Text
            .gh = OC_Curr_Gh
            .StoreName = txtStoreName.Text
            .Jqbh = OC_Curr_jqbh
        End With
        ' The cost total is built up from the detail rows below before they are sign-flipped, so
        ' it stays positive until the header negates it for a return.
        JL_Lsdj_ZB.hjcbje = 0
        ' Change paid into a card is booked as a recharge of that card inside the transaction. The
        ' amount is negated when optth is checked. An empty result from Hy_CZ aborts the save.
        If Not (Ys_He_HykZL = 0) Then
            With hy.HYCZD
                .djbh = ""
                .rq = Now
                .hykh = HykZl_Bz
                .Czje = IIf(optth.Checked = True, Ys_He_HykZL * -1, Ys_He_HykZL)
                .Zsje = 0
                .ye = 0
                .jsr = OC_Curr_Gh
                .zdr = OC_Curr_Gh
                .bz = "零售-找零，零售单号:" & txtdjbh.Text
                .StoreName = txtStoreName.Text
                .Jqbh = OC_Curr_jqbh
            End With
            Dim Rtn_Htm As String = hy.Hy_CZ(hy.HYCZD, True, True)
            If Rtn_Htm = "" Then Exit Function
        End If
            If Fzl.Visible = True Then
                Fzl.lbreadme.Text = "正在保存零售明细，请稍侯。。。"
            End If
            Dim sp_jl_zb_mx() As MyDJ.Mdl_金额_收款单_付款单._DJStruct_Lsd_MX = Nothing
            Dim sp_jl_zb_mx_index As Integer = -1
            ' One detail record is built and written for each grid row. A failed LSD_ADD_MX ends
            ' the save, and the transaction is rolled back.
            For n As Integer = 0 To DGV.Rows.Count - 1
                sp_jl_zb_mx_index = sp_jl_zb_mx_index + 1
                ReDim Preserve sp_jl_zb_mx(sp_jl_zb_mx_index)
                With sp_jl_zb_mx(sp_jl_zb_mx_index)
                    .djbh = JL_Lsdj_ZB.djbh
                    .Bkid = DGV.Rows(n).Cells("bkid").Value
                    .sl = DGV.Rows(n).Cells("数量").Value
                    .dj = DGV.Rows(n).Cells("单价").Value
                    .zk = DGV.Rows(n).Cells("折扣").Value
                    ' The discounted unit price is price times discount. For example, 20 at 0.8
                    ' gives 16.
                    .zkdj = .dj * .zk
                    .je = DGV.Rows(n).Cells("金额").Value
                    .lsmy = DGV.Rows(n).Cells("码洋").Value
                    .Hdname = DGV.Rows(n).Cells("活动名称").Value
                    .Hdtype = DGV.Rows(n).Cells("活动类型").Value
                    ' In wmsp mode 1, cost is a fixed share of the discounted price. With
                    ' LOA_sng_wmsp_ll_bfb of 30 and zkdj of 16, cbdj is 0.7 × 16 = 11.2. Otherwise
                    ' the stored item cost from Get_Sp_CBDj is used.
                    If LOA_Int_wmsp_gdlll_mode = 1 And sp.check_sp_is_wmsp(.Bkid) = True Then
                        .cbdj = (1 - (LOA_sng_wmsp_ll_bfb / 100)) * .zkdj
                    Else
                        .cbdj = sp.Get_Sp_CBDj(.Bkid)
                    End If
                    .cbje = .sl * .cbdj
                    JL_Lsdj_ZB.hjcbje = JL_Lsdj_ZB.hjcbje + .cbje
                    .tcds = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(n).Cells("提成点数").Value)
                    .tcje = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(n).Cells("提成金额").Value)
                    ' The margin is price minus cost, both still positive at this point. Cmp_Mll
                    ' then derives the rate from the amount and the margin.
                    .mlje = .je - .cbje
                    .mll = Cmp_Mll(.je, .mlje)
                    ' lsmy is recomputed from unit price times quantity, replacing the 码洋 cell
                    ' read above. The discount amount is what remains. With price 20, quantity 3
                    ' and amount 48, lsmy is 60 and yhje is 12.
                    .lsmy = DGV.Rows(n).Cells("单价").Value * .sl
                    .yhje = .lsmy - .je
                    ' On a return, every amount and quantity is stored negative. The unit prices
                    ' and the cost price stay positive.
                    If TH_Flag = True Then
                        .sl = .sl * -1
                        .je = .je * -1
                        .cbje = .cbje * -1
                        .tcje = .tcje * -1
                        .mlje = .mlje * -1
                        .mll = .mll * -1
                        .lsmy = .lsmy * -1
                        .yhje = .yhje * -1
                    End If
                    .Already_Thsl = 0
                End With
                If MyDJ.Mdl_金额_收款单_付款单.LSD_ADD_MX(sp_jl_zb_mx(sp_jl_zb_mx_index)) = False Then Exit Function
            Next
            Dim J As Integer = -1
            Dim bkidHj() As Long = Nothing
            Dim slHj() As Decimal = Nothing
            ' This loop merges rows by bkid so each item's stock is changed once. Rows (7, 2), (9,
            ' 1) and (7, 3) give bkidHj [7, 9] and slHj [5, 1]. Quantities are already signed, so
            ' returns add up negative.
            For m As Integer = 0 To sp_jl_zb_mx_index
                With sp_jl_zb_mx(m)
                    Dim sjzjhd_hj_chk_flag As Boolean = True
                    If J = -1 Then
                        sjzjhd_hj_chk_flag = True
                    Else
                        For n As Integer = 0 To J
                            If bkidHj(n) = .Bkid Then
                                sjzjhd_hj_chk_flag = False
                                slHj(n) = slHj(n) + .sl
                                Exit For
                            End If
                        Next
                    End If
                    If sjzjhd_hj_chk_flag = True Then
                        J = J + 1
                        ReDim Preserve bkidHj(J)
                        ReDim Preserve slHj(J)
                        bkidHj(J) = .Bkid
                        slHj(J) = .sl
                    End If
                End With

            Next

            For i As Integer = 0 To J
                ' For normal sales, stock moves by minus the summed quantity: down on a sale, up
                ' on a return. Type 4 leaves stock alone and only updates the last sale time and
                ' the total sold count in bookinfo.
                If JS_Type <> 4 Then
                    If sp.SPKC_Add(bkidHj(i), cmbck.Text, slHj(i) * -1, False, IIf(TH_Flag = False, True, False), JL_Lsdj_ZB.rq.ToString(OC_format_DateTime), True, slHj(i)) = False Then Exit Function
                    ' Only items whose stock went down while online are queued for the stock
                    ' refresh that runs after Commit.
                    If slHj(i) * -1 < 0 And OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = False Then
                        bkid_his_flag = bkid_his_flag + 1
                        ReDim Preserve bkid_his(bkid_his_flag)
                        bkid_his(bkid_his_flag) = bkidHj(i)
                    End If
                Else
                    SqlStr = "update [bookinfo] set  [最后销售时间] = '" & JL_Lsdj_ZB.rq.ToString(OC_format_DateTime) & _
                        "' ,[总销售数量] = [总销售数量] + " & slHj(i) & " where bkid=" & bkidHj(i)
                    CNmain.RunSql(SqlStr)
                End If

            Next


            ' One stock movement record is written per detail row rather than per merged item.
            ' Quantity, amount and cost are negated, so a sale records outflow as negative.
            For n As Integer = 0 To sp_jl_zb_mx_index
                With sp_jl_zb_mx(n)
                    sp.Kcdtb.djbh = txtdjbh.Text
                    sp.Kcdtb.dwbh = ""
                    sp.Kcdtb.dwmc = ""
                    sp.Kcdtb.rq = Now.ToString(OC_format_DateTime)
                    sp.Kcdtb.ywlx = YwDj_Type.Lsd
                    sp.Kcdtb.ck = cmbck.Text
                    sp.Kcdtb.Bkid = .Bkid
                    sp.Kcdtb.sl = .sl * -1
                    sp.Kcdtb.Dj = .dj
                    sp.Kcdtb.Zk = .zk
                    sp.Kcdtb.Zhdj = .zkdj
                    sp.Kcdtb.je = .je * -1
                    sp.Kcdtb.cbdj = .cbdj
                    sp.Kcdtb.cbje = .cbje * -1
                    sp.Kcdtb.gh = JL_Lsdj_ZB.gh
                    sp.Kcdtb.Ywy = JL_Lsdj_ZB.ywy
                    sp.Kcdtb.Tcje = .tcje
                    sp.Kcdtb.StoreName = txtStoreName.Text
                    sp.Kcdtb.Jqbh = OC_Curr_jqbh
                    If sp.kcdtb_add(sp.Kcdtb) = False Then Exit Function
                End With
            Next

            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--已保存明细及库存动态,库存变更:" & Now.Millisecond.ToString)


            If Fzl.Visible = True Then
                Fzl.lbreadme.Text = "正在保存零售总表，请稍侯。。。"
            End If
            '------主表-----
            With JL_Lsdj_ZB
                ' A total box that does not hold a number is saved as 0.
                .hjmy = If(IsNumeric(txthjMy.Text) = True, CDec(txthjMy.Text), 0)
                .hjje = If(IsNumeric(txthjje.Text) = True, CDec(txthjje.Text), 0)
                .hjyhje = If(IsNumeric(txthjyhje.Text) = True, CDec(txthjyhje.Text), 0)
                .hjsl = If(IsNumeric(txthjsl.Text) = True, CDec(txthjsl.Text), 0)
                .hjspzl = If(IsNumeric(txthjspzl.Text) = True, CDec(txthjspzl.Text), 0)
                .hjtcje = If(IsNumeric(txthjtcje.Text) = True, CDec(txthjtcje.Text), 0)
                .khgf = Frm_qtjs.Khgf
                .zlje = Frm_qtjs.Lbzlje_HJ.Text
                .ZL_Mode = Pd_Str
                .ZL_Hykh = HykZl_Bz
                .djbz = cmbdjbz.Text
                '-促销
                If IsNumeric(Frm_qtjs.lbhd_mjje.Text) = True And Frm_qtjs.lbhd_mjmc.Text <> "" Then
                    .Hdtype = LSHD.MJJE
                    .Hdname = Frm_qtjs.lbhd_mjmc.Text
                Else
                    .Hdtype = ""
                    .Hdname = ""
                End If
                ' Gift sales of types 2 and 5 overwrite the note with a fixed label. Types 2, 4
                ' and 5 never record change.
                Select Case JS_Type
                    Case 2
                        .djbz = "积分赠送"
                        .zlje = 0
                    Case 5
                        .djbz = "充值赠送"
                        .zlje = 0
                    Case 4
                        .zlje = 0
                End Select
                ' The header margin is computed from positive totals before the return sign flip.
                ' For example, hjje 48 and hjcbje 30 give hjmlje 18.
                .hjmlje = .hjje - .hjcbje
                .hjmll = Cmp_Mll(.hjje, .hjmlje)
                If TH_Flag = True Then
                    .hjsl = .hjsl * -1
                    .hjje = .hjje * -1
                    .hjspzl = .hjspzl * -1
                    .hjmy = .hjmy * -1
                    .hjyhje = .hjyhje * -1
                    .hjcbje = .hjcbje * -1
                    .hjtcje = .hjtcje * -1
                    .khgf = .khgf * -1
                    .zlje = .zlje * -1
                    .hjmlje = .hjmlje * -1
                    .hjmll = .hjmll * -1
                End If
                ' This zeroing runs after the sign flip, so for the No dialog result a return also
                ' ends with 0 paid and 0 change.
                If Qk_xz_Flag = True Then
                    .khgf = 0
                    .zlje = 0
                End If
                .HY_QK_Flag = Qk_xz_Flag
                .Prn_Flag = False
                .Prn_DateTime_Str = ""
            End With
            If MyDJ.Mdl_金额_收款单_付款单.LSD_ADD_ZB(JL_Lsdj_ZB, True) = False Then Exit Function

            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--已保存零售总表:" & Now.Millisecond.ToString)

            If Fzl.Visible = True Then
                Fzl.lbreadme.Text = "正在保存出入金记录，请稍侯。。。"
            End If

            '新增：一单记录结算方式
            Dim bj_hyk_je As Decimal = 0

            Dim sp_fwh_czkl_a() As String = Nothing
            Dim sp_fwh_czkl_b() As String = Nothing
            Dim sp_fwh_czkl_a_count As Integer = -1

            Dim sp_fwh_jfkl_a() As String = Nothing
            Dim sp_fwh_jfkl_b() As String = Nothing
            Dim sp_fwh_jfkl_c() As Long = Nothing
            Dim sp_fwh_jfkl_count As Integer = -1
            ' Tender records and balance changes are written only when the total is non-zero. A
            ' zero-total document skips this whole block.
            If Not (JL_Lsdj_ZB.hjje = 0) Then
                If Qk_xz_Flag = False Then
                    Dim Crjjr As New MyDJ.Mdl_金额_收款单_付款单._DJStruct_Crjjr
                    For i As Integer = 0 To Frm_qtjs.Qtjs.GetUpperBound(0)
                        ' The structure is reset on each pass so nothing from the previous tender
                        ' carries over.
                        Crjjr = Nothing
                        With Crjjr
                            .DjType = IIf(TH_Flag = True, YwDj_Type.Lsthd, YwDj_Type.Lsd)
                            .DjType_djbh = JL_Lsdj_ZB.djbh
                            .gh = JL_Lsdj_ZB.gh
                            .Hykh = Frm_qtjs.Qtjs(i).hykh
                            .je = Frm_qtjs.Qtjs(i).je
                            .StoreName = JL_Lsdj_ZB.StoreName
                            .Jsfs = Frm_qtjs.Qtjs(i).name
                            .Rq = JL_Lsdj_ZB.rq
                            .Ywy = JL_Lsdj_ZB.ywy
                            .Bz = JL_Lsdj_ZB.djbz
                            .Jsr = ""
                            ' The WeChat or Alipay transaction number is appended to the note only
                            ' when the matching module holds one.
                            If .Jsfs = "微信" And Not (WxPayAPI.WxPayApi.Wxzf_transaction_id = "") Then
                                .Bz = .Bz & "微信交易单号:" & WxPayAPI.WxPayApi.Wxzf_transaction_id
                            End If
                            If .Jsfs = "支付宝" And Not (ZFB_config.Config.Zfbzf_TradeNo = "") Then
                                .Bz = .Bz & "支付宝交易单号:" & ZFB_config.Config.Zfbzf_TradeNo
                            End If
                            .Jqbh = JL_Lsdj_ZB.Jqbh
                            If TH_Flag = True Then
                                .je = -1 * .je
                            End If
                            If Frm_qtjs.Qtjs(i).name = "会员积分" Then
                                ' Points spent equal the tender amount times LOA_Sng_JF_cz_jebl.
                                ' With an amount of 5 and a ratio of 100, 500 points are deducted.
                                ' Type 4 skips the deduction and its message entry.
                                Dim xf_jf_je As Decimal = CSng(Frm_qtjs.Qtjs(i).je) * LOA_Sng_JF_cz_jebl
                                If Not (JS_Type = 4) Then
                                    hy.Jf_Add_Dec(Frm_qtjs.Qtjs(i).hykh, -1 * xf_jf_je, JL_Lsdj_ZB.rq, _
                                                    hy.Jf_Add_Dec_Ywlx.UseJf, "零售使用积分结算,使用积分:" & xf_jf_je.ToString("0") & ",零售单号:" & JL_Lsdj_ZB.djbh & "," & JL_Lsdj_ZB.djbz, False)
                                    sp_fwh_jfkl_count = sp_fwh_jfkl_count + 1
                                    ReDim Preserve sp_fwh_jfkl_a(sp_fwh_jfkl_count)
                                    sp_fwh_jfkl_a(sp_fwh_jfkl_count) = Frm_qtjs.Qtjs(i).hykh
                                    ReDim Preserve sp_fwh_jfkl_b(sp_fwh_jfkl_count)
                                    sp_fwh_jfkl_b(sp_fwh_jfkl_count) = "零售使用积分结算,使用积分:" & Int(xf_jf_je).ToString("0")
                                    ReDim Preserve sp_fwh_jfkl_c(sp_fwh_jfkl_count)
                                    sp_fwh_jfkl_c(sp_fwh_jfkl_count) = OC_DbFiledVal_Ret_LongVal(Int(xf_jf_je).ToString("0")) * -1
                                End If

                                ' For a points tender, the note is replaced by the document note
                                ' plus the points text. This drops any transaction number appended
                                ' above.
                                .Bz = JL_Lsdj_ZB.djbz & IIf(Frm_qtjs.Qtjs(i).name = "会员积分", ",零售使用积分结算,使用积分:" & xf_jf_je.ToString("0"), "")
                            End If
                            ' Type 4 writes no cash record at all. Card tenders still add their
                            ' signed amount to bj_hyk_je, which is the base passed to Comput_spjf
                            ' below.
                            If Not (JS_Type = 4) Then
                                If MyDJ.Mdl_金额_收款单_付款单.Crjjr_Add(Crjjr) = False Then Exit Function
                            End If
                            If Crjjr.Jsfs = "会员卡" Then
                                bj_hyk_je = bj_hyk_je + Crjjr.je
                            End If
                        End With
                        Dim class_craic As New class_ic
                        Select Case Frm_qtjs.Qtjs(i).name
                            Case Is = "会员卡"
                                If Not (JS_Type = 4) Then
                                    ' The card balance goes down on a sale and up when optth is
                                    ' checked. The new balance is then read back for the line
                                    ' shown in Fzl.
                                    If hy.Hy_knye_Add(Frm_qtjs.Qtjs(i).hykh, IIf(optth.Checked = True, Frm_qtjs.Qtjs(i).je, Frm_qtjs.Qtjs(i).je * -1)) = False Then Exit Function
                                End If

                                Dim hhk_rd_ye As Decimal = hy.HY_Read_knye(Frm_qtjs.Qtjs(i).hykh)
                                Ye_Str = Ye_Str & "会员卡号 : " & Frm_qtjs.Qtjs(i).hykh & " , 余额 : " & hhk_rd_ye.ToString("0.00") & vbCrLf

                                ' Card spending is queued here and sent as member messages only
                                ' after Commit.
                                sp_fwh_czkl_a_count = sp_fwh_czkl_a_count + 1
                                ReDim Preserve sp_fwh_czkl_a(sp_fwh_czkl_a_count)
                                sp_fwh_czkl_a(sp_fwh_czkl_a_count) = Frm_qtjs.Qtjs(i).hykh

                                ReDim Preserve sp_fwh_czkl_b(sp_fwh_czkl_a_count)
                                sp_fwh_czkl_b(sp_fwh_czkl_a_count) = Frm_qtjs.Qtjs(i).je.ToString("0.00")
                            Case Is = "IC卡"
                                ' The IC card balance and last-use date are changed with direct
                                ' SQL inside the transaction. The card number has its quotes
                                ' doubled.
                                CNmain.RunSql("update IC卡 set 金额 = 金额 " & IIf(optth.Checked = True, "+ ", "- ") & Frm_qtjs.Qtjs(i).je & ",最新消费日期='" & JL_Lsdj_ZB.rq.ToString(OC_format_DateTime) & "' where 卡号='" & Replace(Frm_qtjs.Qtjs(i).hykh, "'", "''") & "'")
                                Ye_Str = Ye_Str & "I C 卡号 : " & Frm_qtjs.Qtjs(i).hykh & " , 余额 : " & class_craic.Get_IC_kh_je_From_DB(Frm_qtjs.Qtjs(i).hykh).ToString("0.00") & vbCrLf
                            Case Is = "代金券"
                                If Not (JS_Type = 4) Then
                                    ' The first argument is True only when there is no source
                                    ' document. The voucher amount is negated when optth is
                                    ' checked.
                                    If CLdjj.Jhm_Check_Use((IIf(SouDjbh = "", True, False)), True, Frm_qtjs.Qtjs(i).hykh, JL_Lsdj_ZB.djbh, JL_Lsdj_ZB.hjje, _
                                                                                        IIf(optth.Checked = False, Frm_qtjs.Qtjs(i).je, Frm_qtjs.Qtjs(i).je * -1), JL_Lsdj_ZB.hykh) = False Then Exit Function
                                End If
                        End Select
                    Next
                Else
                    ' For the No dialog result, the whole total is booked against the member
                    ' through Hy_LsWfQk_Add instead of as tenders.
                    If hy.Hy_LsWfQk_Add(JL_Lsdj_ZB.hykh, JL_Lsdj_ZB.hjje) = False Then Exit Function
                End If
            End If
            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--已保存出入记录和会员扣款:" & Now.Millisecond.ToString)

            ' Member updates run only when a card is shown on the form. Any failure jumps to
            ' DbHsjjabc, where Finally rolls everything back.
            If Not (lbhykh.Text = "") Then
                If hy.Hy_Ls_Set_Val(JL_Lsdj_ZB.hykh, JL_Lsdj_ZB.rq, JL_Lsdj_ZB.hjje) = False Then GoTo DbHsjjabc

                Dim sp_hy_jf As Decimal = 0

                ' Points are earned only when LOA_Int_hyjf_use is 1. They are computed from the
                ' card-paid total and negated for a return.
                If LOA_Int_hyjf_use = 1 Then
                    sp_hy_jf = Comput_spjf(bj_hyk_je)
                    If TH_Flag = True Then
                        sp_hy_jf = sp_hy_jf * -1
                    End If
                    If Not (sp_hy_jf = 0) Then
                        If hy.Jf_Add_Dec(JL_Lsdj_ZB.hykh, sp_hy_jf, JL_Lsdj_ZB.rq, _
                                           hy.Jf_Add_Dec_Ywlx.LsAddJf, (IIf(TH_Flag = True, "零售退货减少积分，", "零售增加积分，") & "零售单号:" & JL_Lsdj_ZB.djbh), False) = False Then GoTo DbHsjjabc
                        sp_fwh_jfkl_count = sp_fwh_jfkl_count + 1
                        ReDim Preserve sp_fwh_jfkl_a(sp_fwh_jfkl_count)
                        sp_fwh_jfkl_a(sp_fwh_jfkl_count) = JL_Lsdj_ZB.hykh
                        ReDim Preserve sp_fwh_jfkl_b(sp_fwh_jfkl_count)
                        sp_fwh_jfkl_b(sp_fwh_jfkl_count) = IIf(TH_Flag = True, "零售退货减少积分:", "零售增加积分:") & Int(sp_hy_jf).ToString("0")
                        ReDim Preserve sp_fwh_jfkl_c(sp_fwh_jfkl_count)
                        sp_fwh_jfkl_c(sp_fwh_jfkl_count) = IIf(TH_Flag = True, OC_DbFiledVal_Ret_LongVal(Int(sp_hy_jf).ToString("0")) * -1, OC_DbFiledVal_Ret_LongVal(Int(sp_hy_jf).ToString("0")))
                        If hy.JF_TO_CZ(JL_Lsdj_ZB.hykh) = False Then GoTo DbHsjjabc
                        ' After a non-zero award, the points are also stored on the header row,
                        ' keyed by document number.
                        CNmain.RunSql("update 零售总表 set 本单积分 = " & sp_hy_jf & " where 单据编号='" & JL_Lsdj_ZB.djbh & "'")

                        '------------积分返利-------------------------------
                        Dim TjrJf_tjr_a() As String = Nothing
                        Dim TjrJf_tjrJf_a() As Decimal = Nothing
                        ' Referrers receive their own rebate points, each with its own Jf_Add_Dec,
                        ' message entry and JF_TO_CZ. This runs only when CMP_TJR_JfFl leaves the
                        ' referrer array set.
                        hy.CMP_TJR_JfFl(JL_Lsdj_ZB.hykh, sp_hy_jf, TjrJf_tjr_a, TjrJf_tjrJf_a)
                        If Not (IsNothing(TjrJf_tjr_a)) Then

                            For i As Integer = 0 To TjrJf_tjr_a.GetUpperBound(0)
                                If hy.Jf_Add_Dec(TjrJf_tjr_a(i), TjrJf_tjrJf_a(i), JL_Lsdj_ZB.rq, _
                                                   hy.Jf_Add_Dec_Ywlx.LsAddJf, (IIf(TH_Flag = True, "零售退货减少积分-积分返利，", "零售增加积分-积分返利，") & "零售单号:" & JL_Lsdj_ZB.djbh), False) = False Then GoTo DbHsjjabc
                                sp_fwh_jfkl_count = sp_fwh_jfkl_count + 1
                                ReDim Preserve sp_fwh_jfkl_a(sp_fwh_jfkl_count)
                                sp_fwh_jfkl_a(sp_fwh_jfkl_count) = TjrJf_tjr_a(i)
                                ReDim Preserve sp_fwh_jfkl_b(sp_fwh_jfkl_count)
                                sp_fwh_jfkl_b(sp_fwh_jfkl_count) = IIf(TH_Flag = True, "零售退货减少积分-积分返利:", "零售增加积分-积分返利:") & Int(TjrJf_tjrJf_a(i)).ToString("0")
                                ReDim Preserve sp_fwh_jfkl_c(sp_fwh_jfkl_count)
                                sp_fwh_jfkl_c(sp_fwh_jfkl_count) = IIf(TH_Flag = True, OC_DbFiledVal_Ret_LongVal(Int(TjrJf_tjrJf_a(i)).ToString("0")) * -1, OC_DbFiledVal_Ret_LongVal(Int(TjrJf_tjrJf_a(i)).ToString("0")))

                                If hy.JF_TO_CZ(TjrJf_tjr_a(i)) = False Then GoTo DbHsjjabc
                            Next

                        End If
                    End If
                End If
                ' The member level update runs whenever a card is present, whether or not points
                ' were awarded.
                If hy.Hy_Lb_Up(JL_Lsdj_ZB.hykh) = False Then GoTo DbHsjjabc
            End If
            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--已保存会员积分:" & Now.Millisecond.ToString)


            Dim sjzjhd_list_total As Long = CLdjj.Zjhd_LSZJ_Get_Zssl(Me)
            abort_dj.Mdl_异常结算单据.savedb(txtdjbh.Text)
            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--已保存异常结算单记录:" & Now.Millisecond.ToString)

            ' Clearing the flag right after Commit stops the Finally block from rolling back work
            ' that is already committed.
            CNmain.Commit()
            Enter_Transaction = False
            ' Message sending runs in its own Try. A failure is only logged, and the committed
            ' sale stands.
            Try
            For k As Integer = 0 To sp_fwh_czkl_a_count
                ' Card messages use hyxf for a sale and hytk for a return. Points messages carry
                ' the signed change from sp_fwh_jfkl_c.
                If TH_Flag = False Then
                    HY_fwh.mdl_fwh.modelmessage_hyxf(sp_fwh_czkl_a(k), OC_Curr_StoreName, sp_fwh_czkl_b(k), JL_Lsdj_ZB.djbh)
                Else
                    HY_fwh.mdl_fwh.modelmessage_hytk(sp_fwh_czkl_a(k), OC_Curr_StoreName, sp_fwh_czkl_b(k), JL_Lsdj_ZB.djbh)
                End If

            Next

            For k As Integer = 0 To sp_fwh_jfkl_count
                HY_fwh.mdl_fwh.modelmessage_hyjfchg(sp_fwh_jfkl_a(k), OC_Curr_StoreName, sp_fwh_jfkl_b(k), sp_fwh_jfkl_c(k))
            Next
            Catch msgEx As Exception
                If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--会员消息发送失败:" & msgEx.Message)
            End Try

            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--事务提交完成:" & Now.Millisecond.ToString)

            '更新库存数量
            sp.SP_KCSL_cj_proc(bkid_his, cmbck.Text)
            Me.Cursor = Cursors.Default
            If Fzl.Visible = True Then
                Fzl.lbreadme.Text = "提交更新数据，请稍侯。。。"
            End If
            ' Gift sales and mini-program orders (types 2, 4 and 5) skip the cash drawer and
            ' printing.
            Select Case JS_Type
                Case 2, 4, 5
                Case Else
                    JS_opencash(Frm_qtjs.Qtjs)
                    If chkprn.Checked = True Then
                        If Fzl.Visible = True Then
                            Fzl.lbreadme.Text = "开始打印单据，请稍侯。。。"
                        End If
                        Prn_Dj(JL_Lsdj_ZB.djbh, LOC_Int_prn_lsd_copyies_Num, False, "", False, False)
                        ' A second print call, with its last argument True, is made when
                        ' LOC_Int_prn_2lsdj is non-zero.
                        If Not (LOC_Int_prn_2lsdj = 0) Then
                            Prn_Dj(JL_Lsdj_ZB.djbh, LOC_Int_prn_lsd_copyies_Num, False, "", False, True)
                        End If
                        If Fzl.Visible = True Then
                            Fzl.lbreadme.Text = "打印已完成，请稍侯。。。"
                        End If
                    End If
            End Select

            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--打印完成:" & Now.Millisecond.ToString)

            Call PlaySound_Fn(4, False, "")
            If Fzl.Visible = True Then
                Fzl.Visible = False
                Fzl.Lsd_Djbh = JL_Lsdj_ZB.djbh
                Fzl.lbye.Text = Ye_Str
                ' When balance lines exist, Fzl grows by twice the label height plus 10 so lbye
                ' fits below lbreadme.
                If Not (Ye_Str = "") Then
                    Fzl.Height = Fzl.Height + (Fzl.lbye.Height * 2) + 10
                    Fzl.lbye.Left = Fzl.lbreadme.Left
                    Fzl.lbye.Top = Fzl.lbreadme.Top + (Fzl.lbreadme.Height * 2)
                End If
                Fzl.Allow_Close = True
                Fzl.Set_Enable(True)
                ' Fzl reopens modally only when Zzsy_use_flag is False. Otherwise it stays hidden,
                ' and Finally closes it.
                If ZZSY.mdlzzsy.Zzsy_use_flag = False Then
                    Fzl.ShowDialog()
                End If
            End If
            ' The summary of this document and its number are kept on the form after the save.
            Str_Up_Dj_Info = "上单数量:" & txthjsl.Text & "，金额:" & txthjje.Text & "，客户给付:" & JL_Lsdj_ZB.khgf.ToString("0.00") & "，找零:" & JL_Lsdj_ZB.zlje.ToString("0.00")
            _Up_Djbh = JL_Lsdj_ZB.djbh
            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--显示上单信息:" & Now.Millisecond.ToString)

            '--------------------------------------------更新预订信息-------------------------------
            Call Sjyd_Proc()
            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--预订信息处理完成:" & Now.Millisecond.ToString)

            ' Returning runs Finally first. With Enter_Transaction False it closes the dialogs and
            ' clears the offline flag without rolling back.
            Return JL_Lsdj_ZB.djbh
' Failed member steps jump here and fall through into Finally with the transaction still open. It
' is rolled back there, and the function returns the empty default.
DbHsjjabc:
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' An exception rolls back only if Commit had not yet been reached, then reports the
            ' message and returns empty.
            If Enter_Transaction = True Then CNmain.Rollback()
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Save_Lsdj = ""
        Finally
            If Frm_qtjs.Visible = True Then Frm_qtjs.Close()
            If Fzl.Visible = True Then Fzl.Close()
            Me.Cursor = Cursors.Default
            ' This rollback catches every Exit Function and every jump to DbHsjjabc that happened
            ' before Commit.
            If Enter_Transaction = True Then CNmain.Rollback()
            OffLineSale.Mdl_断网销售.Cur_OfflineSale_UploadingOR_Downing_Flag = False
            If Admin_Flag = True Then Sysrec_Add(Now, OC_Curr_Gh, "零售单--保存--结束save_lsdj:" & Now.Millisecond.ToString)

        End Try

Exit_save_lsdj:
        ' Reached after the guards fail or after the Try ends without a Return. The offline flag
        ' is cleared on these paths too.
        OffLineSale.Mdl_断网销售.Cur_OfflineSale_UploadingOR_Downing_Flag = False
    End Function

End Class
