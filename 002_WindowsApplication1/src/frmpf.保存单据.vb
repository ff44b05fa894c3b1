' Saves the wholesale sales document shown on frmpf, either as a formal document that moves stock
' and customer balances or as a pending order. Save_dj first runs checks and user prompts outside
' any transaction: validation, the choice of document type, the stock check, the customer
' credit-limit warning and, for WeChat or Alipay settlement, the payment call. It then opens a
' transaction on CNmain and writes the detail rows, stock ledger rows, header, pictures, receipt
' and customer balance change and history. It commits, and only after that does follow-up work
' such as deleting the source pending order, logging and printing. Any failed step jumps to a
' shared rollback label.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyDJ
Imports WindowsApplication1.MyDJBH
Imports WindowsApplication1.OffLineSale


Partial Public Class frmpf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the saved document number, or an empty string on any cancel or failure. When
    ''' Djsh_Flag is True the pending order is being approved, so the type prompt is skipped and the
    ''' result is always a formal document.
    ''' </summary>
    Private Function Save_dj(ByVal Djsh_Flag As Boolean) As String

        ' The checks run in this order and each aborts with an empty result: form validation,
        ' END_QCJZ, then the accounting-date check on the document date.
        If Check_Save() = False Then
            Save_dj = ""
            Exit Function
        End If

        Dim Kcsl_Cj_Bkid() As Long = Nothing '本机的本地已审核单据数据
        Dim idx_Count As Integer = -1
        Dim RecordFlag As Boolean = False

        If END_QCJZ(False) = False Then
            Save_dj = ""
            Exit Function
        End If

        If Check_JZ_Date(DTPrq.Value) = False Then
            Save_dj = ""
            Exit Function
        End If

        Dim dj_type_tmp As String = ""

        If Djsh_Flag = False Then
            ' The dialog result picks the type: Yes gives a formal document, No gives a pending
            ' order, and any other result cancels the save. A form already disposed after
            ' construction is treated as a cancel.
            Dim frmdjsavetype_select_Frm As New Frmdjsavetype_select(YwDj_Type.Pf_zsd)
            If frmdjsavetype_select_Frm Is Nothing OrElse frmdjsavetype_select_Frm.IsDisposed Then
                Save_dj = ""
                Exit Function
            End If
            Dim ret = frmdjsavetype_select_Frm.ShowDialog()
            frmdjsavetype_select_Frm.Dispose()
            Select Case ret
                Case DialogResult.Yes
                    dj_type_tmp = YwDj_Type.Pf_zsd
                Case DialogResult.No
                    dj_type_tmp = YwDj_Type.Pf_ydd
                Case Else
                    Save_dj = ""
                    Exit Function
            End Select
        Else
            dj_type_tmp = YwDj_Type.Pf_zsd
        End If

        Dim Check_SP_Exist As New Class_SP

        ' Every grid row's bkid must exist before anything is saved.
        If Check_SP_Exist.check_dgv_bkid_exist(DGV, True) = False Then
            Save_dj = ""
            Exit Function
        End If

        ' The stock and credit checks apply only to formal documents whose current type is not
        ' Pf_cjtzd. That type never changes stock, either here or in the save loop below.
        If dj_type_tmp = YwDj_Type.Pf_zsd And Not Cur_Dj_Type = YwDj_Type.Pf_cjtzd Then

            '**准备检查库存是否够**
            '要检查的bkid列表
            ReDim Check_Kcsl_Bkid(DGV.Rows.Count - 1) '要检查的bkid列表
            ReDim Check_Kcsl_SL(DGV.Rows.Count - 1) '对应检查bkid的数量列表

            ' Sales reduce stock, so their quantities are negated for the check, while returns
            ' stay positive. For example, a sale row of 5 is checked as -5 against the warehouse
            ' in cmbck.
            For i = 0 To DGV.Rows.Count - 1
                Check_Kcsl_Bkid(i) = CLng(DGV.Rows(i).Cells("bkid").Value)
                Check_Kcsl_SL(i) = CDec(DGV.Rows(i).Cells("数量").Value)
                If TH_Flag = False Then
                    Check_Kcsl_SL(i) = Check_Kcsl_SL(i) * (-1)
                End If
            Next

            Dim spkc As New Class_SP

            If spkc.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, cmbck.Text, True) = False Then
                Save_dj = ""
                Exit Function
            End If

            '***********************************************
            If TH_Flag = False And Not LOA_Str_PF_QKCSX_TX = "不提醒" Then
                Dim qkcsx As Decimal '欠款上限
                Dim khyqk As Decimal '客户已欠款金额

                ' A limit of zero or below turns the credit check off for this customer.
                qkcsx = KH.Get_kh_qksx(Uc_kh1.GetBh) '欠款上限
                If qkcsx > 0 Then
                    khyqk = KH.Get_kh_yszk(Uc_kh1.GetBh)

                    ' The existing debt plus this document's unpaid amount is compared with the
                    ' limit. For example, a limit of 1000, existing debt of 800 and unpaid 300
                    ' gives 1100 > 1000, which triggers the message.
                    If OC_DbFiledVal_Ret_DecimalVal(txtyszk.Text) + khyqk > qkcsx Then
                        '欠款超出
                        Dim info_Str As String
                        info_Str = "客户欠款超出上限【" & qkcsx.ToString("0.00") & "】!"
                        info_Str += vbCrLf & vbCrLf
                        info_Str += "客户已欠款: " & khyqk.ToString("0.00")
                        info_Str += vbCrLf & "当前单据欠款: " & OC_DbFiledVal_Ret_DecimalVal(txtyszk.Text).ToString("0.00")
                        info_Str += vbCrLf & "累计欠款将达到: " & (khyqk + OC_DbFiledVal_Ret_DecimalVal(txtyszk.Text)).ToString("0.00")

                        ' Only these two setting values act on the message; any other value lets
                        ' the save go on silently.
                        Select Case LOA_Str_PF_QKCSX_TX
                            Case "提醒"
                                info_Str += vbCrLf & vbCrLf & " 确认继续保存审核单据吗？"
                                If MessageBox.Show(info_Str, "欠款上限", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                                    Save_dj = ""
                                    Exit Function
                                End If
                            Case "不允许开单"
                                info_Str += vbCrLf & vbCrLf & " 不可以再审核为正式单据!"
                                MessageBox.Show(info_Str)
                                Save_dj = ""
                                Exit Function
                        End Select

                    End If
                End If
            End If
            '***********************************************
        End If


        ' From here on, every exit path resets the cursor to Default.
        Me.Cursor = Cursors.WaitCursor


        Dim SP As New Class_SP


        Dim mydr As OleDbDataReader = Nothing

        If dj_type_tmp = YwDj_Type.Pf_zsd Then '正式单
            Dim ysje As Decimal = 0
            ' A non-numeric received amount counts as 0, which skips the payment step below.
            If IsNumeric(txtysje.Text) Then
                ysje = CDec(txtysje.Text)
            End If

            If ysje <> 0 Then
                Select Case cmbjsfs.Text
                    Case "微信", "支付宝"

                        ' Zero was already excluded above, so this rejects only negative amounts.
                        If ysje <= 0 Then
                            MessageBox.Show("微信 \ 支付宝的结算不可以使用负金额!" & vbCrLf & vbCrLf & "本次收款金额小于等于0")
                            Me.Cursor = Cursors.Default
                            Save_dj = ""
                            Exit Function
                        End If

                        Dim mrjsfs_RetVal As String
                        ' The amount is rounded to two decimals before payment. The returned text
                        ' replaces the settlement method and is later stored in DJ_ZB.jsfs, while
                        ' an empty return cancels the save. This call happens before the
                        ' transaction opens.
                        mrjsfs_RetVal = Pay(CDec(ysje.ToString("0.00")), "")
                        If mrjsfs_RetVal = "" Then
                            Me.Cursor = Cursors.Default
                            Save_dj = ""
                            Exit Function
                        Else
                            cmbjsfs.Text = mrjsfs_RetVal
                        End If

                End Select
            End If

        End If

        CNmain.BeginTransaction()
        ' RecordFlag marks an open transaction so that Catch and GoToTran roll back only while it
        ' is uncommitted. It is cleared right after Commit.
        RecordFlag = True

        Try
            Dim DJ_ZB As New _DJStruct_Pfd_ZB '单据主表信息
            Dim DJ_MX As _DJStruct_Pfd_MX '单据明细表信息
            Dim dj_Date As Date

            If Sou_djbh <> "" Then '临时单审核单据保存生成的正式单号,直接取原临时单号
                Txtdjbh.Text = Sou_djbh
                If dj_type_tmp = YwDj_Type.Pf_zsd Then
                    '临时单转正式单,设置新的正式单单号
                    Txtdjbh.Text = GetORSet_New_Djbh(dj_type_tmp, True, True)
                Else
                    '正在操作的是临时单,原单的临时单号的Men项未改变,生成新的零时单号,将原零时单删除
                    If Del_YWDJ(Sou_Dj_Type, New String() {Txtdjbh.Text}, False, "", False) = False Then GoTo GoToTran
                End If

            Else

                ' A new number is drawn for the chosen type. In the Sou_djbh branch, a
                ' pending-to-pending save keeps the old number after deleting the old record.
                Txtdjbh.Text = GetORSet_New_Djbh(dj_type_tmp, True, True)

            End If

            If dj_type_tmp = YwDj_Type.Pf_zsd Then
                ' Only formal documents consume a customer sequence number and a daily sequence
                ' number. Pending orders store 0 in the sequence format.
                Txtkhlsh.Text = KH.SetAndRet_New_KhLsh(Uc_kh1.GetBh)
                txtdrlsh.Text = KH.Get_New_pfdrLsh(DTPrq.Value)
            Else
                Txtkhlsh.Text = 0.ToString(OC_format_Lsh)
                txtdrlsh.Text = 0.ToString(OC_format_Lsh)
            End If

            ' An empty number means numbering failed, so the whole save is rolled back.
            If Txtdjbh.Text = "" Then GoTo GoToTran
            DJ_ZB.djbh = Txtdjbh.Text
            DJ_ZB.ck = cmbck.Text
            DJ_ZB.djbz = cmbdjbz.Text
            DJ_ZB.Chfs = cmbchfs.Text
            DJ_ZB.Pc = txtpc.Text
            DJ_ZB.drlsh = CInt(txtdrlsh.Text)
            DJ_ZB.gh = OC_Curr_Gh
            DJ_ZB.hjcbje = 0
            DJ_ZB.hjtcje = 0
            DJ_ZB.hjmlje = 0
            DJ_ZB.hjmll = 0
            DJ_ZB.hjmy = 0
            If IsNumeric(txthjmy.Text) Then DJ_ZB.hjmy = CDec(txthjmy.Text)
            DJ_ZB.hjsy = 0
            If IsNumeric(txthjsy.Text) Then DJ_ZB.hjsy = CDec(txthjsy.Text)
            DJ_ZB.hjtcje = 0
            If IsNumeric(txthjtcje.Text) Then DJ_ZB.hjtcje = CDec(txthjtcje.Text)
            DJ_ZB.hjql = 0
            If IsNumeric(txtqlje.Text) Then DJ_ZB.hjql = CDec(txtqlje.Text)
            DJ_ZB.hjsl = 0
            If IsNumeric(txthjsl.Text) Then DJ_ZB.hjsl = CDec(txthjsl.Text)
            DJ_ZB.hjysje = 0
            If IsNumeric(txtysje.Text) Then DJ_ZB.hjysje = CDec(txtysje.Text)
            DJ_ZB.hjyszk = 0
            If IsNumeric(txtyszk.Text) Then DJ_ZB.hjyszk = CDec(txtyszk.Text)
            DJ_ZB.StoreName = OC_Curr_StoreName
            DJ_ZB.jsfs = cmbjsfs.Text
            DJ_ZB.khbh = Uc_kh1.GetBh
            DJ_ZB.khlsh = CInt(Txtkhlsh.Text)
            ' The stored time combines the picker's day with the clock's current time of day. It
            ' is written back so the form shows what was saved.
            dj_Date = CDate(DTPrq.Value.ToString(OC_format_Date) & " " & Now.ToString(OC_format_Time))
            DJ_ZB.rq = dj_Date
            DTPrq.Value = DJ_ZB.rq
            Dim pfsk_QxDate As Date
            ' The payment due time is the end of the chosen day.
            pfsk_QxDate = CDate(dtpskqx.Value.ToString(OC_format_Date) & " 23:59:59") '单据结算到期时间
            DJ_ZB.skqx_date = pfsk_QxDate
            dtpskqx.Value = DJ_ZB.skqx_date

            DJ_ZB.th = IIf(TH_Flag = True, "退货", "销售")
            DJ_ZB.ywy = cmbywy.Text
            DJ_ZB.jsr = cmbjsr.Text
            DJ_ZB.zf = IIf(ZF_Flag = True, "作废", "有效")
            DJ_ZB.JgType = cmbJgType.Text
            DJ_ZB.Jqbh = OC_Curr_jqbh
            DJ_ZB.Dj_Type = Cur_Dj_Type
            '以下为送货信息
            DJ_ZB.SHXX_dz = ""
            DJ_ZB.SHXX_lxr = ""
            DJ_ZB.SHXX_dh = ""
            DJ_ZB.SHXX_sj = ""

            If panshxx.Visible = True Then
                DJ_ZB.SHXX_dz = txtshxx_dz.Text
                DJ_ZB.SHXX_lxr = txtshxx_lxr.Text
                DJ_ZB.SHXX_dh = txtshxx_dh.Text
                DJ_ZB.SHXX_sj = txtshxx_sj.Text
            End If

            DJ_ZB.WLXX_fhsj = ""
            DJ_ZB.WLXX_dh = ""
            DJ_ZB.WLXX_gs = ""
            DJ_ZB.WLXX_bz = ""
            DJ_ZB.WLXX_qssj = ""
            DJ_ZB.WLXX_qsr = ""

            If panwlxx.Visible = True Then
                DJ_ZB.WLXX_fhsj = txtwl_fhsj.Text
                DJ_ZB.WLXX_dh = txtwl_dh.Text
                DJ_ZB.WLXX_gs = cmbwl_gs.Text
                DJ_ZB.WLXX_bz = txtwl_bz.Text
                DJ_ZB.WLXX_qssj = txtwl_qssj.Text
                DJ_ZB.WLXX_qsr = txtwl_qsr.Text
            End If

            DJ_ZB.SjDkrq = ""
            DJ_ZB.Prn_times = 0
            DJ_ZB.Prn_DateTime_Str = ""
            DJ_ZB.thjd = cmbthjd.Text
            ' Builds and saves one detail row per grid row, and accumulates the header's cost
            ' total along the way.
            For i As Integer = 0 To DGV.Rows.Count - 1
                DJ_MX = New _DJStruct_Pfd_MX
                DJ_MX.djbh = DJ_ZB.djbh
                DJ_MX.Bkid = DGV.Rows(i).Cells("bkid").Value
                DJ_MX.sl = DGV.Rows(i).Cells("数量").Value
                DJ_MX.dj = DGV.Rows(i).Cells("单价").Value
                DJ_MX.zk = DGV.Rows(i).Cells("折扣").Value
                ' The discounted unit price is the unit price times the discount rate, for example
                ' 20 × 0.8 = 16.
                DJ_MX.zkdj = DJ_MX.dj * DJ_MX.zk
                DJ_MX.pfmy = DGV.Rows(i).Cells("码洋").Value
                DJ_MX.pfsy = DGV.Rows(i).Cells("实洋").Value
                DJ_MX.bz = DGV.Rows(i).Cells("备注").Value.ToString
                DJ_MX.Bh = DGV.Rows(i).Cells("包号").Value.ToString
                DJ_MX.thsl = OC_DbFiledVal_Ret_DecimalVal(DGV.Rows(i).Cells("提货数量").Value.ToString)
                DJ_MX.thrq = OC_DbFiledVal_Ret_StrVal(DGV.Rows(i).Cells("提货日期").Value.ToString)

                ' In mode 1, items that check_sp_is_wmsp flags are costed as a percentage below
                ' the discounted price. For example, a rate of 30 on a price of 16 gives (1 − 0.3)
                ' × 16 = 11.2. All other items take the stored cost price.
                If LOA_Int_wmsp_gdlll_mode = 1 And SP.check_sp_is_wmsp(DJ_MX.Bkid) Then
                    DJ_MX.cbdj = (1 - LOA_sng_wmsp_ll_bfb / 100) * DJ_MX.zkdj
                Else
                    DJ_MX.cbdj = SP.Get_Sp_CBDj(DJ_MX.Bkid)
                End If
                DJ_MX.cbje = DJ_MX.sl * DJ_MX.cbdj
                DJ_MX.tcds = DGV.Rows(i).Cells("提成点数").Value
                DJ_MX.tcje = DGV.Rows(i).Cells("提成金额").Value
                ' Gross profit is the net amount minus the cost amount. Its rate comes from
                ' Cmp_Mll.
                DJ_MX.mlje = (DJ_MX.pfsy - DJ_MX.cbje)
                DJ_MX.mll = Cmp_Mll(DJ_MX.pfsy, DJ_MX.mlje)
                ' The cost is added before any return negation, so the header cost total is summed
                ' from positive values and negated later with the other header totals.
                DJ_ZB.hjcbje = DJ_ZB.hjcbje + DJ_MX.cbje
                ' Return rows are stored with negative quantity and amounts. The unit price,
                ' discount and cost price keep their sign.
                If TH_Flag = True Then
                    DJ_MX.sl = DJ_MX.sl * (-1)
                    DJ_MX.pfmy = DJ_MX.pfmy * (-1)
                    DJ_MX.pfsy = DJ_MX.pfsy * (-1)
                    DJ_MX.cbje = DJ_MX.cbje * (-1)
                    DJ_MX.tcje = DJ_MX.tcje * (-1)
                    DJ_MX.mlje = DJ_MX.mlje * (-1)
                    DJ_MX.mll = DJ_MX.mll * (-1)
                End If

                ' Detail rows are written for both formal documents and pending orders. Stock and
                ' ledger writes below happen for formal documents only.
                If PFD_ADD_MXB(DJ_MX, dj_type_tmp, DJ_ZB.Dj_Type) = False Then GoTo GoToTran

                If dj_type_tmp = YwDj_Type.Pf_zsd Then

                    If Not Cur_Dj_Type = YwDj_Type.Pf_cjtzd Then

                        ' The quantity passed is negated again. A sale of 5 moves stock by -5, and
                        ' a return already stored as -5 moves stock by +5.
                        If SP.SPKC_Add(DJ_MX.Bkid, DJ_ZB.ck, DJ_MX.sl * (-1), False, IIf(TH_Flag = False, True, False), DTPrq.Value.ToString(OC_format_DateTime), True, DJ_MX.sl) = False Then GoTo GoToTran

                        '取已审核单据进入缓冲保存本地数据库
                        If DJ_MX.sl * (-1) < 0 And Cur_OffLine_State_Flag = False Then

                            ' The index starts at -1, so the first collected bkid lands at 0. The
                            ' array stays Nothing when no row reduces stock or when offline.
                            idx_Count = idx_Count + 1
                            ReDim Preserve Kcsl_Cj_Bkid(idx_Count)
                            Kcsl_Cj_Bkid(idx_Count) = DJ_MX.Bkid
                        End If
                    End If

                    ' One stock ledger row is written per detail row. For Pf_cjtzd the quantity
                    ' and cost are recorded as 0, so only the amount and prices are logged.
                    SP.Kcdtb.djbh = DJ_ZB.djbh
                    SP.Kcdtb.dwbh = DJ_ZB.khbh
                    SP.Kcdtb.dwmc = Uc_kh1.Getmc
                    SP.Kcdtb.rq = DTPrq.Value.ToString(OC_format_DateTime)
                    SP.Kcdtb.ywlx = Cur_Dj_Type
                    SP.Kcdtb.ck = DJ_ZB.ck
                    SP.Kcdtb.Bkid = DJ_MX.Bkid
                    SP.Kcdtb.sl = IIf(Not Cur_Dj_Type = YwDj_Type.Pf_cjtzd, DJ_MX.sl * (-1), 0)
                    SP.Kcdtb.Dj = DJ_MX.dj
                    SP.Kcdtb.Zk = DJ_MX.zk
                    SP.Kcdtb.Zhdj = DJ_MX.zkdj
                    SP.Kcdtb.je = DJ_MX.pfsy * (-1)
                    SP.Kcdtb.cbdj = DJ_MX.cbdj
                    SP.Kcdtb.cbje = IIf(Not Cur_Dj_Type = YwDj_Type.Pf_cjtzd, DJ_MX.cbje * (-1), 0)
                    SP.Kcdtb.gh = DJ_ZB.gh
                    SP.Kcdtb.Ywy = DJ_ZB.ywy
                    SP.Kcdtb.Tcje = DJ_MX.tcje
                    SP.Kcdtb.StoreName = txtStoreName.Text
                    SP.Kcdtb.Jqbh = OC_Curr_jqbh
                    If SP.kcdtb_add(SP.Kcdtb) = False Then GoTo GoToTran
                End If

            Next

            ' The header profit uses the total net amount from the form's text box, not a sum of
            ' the row amounts.
            DJ_ZB.hjmlje = (DJ_ZB.hjsy - DJ_ZB.hjcbje)
            DJ_ZB.hjmll = Cmp_Mll(DJ_ZB.hjsy, DJ_ZB.hjmlje)

            ' Returns negate every header total after the profit is computed, to match the sign of
            ' the detail rows.
            If TH_Flag = True Then
                DJ_ZB.hjsl = DJ_ZB.hjsl * (-1)
                DJ_ZB.hjmy = DJ_ZB.hjmy * (-1)
                DJ_ZB.hjsy = DJ_ZB.hjsy * (-1)
                DJ_ZB.hjysje = DJ_ZB.hjysje * (-1)
                DJ_ZB.hjql = DJ_ZB.hjql * (-1)
                DJ_ZB.hjyszk = DJ_ZB.hjyszk * (-1)
                DJ_ZB.hjcbje = DJ_ZB.hjcbje * (-1)
                DJ_ZB.hjtcje = DJ_ZB.hjtcje * (-1)
                DJ_ZB.hjmlje = DJ_ZB.hjmlje * (-1)
                DJ_ZB.hjmll = DJ_ZB.hjmll * (-1)
            End If


            ' The header is written after all detail rows, inside the same transaction.
            If PFD_ADD_ZB(DJ_ZB, dj_type_tmp, True) = False Then GoTo GoToTran

            '保存单据图片
            If ywdj_pic.ywdj_pic.ywdj_save(YwDj_Type.Pf_zsd, Txtdjbh.Text, UC_ywdj_pic_list1) = False Then GoTo GoToTran



            If dj_type_tmp = YwDj_Type.Pf_zsd Then '只有批发单据直接审核为正式单据时才在客户应收款处生产一笔记录

                ' Pf_cjtzd skips the receivable record but still gets a receipt and a balance
                ' change below.
                If Not Cur_Dj_Type = YwDj_Type.Pf_cjtzd Then

                    If Pfdj_Add() = False Then GoTo GoToTran '保存批发单时用,同时回写客户应收款单笔单据金额
                End If

                Dim tmp_Djbh_1 As String '收款单处理时用
                Dim Skd_ZB As New _DJStruct_Skd_ZB
                Dim Skd_MX As New _DJStruct_Skd_mx


                tmp_Djbh_1 = ""
                Skd_ZB.djbh = ""
                ' The prefix marks receipts that carry money received or a write-off; otherwise
                ' only the document remark is kept.
                Skd_ZB.Bz = IIf(DJ_ZB.hjysje <> 0 Or DJ_ZB.hjql <> 0, "单据保存时收款_", "") & DJ_ZB.djbz
                Skd_ZB.DjType = Cur_Dj_Type
                Skd_ZB.DjType_djbh = Txtdjbh.Text
                Skd_ZB.DwType = YwDj_DwType.Kh
                Skd_ZB.DwType_Dwbh = Uc_kh1.GetBh
                Skd_ZB.Skje = DJ_ZB.hjysje
                Skd_ZB.Qlje = DJ_ZB.hjql
                Skd_ZB.Dec_YSkje = 0
                Skd_ZB.StoreName = DJ_ZB.StoreName
                Skd_ZB.Jsr = DJ_ZB.jsr
                Skd_ZB.Gh = DJ_ZB.gh
                Skd_ZB.Jsfs = DJ_ZB.jsfs
                Skd_ZB.DjJe = DJ_ZB.hjsy
                Skd_ZB.Rq = DJ_ZB.rq
                Skd_ZB.Jqbh = OC_Curr_jqbh
                Skd_ZB.ZF_state = YwDj_Zt.YXDJ
                Skd_ZB.cz_bz = ""

                Skd_MX.djbh = ""
                Skd_MX.Xh = 1
                Skd_MX.Rq = Skd_ZB.Rq
                Skd_MX.Skqx = ""
                Skd_MX.Zje = Skd_ZB.DjJe
                Skd_MX.Sou_Qkje = Skd_ZB.DjJe '原客户欠款金额
                Skd_MX.Bcskje = Skd_ZB.Skje
                Skd_MX.BcQlje = Skd_ZB.Qlje
                ' The remaining debt is the total less the amount received and the write-off, for
                ' example 1000 − 600 − 50 = 350.
                Skd_MX.New_Qkje = Skd_MX.Zje - Skd_MX.Bcskje - Skd_MX.BcQlje
                Skd_MX.Ywlx = Cur_Dj_Type
                Skd_MX.Ywlx_djbh = Skd_ZB.DjType_djbh

                ' Skd_Add returns the new receipt number; an empty number rolls everything back.
                tmp_Djbh_1 = Skd_Add(Skd_ZB, {Skd_MX})
                If tmp_Djbh_1 = "" Then GoTo GoToTran

                '********
                If KH.Kh_Je_Chg(Uc_kh1.GetBh, DJ_ZB.hjsy, DJ_ZB.hjysje, 0, DJ_ZB.hjql) = False Then GoTo GoToTran
            End If

            ' A normal save adds a new history entry. An approval moves the pending order's
            ' history onto the new formal number.
            If Djsh_Flag = False Then
                If Dj_Operation_History_Add(dj_type_tmp, Txtdjbh.Text, "保存单据", "") = False Then GoTo GoToTran
            Else
                If Dj_Operation_History_Chg(YwDj_Type.Pf_ydd, Sou_djbh, YwDj_Type.Pf_zsd, Txtdjbh.Text) = False Then GoTo GoToTran
            End If

            ' Steps after this are outside the transaction. An exception from them reaches Catch
            ' with RecordFlag False, so nothing is rolled back and an empty result is still
            ' returned.
            CNmain.Commit()
            RecordFlag = False


            If Not wxxcx_in_djbh = "" Then

                ' The mini-program order this document was loaded from is removed only after the
                ' save has been committed.
                Wxxcx.MDL_wxxcx.deldj(wxxcx_in_djbh)

            End If


            ' Receives the bkids whose stock went down, collected in the loop, for processing by
            ' warehouse; the array may be Nothing.
            SP.SP_KCSL_cj_proc(Kcsl_Cj_Bkid, cmbck.Text)

            Me.Cursor = Cursors.Default

            If Djsh_Flag = False Then

                ' When a pending order becomes a formal document, setting value 0 asks before
                ' deleting the source order; any other value deletes it and logs this
                ' automatically.
                If Sou_djbh <> "" And Sou_Dj_Type = YwDj_Type.Pf_ydd And dj_type_tmp = YwDj_Type.Pf_zsd Then
                    If LOA_Int_Ydd_SaveAs_Zsd_Del_Ydd = 0 Then
                        If MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & DJ_ZB.djbh & vbCrLf & vbCrLf & "是否要删除这张待审核单？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                            Sysrec_Add(Now(), OC_Curr_Gh, "批发销售-单据保存-正式单据-" & "单号:" & Txtdjbh.Text & ",客户:" & Uc_kh1.Getmc & ",删除原待审核单据:" & Sou_djbh)
                        End If
                    Else
                        Sysrec_Add(Now(), OC_Curr_Gh, "批发销售-单据保存-" & IIf(dj_type_tmp = YwDj_Type.Pf_zsd, "正式单", "待审核") & "-单号:" & Txtdjbh.Text & ",客户:" & Uc_kh1.Getmc & ",删除原待审核单据:" & Sou_djbh)
                        Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
                        MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & DJ_ZB.djbh & vbCrLf & vbCrLf & "原待审核单据【" & Sou_djbh & "】已自动删除")
                    End If
                Else
                    Sysrec_Add(Now(), OC_Curr_Gh, "批发销售-单据保存-" & IIf(dj_type_tmp = YwDj_Type.Pf_zsd, "正式单", "待审核") & "-单号:" & DJ_ZB.djbh & ",客户:" & Uc_kh1.Getmc)
                    MsgBox("单据保存成功！" & vbCrLf & vbCrLf & "单据编号:" & DJ_ZB.djbh)
                End If

                If MsgBox("您现在要打印当前单据吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Sou_djbh = Txtdjbh.Text

                    Prn_Dj(dj_type_tmp, "", False, "")

                End If
            Else
                ' The approval path always deletes the source pending order without asking and
                ' shows no message or print prompt.
                Sysrec_Add(Now(), OC_Curr_Gh, "批发销售-单据审核为正式单-单号:" & DJ_ZB.djbh & ",客户:" & Uc_kh1.Getmc & ",删除原待审核单据:" & Sou_djbh)
                Del_YWDJ(Sou_Dj_Type, New String() {Sou_djbh}, True, "", False)
            End If

            ' The saved number is the success signal; every other exit returns an empty string.
            Save_dj = Txtdjbh.Text
            Exit Function

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The rollback runs only if the transaction was opened and not yet committed.
            If RecordFlag = True Then CNmain.Rollback()
            MsgBox("单据保存失败！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)


            Save_dj = ""
            Exit Function
        Finally
            ' Finally also runs when a GoTo leaves the Try block, before the code at GoToTran.
            If IsNothing(mydr) = False Then mydr.Close()
        End Try

' Reached by GoTo when any step inside the transaction returns False or an empty value. It undoes
' the open transaction and returns an empty result.
GoToTran:
        If RecordFlag = True Then CNmain.Rollback()
        If IsNothing(mydr) = False Then mydr.Close()
        Me.Cursor = Cursors.Default

        Save_dj = ""
    End Function


End Class
