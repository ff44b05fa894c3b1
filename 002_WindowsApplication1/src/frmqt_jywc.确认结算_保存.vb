' Runs the final settlement step of a sale. The confirm button first checks the entered amounts,
' then JSOk may add a WeChat/Alipay entry for the outstanding amount. JSOk then calls Save_Js,
' which checks the payment entries collected in Qtjs and works out cash change. After that it
' blocks card payments in offline mode, runs the scan payment, and writes the settled total and
' discount back to the calling sale form Fqt. Save_Js returns -1 on failure and otherwise the
' highest index of Qtjs, which JSOk uses as the loop bound for renaming entries and building
' Jsfs_Str. Option Compare Text makes the payment-name comparisons here use text rather than
' binary comparison.
Option Compare Text

Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MySetting
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.WxPayAPI
Imports System.Web.HttpUtility
Imports System.Security.Cryptography

Partial Public Class frmqt_jywc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets all five payment slots and their member-card panels, and sets the change labels to
    ''' the negated total so the full amount shows as still owed. For example, a total of 58.00
    ''' gives -58.00.
    ''' </summary>
    Private Sub clear_val()

        Lbjsfs1.Text = ""
        Lbjsfs2.Text = ""
        Lbjsfs3.Text = ""
        Lbjsfs4.Text = ""
        Lbjsfs5.Text = ""

        txtje1.Text = ""
        txtje2.Text = ""
        txtje3.Text = ""
        txtje4.Text = ""
        txtje5.Text = ""


        panhy1.Visible = False
        lbhykh1.Text = ""
        lbknye1.Text = ""

        panhy2.Visible = False
        lbhykh2.Text = ""
        lbknye2.Text = ""

        panhy3.Visible = False
        lbhykh3.Text = ""
        lbknye3.Text = ""

        panhy4.Visible = False
        lbhykh4.Text = ""
        lbknye4.Text = ""

        panhy5.Visible = False
        lbhykh5.Text = ""
        lbknye5.Text = ""

        Pan_zlje_HYK.Visible = False
        lbhykh_ZL.Text = ""
        lbknye_ZL.Text = ""
        Lbzlje_HJ.Text = CDec(lbhjje.Text) * -1
        Lbzlje_Xj.Text = Lbzlje_HJ.Text
        Lbzlje_HYK.Text = 0.ToString(LOA_Str_dj_xsd)
        Pan_zlje_HYK.Visible = False


    End Sub
    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click

        If check_input_je_valited() = False Then Exit Sub
        JSOk()
    End Sub
    ''' <summary>
    ''' Returns False only if the user answers No for a box whose numeric text is longer than 9
    ''' characters. The length includes the decimal point, so "1234567.89" (10 characters) prompts
    ''' and "12345678" does not. The default button is No, so pressing Enter cancels.
    ''' </summary>
    Private Function check_input_je_valited() As Boolean
        Dim str_in As String = "录入的结算金额过大,是否要继续?"
        With txtje1
            If IsNumeric(.Text) Then
                If .Text.Length > 9 Then
                    If MessageBox.Show(str_in, "提醒", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return False
                End If
            End If
        End With

        With txtje2
            If IsNumeric(.Text) Then
                If .Text.Length > 9 Then
                    If MessageBox.Show(str_in, "提醒", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return False
                End If
            End If
        End With
        With txtje3
            If IsNumeric(.Text) Then
                If .Text.Length > 9 Then
                    If MessageBox.Show(str_in, "提醒", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return False
                End If
            End If
        End With
        With txtje4
            If IsNumeric(.Text) Then
                If .Text.Length > 9 Then
                    If MessageBox.Show(str_in, "提醒", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return False
                End If
            End If
        End With
        With txtje5
            If IsNumeric(.Text) Then
                If .Text.Length > 9 Then
                    If MessageBox.Show(str_in, "提醒", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Return False
                End If
            End If
        End With

        Return True

    End Function
    ''' <summary>
    ''' Zfmode "微信支付宝" turns the remaining balance into a scan payment using in_WX_ZFB_skm. Any
    ''' other value settles only the amounts already entered.
    ''' </summary>
    Private Sub JSOk(Optional Zfmode As String = "", Optional in_WX_ZFB_skm As String = "")
        Try
            If Zzsy.mdlzzsy.Zzsy_use_flag Then WindowState = FormWindowState.Minimized
            ' The disabled button acts as a re-entry guard while a settlement is in progress. The
            ' Finally block re-enables it on every exit from the Try, including the early Exit Sub
            ' paths.
            If btnok.Enabled = False Then Exit Sub
            btnok.Enabled = False


            Dim lb_fukuan, wx_zfb_ye, wx_zfb_tz_je As Decimal


            ' Lbzlje_Xj holds change as a negative number while money is still owed, so negating
            ' it gives the amount still to be paid.
            lb_fukuan = CDec(Lbzlje_Xj.Text) * -1
            wx_zfb_tz_je = 0
            ' When this setting is on, Fqt's two totals are compared, and the difference is added
            ' to the amount to be paid by scan.
            If LOA_Int_Qtls_js_wx_zfb_feng = 1 And Zfmode = "微信支付宝" Then
                '此操作是，在打开结算窗体前，可能已经卡内扣款了。所以，需要算出剩余金额，再用剩余金额，调用微信或者支付宝扫码
                wx_zfb_ye = OC_DbFiledVal_Ret_DecimalVal(Fqt.txthjje_sou.Text)
                Dim tmp_dec1, tmp_dec_2 As Decimal
                ' Formatting to "0.00" and parsing back rounds each total to two decimals before
                ' subtracting.
                tmp_dec1 = OC_DbFiledVal_Ret_DecimalVal(wx_zfb_ye.ToString("0.00"))
                wx_zfb_ye = OC_DbFiledVal_Ret_DecimalVal(Fqt.txthjje.Text)
                tmp_dec_2 = OC_DbFiledVal_Ret_DecimalVal(wx_zfb_ye.ToString("0.00"))
                ' Example: txthjje_sou 100.00 and txthjje 99.50 give 0.50, which is added to
                ' lb_fukuan.
                wx_zfb_tz_je = tmp_dec1 - tmp_dec_2
                If wx_zfb_tz_je = 0 Then
                Else
                    lb_fukuan += wx_zfb_tz_je
                End If
            End If
            Select Case Zfmode
                Case "微信支付宝"
                    If TH_Flag Then
                        MessageBox.Show("退货不可以使用【微信、支付宝】支付方式！")
                        If Zzsy.mdlzzsy.Zzsy_use_flag Then Close()
                        Exit Sub
                    End If
                    If lb_fukuan <= 0 Then
                        MessageBox.Show("没有剩余金额需要使用【微信、支付宝】支付！")
                        If Zzsy.mdlzzsy.Zzsy_use_flag Then Close()
                        Exit Sub
                    End If
                    ' The scan payment always goes into the fifth slot, so it cannot be used once
                    ' that slot is already showing.
                    If Pan_jsfs_5.Visible Then
                        MessageBox.Show("软件最多支持5种结算方式!")
                        If Zzsy.mdlzzsy.Zzsy_use_flag Then Close()
                        Exit Sub
                    End If
                    ' The total is raised by the same difference, so the new slot-5 amount still
                    ' balances against lbhjje.
                    If wx_zfb_tz_je <> 0 Then lbhjje.Text = (OC_DbFiledVal_Ret_DecimalVal(lbhjje.Text) + wx_zfb_tz_je).ToString("0.00")
                    Pan_jsfs_5.Visible = True
                    ' This placeholder name is replaced by the payment method name that Pay
                    ' returns once the scan succeeds.
                    Lbjsfs5.Text = "微信\支付宝"
                    txtje5.Text = lb_fukuan.ToString(LOA_Str_dj_xsd)
                    panhy5.Visible = False
                    Lbzlje_Xj.Text = "0.00"

                    ReComput_Window_Heigh()
            End Select

            ' Save_Js may also rewrite entry amounts in Qtjs, for example by taking cash change
            ' off the cash entry.
            Dim T_Zflb_Count As Integer = Save_Js()

            If T_Zflb_Count = -1 Then
                txtje1.Focus()
                If Zzsy.mdlzzsy.Zzsy_use_flag Then Close()
                Exit Sub
            End If
            If Check_hy_SendSms() = False Then
                If Zzsy.mdlzzsy.Zzsy_use_flag Then Close()
                Exit Sub
            End If
            Dim T_Paym As String
            Dim kk As Integer
            Select Case Zfmode
                Case "微信支付宝"
                    ' Pay returns an empty string on failure and otherwise the name used to
                    ' relabel the placeholder entry.
                    T_Paym = Pay(lb_fukuan.ToString("0.00"), in_WX_ZFB_skm)
                    If T_Paym = "" Then
                        If Zzsy.mdlzzsy.Zzsy_use_flag Then
                            Close()
                            Exit Sub
                        End If
                        ' If lbhjje was adjusted by the difference above, the form closes instead
                        ' of undoing the slot-5 entry.
                        If LOA_Int_Qtls_js_wx_zfb_feng = 1 And wx_zfb_tz_je <> 0 Then
                            Close()
                            Exit Sub
                        End If
                        Pan_jsfs_5.Visible = False
                        ' Puts back the outstanding amount as negative change, so the user can
                        ' pick another payment method.
                        Lbzlje_Xj.Text = (lb_fukuan * -1).ToString(LOA_Str_dj_xsd)
                        ReComput_Window_Heigh()
                        Exit Sub
                    Else
                        For kk = 0 To T_Zflb_Count
                            If Qtjs(kk).name = "微信\支付宝" Then Qtjs(kk).name = T_Paym
                        Next
                    End If
                Case Else

            End Select
            Jsfs_Str = ""
            Dim ii As Integer
            ' Joins the names of all entries with "、"; Trim then removes any leading or trailing
            ' separator.
            For ii = 0 To T_Zflb_Count
                Jsfs_Str &= Qtjs(ii).name & "、"
            Next

            Jsfs_Str = Jsfs_Str.Trim("、"c)

            '传递数据
            Dim ls_je As Decimal

            If Not IsNothing(Fqt) Then

                ' This is the amount by which Fqt's total exceeds the settled total. It is passed
                ' to the whole-order discount step.
                ls_je = OC_DbFiledVal_Ret_DecimalVal(Fqt.txthjje.Text) - OC_DbFiledVal_Ret_DecimalVal(lbhjje.Text)

                '考虑可能会有一个满减方案是整单满减;按照会员价销售，需要使用这个
                If PanMjje.Visible And IsNumeric(lbhd_mjje.Text) And Not lbhd_mjmc.Text = "" Then
                    Dim HD_MJJE_Temp_Array() As MyHD.Mdl_零售活动._HD_MJJE
                    HD_MJJE_Temp_Array = MyHD.Mdl_零售活动.HD_MJJE_Read_ALL(lbhd_mjmc.Text, OC_Curr_StoreName, True, False)
                    ' Only the first activity record found for the discount name is used.
                    If Not IsNothing(HD_MJJE_Temp_Array) Then Fqt.Chg_ZD_XCJE(ls_je, HD_MJJE_Temp_Array(0).Salesplb, HD_MJJE_Temp_Array(0).Salesp_fl_name, "")
                End If
                ' Recomputed after the discount step, so the comparison below uses Fqt's total as
                ' it stands at that point.
                ls_je = OC_DbFiledVal_Ret_DecimalVal(Fqt.txthjje.Text) - OC_DbFiledVal_Ret_DecimalVal(lbhjje.Text)
                ' Example: Fqt total 100.00 and settled total 95.00 set Fqt's total to 95.00 and
                ' add 5.00 to its discount total.
                If ls_je <> 0 Then
                    Fqt.txthjje.Text = lbhjje.Text
                    Fqt.txthjyhje.Text = (OC_DbFiledVal_Ret_DecimalVal(Fqt.txthjyhje.Text) + ls_je).ToString("0.00")
                End If
            End If

            ' Setting OK tells the caller the settlement went through. Hiding the button prevents
            ' a second confirm.
            DialogResult = DialogResult.OK

            btnok.Visible = False


        Catch ex As Exception
            MessageBox.Show(ex.Message)
            If Zzsy.mdlzzsy.Zzsy_use_flag Then Close()
        Finally
            ' Clears the scanned code on every exit, so it cannot be reused in a later settlement.
            WX_ZFB_skm = ""
            btnok.Enabled = True

        End Try

    End Sub
    ''' <summary>
    ''' Any entry with a card number and a nonzero amount is refused in offline mode. If no such
    ''' entry exists, the result is True.
    ''' </summary>
    Private Function Check_hy_SendSms() As Boolean
        Dim i As Integer
        Dim i_count As Integer
        i_count = Qtjs.GetUpperBound(0)
        For i = 0 To i_count
            If Qtjs(i).hykh <> "" And Qtjs(i).je <> 0 Then
                If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag Then
                    MessageBox.Show("断网销售模式下不允许卡内扣款！")
                    Return False
                End If
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Every Exit Function returns the preset -1. On success it returns the highest Qtjs index, and
    ''' it may adjust Qtjs amounts and the change labels.
    ''' </summary>
    Private Function Save_Js() As Integer
        Dim Cls_hy As New Class_hy
        Save_Js = -1

        Dim Qtjs_Count, i, ii As Integer
        Dim i_have_xj As Boolean
        i_have_xj = False
        Dim xjje_s As Decimal

        Dim njje_s As Decimal

        ' Get_JS fills Qtjs from the visible slots. -1 here is treated as no payment method
        ' selected.
        Qtjs_Count = Get_JS(True)

        If Qtjs_Count = -1 Then
            MessageBox.Show("请选择一种结算方式！")
            Exit Function
        End If


        If Not Hykh_pwd_Check() Then
            MessageBox.Show("会员密码验证失败!")
            Exit Function
        End If

        ' A negative total skips every check below and returns the count straight away.
        If CDec(lbhjje.Text) < 0 Then Return Qtjs_Count

        xjje_s = 0
        njje_s = 0


        ' Compares every pair once. Two entries with the same non-empty card number and the same
        ' method name are rejected.
        For i = 0 To Qtjs_Count - 1
            For ii = i + 1 To Qtjs_Count
                If Qtjs(i).hykh <> "" AndAlso Qtjs(i).hykh = Qtjs(ii).hykh AndAlso Qtjs(i).name = Qtjs(ii).name Then
                    MessageBox.Show("在同一笔交易里，不可以使用相同的卡号使用相同的结算方式【" & Qtjs(i).name & "】多次结算！")
                    Exit Function
                End If
            Next
        Next





        '会员卡判断
        For i = 0 To Qtjs_Count
            ' Vouchers (代金券) are excluded here because they are checked separately further down.
            ' Each card is checked against its allowed payment share of the total.
            If Qtjs(i).hykh <> "" And Qtjs(i).je > 0 And Qtjs(i).name <> "代金券" Then
                If Cls_hy.Check_Hy_ZF_bfb(Qtjs(i).hykh, OC_DbFiledVal_Ret_DecimalVal(lbhjje.Text), Qtjs(i).je, True) = False Then Exit Function
                ' For a card with purchase restrictions, each row in the sale grid is checked by
                ' its bkid. The first row that fails stops the settlement.
                If Cls_hy.Is_Xgsp_Flag(Qtjs(i).hykh) Then
                    For Each DGVRow As DataGridViewRow In Fqt.DGV.Rows
                        If Cls_hy.Check_Xgsp_spbh(Qtjs(i).hykh, CLng(DGVRow.Cells("bkid").Value)) = False Then
                            MessageBox.Show("会员限购，商品:" & DGVRow.Cells("品名").Value & " 不可销售！")
                            Exit Function
                        End If
                    Next
                End If
            End If
        Next

        Dim wx_djj_je_tmp As Integer
        wx_djj_je_tmp = 0
        For i = 0 To Qtjs_Count
            If Qtjs(i).name = "微信代金券" Then
                wx_djj_je_tmp += 1
                ' A WeChat voucher worth more than the total is capped at the total. The capped
                ' amount is written back to the visible slot whose card label matches.
                If Qtjs(i).je >= CDec(lbhjje.Text) Then
                    Qtjs(i).je = CDec(lbhjje.Text)
                    If Pan_jsfs_1.Visible And lbhykh1.Text = Qtjs(i).hykh Then
                        txtje1.Text = Qtjs(i).je.ToString(LOA_Str_dj_xsd)
                    ElseIf Pan_jsfs_2.Visible And lbhykh2.Text = Qtjs(i).hykh Then
                        txtje2.Text = Qtjs(i).je.ToString(LOA_Str_dj_xsd)
                    ElseIf Pan_jsfs_3.Visible And lbhykh3.Text = Qtjs(i).hykh Then
                        txtje3.Text = Qtjs(i).je.ToString(LOA_Str_dj_xsd)
                    ElseIf Pan_jsfs_4.Visible And lbhykh4.Text = Qtjs(i).hykh Then
                        txtje4.Text = Qtjs(i).je.ToString(LOA_Str_dj_xsd)
                    ElseIf Pan_jsfs_5.Visible And lbhykh5.Text = Qtjs(i).hykh Then
                        txtje5.Text = Qtjs(i).je.ToString(LOA_Str_dj_xsd)
                    Else
                    End If
                End If
            End If
        Next

        ' The count covers all entries, so two WeChat vouchers are rejected even after capping.
        If wx_djj_je_tmp > 1 Then
            MessageBox.Show("微信代金券一次只可以使用一张!")
            Exit Function
        End If


        ' Card balance and voucher validity are checked only for a sale, not for a return.
        If TH_Flag = False Then


            For i = 0 To Qtjs_Count
                Select Case Qtjs(i).name

                    Case "会员卡"
                        Dim sykyed As Decimal
                        sykyed = Cls_hy.HY_Read_Sykyed(Qtjs(i).hykh)
                        If Qtjs(i).je > sykyed Then
                            MessageBox.Show("会员卡内总的剩余可用额度不够，不成完成交易！")
                            Exit Function
                        End If
                    Case "代金券"
                        If CLdjj.Jhm_Check_Use(True, False, Qtjs(i).hykh, "", CDec(lbhjje.Text), Qtjs(i).je, QtHykh) = False Then Exit Function
                End Select


            Next

        End If
        ' This tests the change that was last shown, before it is recomputed below.
        If CDec(Lbzlje_Xj.Text) < 0 Then
            MessageBox.Show("找零不能小于0,请检查录入的结算金额是否正确！")
            Exit Function
        End If
        If Pan_zlje_HYK.Visible Then
            If CDec(Lbzlje_HYK.Text) < 0 Then
                MessageBox.Show("找零存卡的金额不能小于0！")
                Exit Function
            End If
            ' Change stored to the card must be between 0 and the configured maximum.
            If CDec(Lbzlje_HYK.Text) > LOA_Sng_QTLS_zlTOhyk_Max_Je Then
                MessageBox.Show("找零存到会员卡的金额超出了允许了最大值【最多是:" & LOA_Sng_QTLS_zlTOhyk_Max_Je.ToString("0.00") & "】")
                Exit Function
            End If
        End If
        Dim xj_js As Integer
        xj_js = 0
        ' xjje_s sums every entry and njje_s sums only the non-cash entries.
        For i = 0 To Qtjs_Count
            If Qtjs(i).name = "现金" Then
                i_have_xj = True
            End If
            xjje_s = xjje_s + Qtjs(i).je

            If Qtjs(i).name <> "现金" Then

                njje_s += Qtjs(i).je
            End If
        Next

        If i_have_xj Then

            ' Non-cash payments may not exceed the total on their own, so any change can only come
            ' from cash.
            If njje_s > CDec(lbhjje.Text) Then
                MessageBox.Show("非【现金】的结算方式支付的款额过大，结算不成功！")
                Exit Function
            End If

            If xjje_s >= CDec(lbhjje.Text) Then

                ' Example: total 58, card 20, cash 50 gives 70 in all, change 12, and the cash
                ' entry is recorded as 38.
                Lbzlje_Xj.Text = (xjje_s - CDec(lbhjje.Text)).ToString(LOA_Str_dj_xsd)

                For i = 0 To Qtjs_Count
                    If Qtjs(i).name = "现金" Then
                        ' Only the first cash entry is reduced, so the saved amounts add up
                        ' exactly to the total.
                        Qtjs(i).je -= CDec(Lbzlje_Xj.Text)
                        Exit For
                    End If
                Next
                xj_js = Qtjs_Count
            Else
                MessageBox.Show("结算的金额不够！")
                Exit Function
            End If

        Else
            ' With no cash entry, non-cash payments must match the total exactly, since there is
            ' nothing to give change from.
            If njje_s <> CDec(lbhjje.Text) Then

                If njje_s < CDec(lbhjje.Text) Then
                    MessageBox.Show("给付的金额不够，结算不成功！")
                Else
                    MessageBox.Show("给付的金额不等于金额累计，结算不成功！")
                End If

                Exit Function
            Else
                Lbzlje_Xj.Text = 0.ToString(LOA_Str_dj_xsd)
                Lbzlje_HYK.Text = 0.ToString(LOA_Str_dj_xsd)
                Panzl_hyk.Visible = False
                xj_js = Qtjs_Count
            End If
        End If
        ' WeChat vouchers are redeemed only after all checks pass. A failure here still returns
        ' -1.
        If TH_Flag = False Then
            For i = 0 To Qtjs_Count
                Select Case Qtjs(i).name
                    Case "微信代金券"
                        If WxPayAPI.WxPayApi.Qtls_Jywc_wxdjj_cancel(Qtjs(i).hykh) = False Then
                            MessageBox.Show("代金券核销失败!")
                            Exit Function
                        End If
                End Select
            Next
        End If

        Return xj_js


    End Function

End Class
