' Handles the retail checkout grid: it recomputes the total boxes after each row change, cancels a
' transaction, checks stock and below-cost prices, and completes a sale. A cash button or menu
' click runs Start_JS, which calls JYWC(1). JYWC runs Check_Save for validation, then Save_Lsdj,
' and then clears the form. All methods share the DGV rows and the total text boxes. TH_Flag marks
' return mode and flips signs. The Check_Kcsl arrays hold per-product quantities for the stock
' check. Option Compare Text makes string comparisons such as the "" tests case-insensitive.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyYgxx
Imports WindowsApplication1.OffLineSale
Imports WindowsApplication1.ZZSY

Partial Public Class frmqt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sums 数量 over every grid row whose bkid matches, so a product on several rows counts once in
    ''' total; returns 0 if none match.
    ''' </summary>
    Private Function Get_Sp_Dgv_hjSL(ByVal bkid As Long) As Decimal
        Get_Sp_Dgv_hjSL = 0

        For Each dr As DataGridViewRow In DGV.Rows
            If dr.Cells("bkid").Value = bkid Then Get_Sp_Dgv_hjSL = Get_Sp_Dgv_hjSL + dr.Cells("数量").Value
        Next
    End Function
    ''' <summary>
    ''' Row_Proc 1 adds, 2 deletes, 3 edits (Sousl/Souje are the row's old quantity and amount), 4
    ''' clears all and 5 does nothing. In every case the loop below then recounts all rows and
    ''' overwrites the amount and quantity totals.
    ''' </summary>
    Sub JE_Row_Chg(ByVal Row_Proc As Integer, ByVal dr As DataGridViewRow, ByVal Sousl As Decimal, ByVal Souje As Decimal)
        Class_Dgv.DgvRow_Row_Set_Color(dr, "数量")
        Dim spbkid() As Long
        Dim hjje As Decimal = 0, hjsl As Decimal = 0
        Dim hjcbje As Decimal = 0
        Dim ZkjeA As Decimal = 0

        Dim hjtcje As Decimal = 0
        Dim he As Boolean
        Dim dr_cbj As Decimal = 0, dr_sl As Decimal, dr_je As Decimal, dr_dj As Decimal, i As Integer

        ' Non-numeric box text leaves the running totals at 0 rather than failing CDec.
        If IsNumeric(txthjje_sou.Text) Then hjje = CDec(txthjje_sou.Text)
        If IsNumeric(txthjsl.Text) Then hjsl = CDec(txthjsl.Text)
        Select Case Row_Proc
            Case 1 '增加
                ' Each case first normalises the row amount through je_to_zero before reading it
                ' back.
                dr.Cells("金额").Value = MyDJ.Mdl_金额_收款单_付款单.je_to_zero(dr.Cells("金额").FormattedValue)
                dr_je = dr.Cells("金额").FormattedValue
                dr_sl = dr.Cells("数量").FormattedValue

                txthjje_sou.Text = (hjje + dr_je).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (hjsl + dr_sl).ToString(OC_format_Num)
            Case 3 '修改	
                dr.Cells("金额").Value = MyDJ.Mdl_金额_收款单_付款单.je_to_zero(dr.Cells("金额").FormattedValue)

                dr_je = dr.Cells("金额").FormattedValue
                dr_sl = dr.Cells("数量").FormattedValue
                ' An edit removes the old values and adds the new ones, e.g. total 50, old row 10,
                ' new row 12 gives 52.
                txthjje_sou.Text = (hjje - Souje + dr_je).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (hjsl - Sousl + dr_sl).ToString(OC_format_Num)
            Case 2 '删除		
                dr.Cells("金额").Value = MyDJ.Mdl_金额_收款单_付款单.je_to_zero(dr.Cells("金额").FormattedValue)
                dr_je = dr.Cells("金额").FormattedValue
                dr_sl = dr.Cells("数量").FormattedValue
                txthjje_sou.Text = (hjje - dr_je).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (hjsl - dr_sl).ToString(OC_format_Num)
            Case 4 '全清
                ' Clearing resets every total box, including the ones the recount below also
                ' rewrites.
                txthjje.Text = "0"
                txthjje_sou.Text = (0).ToString(LOA_Str_dj_xsd)
                txthjsl.Text = (0).ToString(OC_format_Num)
                txthjspzl.Text = "0"
                txthjMy.Text = "0"
                txthjyhje.Text = "0"
            Case 5
        End Select
        txthjje.Text = MyDJ.Mdl_金额_收款单_付款单.qtjelj_je_xs(txthjje_sou.Text)

        ' Sized to the row count plus one element; distinct bkids are stored from index 1 to
        ' Row_count, so index 0 stays unused and at most Count entries fit.
        ReDim spbkid(DGV.Rows.Count)
        Dim Row_count As Decimal = 0
        Dim hjpzsl As Decimal = 0, hjallsl As Decimal = 0, hjallcje As Decimal = 0
        Dim hjjeZ As Decimal = 0
        For Each dr_c As DataGridViewRow In DGV.Rows
            ' On delete the row is still in DGV, so it is skipped here to keep it out of the
            ' recount.
            If Row_Proc = 2 AndAlso dr_c.Index = dr.Index Then Continue For

            '数量  金额   提成点数
            dr_sl = dr_c.Cells("数量").FormattedValue
            dr_je = dr_c.Cells("金额").FormattedValue
            dr_dj = dr_c.Cells("单价").FormattedValue
            hjjeZ += dr_c.Cells("金额").FormattedValue
            ' Commission total is each row amount times its 提成点数, summed.
            hjallcje += dr_je * dr_c.Cells("提成点数").Value
            hjallsl += dr_sl
            ' hjpzsl is the list-price total, quantity × unit price, before discounts.
            hjpzsl += (dr_sl * dr_dj)

            he = False
            ' Linear search over the bkids seen so far; a new bkid increments Row_count, which
            ' becomes the distinct-product count shown in txthjspzl.
            For i = 1 To Row_count
                If spbkid(i) = dr_c.Cells("bkid").Value.ToString Then '合计	
                    he = True
                    Exit For
                End If
            Next
            If Not he Then
                Row_count += 1
                spbkid(Row_count) = dr_c.Cells("bkid").Value
            End If
        Next
        txthjje_sou.Text = hjjeZ

        txthjje.Text = MyDJ.Mdl_金额_收款单_付款单.qtjelj_je_xs(txthjje_sou.Text)
        ' ZkjeA comes from the total of the full recount, not from the running total built by the
        ' Select Case.
        If IsNumeric(txthjje.Text) Then ZkjeA = CDec(txthjje.Text)
        txthjtcje.Text = hjallcje.ToString(LOA_Str_dj_xsd)
        txthjMy.Text = hjpzsl.ToString(LOA_Str_dj_xsd)
        txthjspzl.Text = Row_count.ToString(OC_format_Num)
        ' Discount shown is list total minus payable total, e.g. 2 × 10 list with amount 18 gives
        ' 2.
        txthjyhje.Text = (hjpzsl - ZkjeA).ToString(LOA_Str_dj_xsd)
        txthjsl.Text = hjallsl.ToString(OC_format_Num)
        Set_Color_Style(True)
        disp_pic2()
    End Sub
#Region "按键取消交易按钮"
    ''' <summary>
    ''' Users without the cancel permission must pass the frmenter authorisation dialog.
    ''' Confirmation is asked only when rows exist, and an empty grid is cleared without asking.
    ''' </summary>
    Private Sub btnqxjy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnqxjy.Click, mnuqxjy.Click
        If Not OC_Check_Ygqx("零售_取消交易", False, "") Then
            Dim frmenter As New frmenter("零售_取消交易")
            If frmenter.ShowDialog <> DialogResult.OK Then txtbhtm.Focus() : Exit Sub
        End If

        If DGV.Rows.Count > 0 Then
            If MessageBox.Show("您确认要取消当前录入的内容吗？", "提示", MessageBoxButtons.YesNo) = vbNo Then txtbhtm.Focus() : Exit Sub
        End If
        Clear_Val(False)

        ' Logged only when the system-record setting is 1.
        If LOA_Int_Qtls_Sysrec_ALL = 1 Then Sysrec_Add(Now(), OC_Curr_Gh, "前台零售-取消交易")
        txtbhtm.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' The button is disabled while Start_JS runs so a second click cannot start another
    ''' settlement. Finally re-enables it, and the Catch swallows any exception.
    ''' </summary>
    Private Sub BtnJs_cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJs_Cash.Click
        Try
            BtnJs_Cash.Enabled = False
            Start_JS()
        Catch ex As Exception
        Finally
            BtnJs_Cash.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Same guard as the button, for the menu entry.
    ''' </summary>
    Private Sub MnuJs_Cash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuJs_Cash.Click
        Try
            MnuJs_Cash.Enabled = False
            Start_JS()
        Catch ex As Exception
        Finally
            MnuJs_Cash.Enabled = True
        End Try
    End Sub

    Private Sub Start_JS()

        Try
            'JS_type=1 现金结算,=2 打印销售小票
            JYWC(1)
            txtbhtm.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the saved receipt number, or "" when the grid is empty, a check fails, the user
    ''' declines or saving fails.
    ''' </summary>
    Private Function JYWC(ByVal JS_Type As Integer, Optional ByVal SouDjbh As String = "", Optional ByVal WX_ZFB_skm As String = "") As String
        Dim LSDH As String
        Dim djbz_input_flag As Boolean = False

        If DGV.Rows.Count = 0 Then Return ""

        ' An abnormal-settlement reason is forced only when abnormal-document info exists, the
        ' setting is 1 and no remark is entered yet. Cancelling or leaving it empty aborts.
        If Not IsNothing(abort_dj.Mdl_异常结算单据.djinfo) And LOA_Int_QTLS_abort_dj_save_input_remark = 1 And cmbdjbz.Text = "" Then
            Dim frm_input As New frmselect_cmb
            frm_input.lbmc.Text = "异常结算原因："
            Fill_Ywdjbz(frm_input.cmbmc)
            frm_input.btndjbz_gl.Visible = True
            frm_input.cmbmc.DropDownStyle = ComboBoxStyle.DropDown
            If frm_input.ShowDialog = DialogResult.OK Then
                cmbdjbz.Text = frm_input.cmbmc.Text
            End If
            If cmbdjbz.Text = "" Then
                MessageBox.Show("您还没有输入异常结算原因!")
                Return ""
            End If
        End If

        ' The member card is read "before" saving and again "after", around Save_Lsdj.
        WxPayAPI.WxPayApi.WxHyk_Read_Hylb_AND_JF(lbhykh.Text, "before")
        MyDevice.Mdl_硬件接口.Pd_Disp("总计", "", 0, txthjje.Text, 0)

        LSDH = ""
        Select Case JS_Type
            ' Types 2, 4 and 5 skip Check_Save validation; every other type must pass it.
            Case 2, 4, 5
            Case Else
                If Not Check_Save() Then Return ""
        End Select
        Dim LSD_lq_info As String
        ' A non-empty result means the source document handed out vouchers, so the user must
        ' confirm before continuing.
        LSD_lq_info = CLdjj.Zjhd_Get_Lsd_Jinfo_To_Prn(SouDjbh)
        If LSD_lq_info <> "" Then
            If MessageBox.Show("注意:单据【" & SouDjbh & "】有过赠送代金券，您确认要继续退货吗？" & vbCrLf & vbCrLf & LSD_lq_info, "退货", MessageBoxButtons.YesNo) = DialogResult.No Then Return ""
        End If

        LSDH = Save_Lsdj(JS_Type, SouDjbh, WX_ZFB_skm, "")
        ' On save failure the salesperson is cleared and the form keeps its rows.
        If LSDH = "" Then
            cmbywy.Text = ""
            Return ""
        End If

        If LOA_Int_Qtls_Sysrec_ALL = 1 Then Sysrec_Add(Now(), OC_Curr_Gh, "前台零售-交易完成，零售单号:" & LSDH & ",合计金额:" & txthjje.Text)
        WxPayAPI.WxPayApi.WxHyk_Read_Hylb_AND_JF(lbhykh.Text, "after")
        ' The amount is negated in return mode, e.g. a total of 30 is passed as -30 when TH_Flag
        ' is set.
        WxPayAPI.WxPayApi.Wxhyk_Wxzf_JYWC_proc(lbhykh.Text, CDec(txthjje.Text) * IIf(TH_Flag = False, 1, -1))

        Select Case JS_Type
            ' These types return without clearing the form.
            Case 2, 3, 4, 5
                Return LSDH
            Case Else
                ' The member number is captured before Clear_Val so it can be re-entered when the
                ' keep-member setting is 1.
                Dim pre_HYkh As String = lbhykh.Text
                Clear_Val(False)
                If LOC_int_qtls_hykh_keep = 1 And pre_HYkh <> "" Then proc_btn_input_hykh(pre_HYkh)
                ' Pending input in QTLS_ZL_input_str is moved into the barcode box with the caret
                ' at its end, then emptied.
                If QTLS_ZL_input_str <> "" Then
                    txtbhtm.Text = QTLS_ZL_input_str
                    txtbhtm.Select(txtbhtm.Text.Length, 0)
                    QTLS_ZL_input_str = ""
                End If
                Return LSDH
        End Select
    End Function

    Private Function Check_Save() As Boolean
        Dim Row_num As Integer
        Dim Bkid() As Long, hyxgzt() As Long

        ' The warehouse text must match an item of cmbck.
        If Not Check_CMB_samp_strval(cmbck, cmbck.Text) Then MessageBox.Show("当前仓库名称不正确，请重新选择！") : Return False
        ' When salespersons are required and none is chosen, the user picks one from the store's
        ' staff. No list or no pick fails the save.
        If (LOA_Int_QTLS_useywy = 1) And cmbywy.Text = "" Then
            Dim ywy_all_arr() As String = Get_all_StoreName_Look_yg_arr(OC_Curr_StoreName, False)
            If ywy_all_arr Is Nothing Then Return False
            cmbywy.Text = Selct_btn_info_RetMC(ywy_all_arr, "选择业务员", "")
            If cmbywy.Text = "" Then Return False
        End If

        If lbhykh.Text <> "" Then
            ' For a restricted member, every row's product must pass Check_Xgsp_spbh; the first
            ' failing row stops the save.
            If hy.Is_Xgsp_Flag(lbhykh.Text) Then
                For Each dr As DataGridViewRow In DGV.Rows
                    If Not hy.Check_Xgsp_spbh(lbhykh.Text, dr.Cells("bkid").Value) Then MessageBox.Show("会员限购，商品:" & dr.Cells("品名").Value & " 不可销售！") : Return False
                Next
            End If
        End If
        ' -1 checks every row; -1 returned means the user declined a below-cost row.
        If Check_DjLowCbj_prompt(-1) = -1 Then Return False
        If MyHD.Mdl_零售活动.Check_Qt_Save_QTHD_Only_HY(Me) = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Returns 0 to go on or -1 when the user answers No. RowNum -1 scans all rows; any other value
    ''' scans only that row. With the prompt setting at 0 nothing is checked.
    ''' </summary>
    Private Function Check_DjLowCbj_prompt(RowNum As Integer)
        If LOA_Int_qtls_xsj_low_cbj_prompt = 0 Then Return 0
        Dim i_start As Integer = 0, i_end As Integer = DGV.Rows.Count - 1

        If RowNum <> -1 Then
            i_start = RowNum : i_end = RowNum
        End If

        For i As Integer = i_start To i_end
            Dim dr As DataGridViewRow = DGV.Rows(i)
            ' Rows with bkid 0 and rows tied to an activity type or name are never prompted.
            If dr.Cells("bkid").Value = 0 Then Continue For
            Dim Dr_HDtype As String = dr.Cells("活动类型").Value.ToString
            Dim Dr_HDmc As String = dr.Cells("活动名称").Value.ToString
            If Dr_HDtype <> "" Or Dr_HDmc <> "" Then Continue For

            ' Effective price is unit price × discount, e.g. 10 × 0.9 = 9; a cost of 9.5 would
            ' prompt.
            Dim dr_djlow As Decimal = dr.Cells("单价").Value * dr.Cells("折扣").Value
            Dim dr_cbj As Decimal = dr.Cells("成本单价").Value
            ' In this mode the cost is derived from the price, e.g. 20% on 9 gives 7.2. For a
            ' positive price and a percentage from 0 to 100 it never exceeds the price, so such
            ' rows don't prompt.
            If LOA_Int_wmsp_gdlll_mode = 1 And SP.check_sp_is_wmsp(OC_DbFiledVal_Ret_LongVal(dr.Cells("bkid").Value)) Then
                dr_cbj = (1 - LOA_sng_wmsp_ll_bfb / 100) * dr_djlow '计算商品成本价 ，成本价=售价*(1-网麦售价毛利)
            End If

            ' Zero or negative cost is treated as unknown and skipped.
            If dr_cbj <= 0 Then Continue For

            If dr_cbj > dr_djlow Then
                If MessageBox.Show("第 " & (i + 1).ToString & " 行的商品售价低于成本，您要继续吗？" & vbCrLf & vbCrLf & dr.Cells("条形码").Value.ToString & vbCrLf & dr.Cells("品名").Value.ToString, "提醒", MessageBoxButtons.YesNo) = DialogResult.No Then Return -1
            End If
        Next
        Return 0
    End Function

    Private Function Check_Sp_KCSL_All() As Boolean
        ' Returns and offline mode with downloaded stock setting 1 skip the stock check.
        If TH_Flag = True Then Return True
        If Cur_OffLine_State_Flag And LOC_Int_Offline_Down_info_kcsl = 1 Then Return True

        Dim Row_num As Integer = -1

        Dim he As Boolean = False
        For i As Integer = 0 To DGV.Rows.Count - 1
            he = False

            ' Row_num starts at -1, so the first row always appends. Quantities of repeated bkids
            ' are summed into Check_Kcsl_SL.
            For s As Integer = 0 To Row_num
                If Check_Kcsl_Bkid(s) = DGV.Rows(i).Cells("bkid").Value Then
                    he = True
                    Check_Kcsl_SL(s) += CDec(DGV.Rows(i).Cells("数量").Value)
                End If
            Next
            If he = False Then
                Row_num = Row_num + 1
                ReDim Preserve Check_Kcsl_Bkid(Row_num)
                ReDim Preserve Check_Kcsl_SL(Row_num)
                Check_Kcsl_Bkid(Row_num) = DGV.Rows(i).Cells("bkid").Value
                Check_Kcsl_SL(Row_num) = DGV.Rows(i).Cells("数量").Value
            End If

        Next

        ' Quantities become negative because a sale removes stock, e.g. 3 sold is checked as -3.
        If TH_Flag = False Then
            For i As Integer = 0 To Row_num
                Check_Kcsl_SL(i) = Check_Kcsl_SL(i) * (-1)
            Next
        End If
        Dim Myclasssp As New Class_SP
        If Myclasssp.SPKC_Check_FKC(Check_Kcsl_Bkid, Check_Kcsl_SL, cmbck.Text, True) = False Then Return False
        Return True
    End Function

    Private Function Check_Sp_KCSL_Simp(ByVal bkid As Long, ByVal SL As Decimal) As Boolean '单个商品
        If TH_Flag Then Return True
        If Cur_OffLine_State_Flag And LOC_Int_Offline_Down_info_kcsl = 1 Then Return True

        ' Adds what the grid already holds for this product, e.g. 3 in the grid plus 2 new is
        ' checked as -5.
        SL = SL + Get_Sp_Dgv_hjSL(bkid)
        If TH_Flag = False Then
            SL = SL * (-1)
        End If

        If Not SP.SPKC_Check_FKC({bkid}, {SL}, cmbck.Text, True) Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Each voucher payment with a non-zero amount must not exceed what the current grid allows for
    ''' that voucher; the first excess fails.
    ''' </summary>
    Private Function Check_Djj_jsje(f As frmqt_jywc) As Boolean
        For i = 0 To f.Qtjs.GetUpperBound(0)
            If f.Qtjs(i).name = "代金券" And f.Qtjs(i).je <> 0 Then
                Dim Qtjs_kmye As Decimal = CLdjj.Get_Qt_Dgv_Allow_Jsje(Me, f.Qtjs(i).hykh)
                If Qtjs_kmye < f.Qtjs(i).je Then MessageBox.Show("券:【" & f.Qtjs(i).hykh & "】 允许对当前交易商品结算的最大金额是:" & Qtjs_kmye.ToString(LOA_Str_dj_xsd) & " ！") : Return False
            End If
        Next

        Return True
    End Function
    Sub zzsy_add_sp(ByVal bkid As Long)
        ' Adds the product with quantity 1 by passing "=" and the bkid to Bhtm_Keydown.
        txtsl.Text = "1"
        Bhtm_Keydown("=", bkid)
    End Sub
    Function zzsy_save_dj(ByVal hykh As String, ByVal WX_ZFB_skm As String) As String
        ' With a card number, the payable total must not exceed the card's remaining usable
        ' amount.
        If hykh <> "" Then
            Dim Synode As Decimal = hy.HY_Read_Sykyed(hykh)
            If OC_DbFiledVal_Ret_DecimalVal(txthjje.Text) > Synode Then disp_prompt_window("卡内的剩余可用额度不够，不能完成交易！", 5000) : Return ""
        End If

        ' Saves with type 6. On success the form closes with Close_Window_Prompt_Flag off, and the
        ' flag is set back afterwards.
        Dim djbh As String = Save_Lsdj(6, "", WX_ZFB_skm, hykh)
        If djbh <> "" Then
            Close_Window_Prompt_Flag = False
            Me.Close()
            Close_Window_Prompt_Flag = True
        End If

        Return djbh
    End Function

End Class
