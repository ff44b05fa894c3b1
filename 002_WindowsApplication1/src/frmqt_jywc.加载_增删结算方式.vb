' Sets up and edits the payment rows of the checkout-completion form. There are up to five rows,
' each with a method label, an amount box and an optional card panel. Load picks three default
' methods from configured strings, based on whether a member card number is set, whether its
' balance covers the total, and the refund settings. It then swaps member-card rows for cash when
' there is no member or the till is offline, and prefills the card amounts. Jsfs_Add fills the
' first hidden row from a dialog and Jsfs_Dec hides the last visible one, each calling
' Comput_ZLJE, while ReComput_Window_Heigh resizes the form after row visibility changes; Option
' Compare Text makes every method-name comparison below a text comparison.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.OffLineSale

Partial Public Class frmqt_jywc
    Inherits System.Windows.Forms.Form

    Private Sub frmqt_jywc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Select_hykh_Flag is held False while the rows are being set up and is set True only
        ' after the defaults and row visibility are in place.
        Select_hykh_Flag = False
        clear_val()
        ' With no member card number, the three "NoHY" method strings are used; otherwise the
        ' choice depends on whether the card balance covers the total in lbhjje.
        If QtHykh = "" Then
            Lbjsfs1.Text = LOC_Str_Qtls_Jsfs_Mode_NoHY_1
            Lbjsfs2.Text = LOC_Str_Qtls_Jsfs_Mode_NoHY_2
            Lbjsfs3.Text = LOC_Str_Qtls_Jsfs_Mode_NoHY_3
        Else
            Dim qt_hyk_knye As Decimal = 0 '青提会员卡余额
            qt_hyk_knye = HY.HY_Read_knye(QtHykh)
            ' Example: with a balance of 80.00 and a total of 120.00, the "NoEnjoy" set is shown;
            ' with a balance of 200.00 the "Enjoy" set is shown.
            If qt_hyk_knye < CDec(lbhjje.Text) Then
                Lbjsfs1.Text = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_1
                Lbjsfs2.Text = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_2
                Lbjsfs3.Text = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_3
            Else
                Lbjsfs1.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_1
                Lbjsfs2.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_2
                Lbjsfs3.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_3
            End If

            ' On a refund with the setting on, the "Enjoy" set replaces whatever was chosen above,
            ' even if the balance is short. When the check setting is 1 this only happens if the
            ' balance is nonzero; when it is 0 it always happens.
            If LOC_int_Qtls_th_hyk_no_zero_thd_knye = 1 And Fqt.optth.Checked = True Then '如果设置了有余额才能退的话
                If (LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 1 And qt_hyk_knye <> 0) Or LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 0 Then
                    Lbjsfs1.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_1
                    Lbjsfs2.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_2
                    Lbjsfs3.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_3
                End If
            End If
        End If
        ' Called here, before the cash substitutions below, so rows whose default label is empty
        ' are hidden and the form height matches the visible rows.
        ReComput_Window_Heigh()
        Select_hykh_Flag = True


        ' Without a member, rows 2 and 3 fall back to cash. A member-card first row is hidden and
        ' the add dialog opens preset to 会员卡, so Jsfs_Add refills row 1 from whatever the cashier
        ' picks there.
        If QtHykh = "" Then
            If Lbjsfs2.Text = "会员卡" Then
                Lbjsfs2.Text = "现金"
            End If
            If Lbjsfs3.Text = "会员卡" Then
                Lbjsfs3.Text = "现金"
            End If
            If Lbjsfs1.Text = "会员卡" Then '解决根据会员折扣计算的方式来结算不出现第一个
                Pan_jsfs_1.Visible = False      '第一行其他使用会员卡的结算
                Jsfs_Add("会员卡")
            End If
        End If


        ' Offline, no row may default to the member card, so each such label becomes cash.
        If Cur_OffLine_State_Flag = True Then
            If Lbjsfs1.Text = "会员卡" Then
                Lbjsfs1.Text = "现金"
            End If
            If Lbjsfs2.Text = "会员卡" Then
                Lbjsfs2.Text = "现金"
            End If
            If Lbjsfs3.Text = "会员卡" Then
                Lbjsfs3.Text = "现金"
            End If
        End If

        LBHelpText.Text = "F1:光标到结算" & vbNewLine _
                            & "F2:增加结算" & vbNewLine _
                            & "F3:删除结算"
        ' The F4 hint is only added online, matching ZLMode_Switch, which does nothing offline.
        If Cur_OffLine_State_Flag = False Then
            LBHelpText.Text &= vbNewLine & "F4:找零到卡"
        End If
        Pan_zlje_HYK.Visible = False
        ' The credit-sale hint needs both the credit setting and a member card number.
        If LOA_Int_HY_QK = 1 And QtHykh <> "" Then
            LBHelpText.Text &= vbNewLine & "F9:欠款消费"
        End If


        ' For each member-card row, the card number and balance are shown and the amount is
        ' prefilled with the smaller of balance and total. Example: a balance of 80.00 against a
        ' total of 120.00 gives 80.00. By this point rows 2 and 3 only read 会员卡 when a member
        ' number exists, because the block above replaced them otherwise.
        If Lbjsfs1.Text = "会员卡" And QtHykh <> "" Then
            lbhykh1.Text = QtHykh
            lbknye1.Text = HY.HY_Read_knye(QtHykh).ToString("0.00")
            panhy1.Visible = True
            If CDec(lbknye1.Text) >= CDec(lbhjje.Text) Then
                txtje1.Text = lbhjje.Text
            Else
                txtje1.Text = lbknye1.Text
            End If


            ' On a refund under the same settings as above, the full total is prefilled even if it
            ' exceeds the balance.
            If LOC_int_Qtls_th_hyk_no_zero_thd_knye = 1 And Fqt.optth.Checked = True Then '如果设置了有余额才能退的话
                If (LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 1 And CDec(lbknye1.Text) <> 0) Or LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 0 Then
                    txtje1.Text = lbhjje.Text '退会时有余额才能用
                End If
            End If

            ' Only row 1 is further capped by the member's maximum payable amount from
            ' HY.Get_Hy_max_ZF_je.
            Dim Max_JS_je1 As Decimal = HY.Get_Hy_max_ZF_je(QtHykh, OC_DbFiledVal_Ret_DecimalVal(lbhjje.Text), False)
            If OC_DbFiledVal_Ret_DecimalVal(txtje1.Text) > Max_JS_je1 Then
                txtje1.Text = Max_JS_je1.ToString("0.00")
            End If
        End If
        If Lbjsfs2.Text = "会员卡" Then
            lbhykh2.Text = QtHykh
            lbknye2.Text = HY.HY_Read_knye(QtHykh).ToString("0.00")
            panhy2.Visible = True
            If CDec(lbknye2.Text) >= CDec(lbhjje.Text) Then
                txtje2.Text = lbhjje.Text
            Else
                txtje2.Text = lbknye2.Text
            End If


            If LOC_int_Qtls_th_hyk_no_zero_thd_knye = 1 And Fqt.optth.Checked = True Then '如果设置了有余额才能退的话
                If (LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 1 And CDec(lbknye2.Text) <> 0) Or LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 0 Then
                    txtje2.Text = lbhjje.Text '退会时有余额才能用
                End If
            End If
        End If
        If Lbjsfs3.Text = "会员卡" Then
            lbhykh3.Text = QtHykh
            lbknye3.Text = HY.HY_Read_knye(QtHykh).ToString("0.00")
            panhy3.Visible = True
            If CDec(lbknye3.Text) >= CDec(lbhjje.Text) Then
                txtje3.Text = lbhjje.Text
            Else
                txtje3.Text = lbknye3.Text
            End If


            If LOC_int_Qtls_th_hyk_no_zero_thd_knye = 1 And Fqt.optth.Checked = True Then '如果设置了有余额才能退的话
                If (LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 1 And CDec(lbknye3.Text) <> 0) Or LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 0 Then
                    txtje3.Text = lbhjje.Text '退会时有余额才能用
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Recomputes the layout after any change in row visibility. Row 1 is always re-shown; rows 2
    ''' to 5 are hidden when their method label is empty but are never re-shown here.
    ''' </summary>
    Private Sub ReComput_Window_Heigh()
        Pan_jsfs_1.Visible = True '增加显示，因为如果有一行，退出后，再结算时，第一行不能加出来。因为第一行的值要变化的才对。
        If Lbjsfs2.Text = "" Then '目前结算客户的窗体不能缩放，所以动态去更改高度。
            Pan_jsfs_2.Visible = False
        End If
        If Lbjsfs3.Text = "" Then
            Pan_jsfs_3.Visible = False
        End If
        If Lbjsfs4.Text = "" Then
            Pan_jsfs_4.Visible = False
        End If
        If Lbjsfs5.Text = "" Then
            Pan_jsfs_5.Visible = False
        End If
        ' The container height is the sum of the visible row heights, starting with row 1.
        Pan_jsfs.Height = Pan_jsfs_1.Height
        If Pan_jsfs_2.Visible = True Then
            Pan_jsfs.Height += Pan_jsfs_2.Height
        End If
        If Pan_jsfs_3.Visible = True Then
            Pan_jsfs.Height += Pan_jsfs_3.Height
        End If
        If Pan_jsfs_4.Visible = True Then
            Pan_jsfs.Height += Pan_jsfs_4.Height
        End If
        If Pan_jsfs_5.Visible = True Then
            Pan_jsfs.Height += Pan_jsfs_5.Height
        End If

        ' The form ends 40 pixels below the button panel, grows by the change-to-card panel when
        ' it is shown, and is never shorter than 40 pixels below the mode-switch button. Example:
        ' button panel top 300 and height 50 gives 390, and a visible 60-pixel card panel makes it
        ' 450.
        Me.Height = Pan_Btn.Top + Pan_Btn.Height + 40
        If Pan_zlje_HYK.Visible = True Then
            Me.Height += Pan_zlje_HYK.Height 'ajust size
        End If
        If Me.Height < BtnZLMode_Switch.Top + BtnZLMode_Switch.Height + 40 Then
            Me.Height = BtnZLMode_Switch.Top + BtnZLMode_Switch.Height + 40
        End If
    End Sub

    Private Sub btnjs_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjs_add.Click
        Jsfs_Add("")
    End Sub

    Private Sub btnjs_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnjs_del.Click
        Jsfs_Dec()
    End Sub

    Private Sub btnzltohyk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzltohyk.Click
        ZLMode_Switch()
    End Sub

    Private Sub btnqkxf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnqkxf.Click, BtnJsfs_QK.Click
        ' Both credit buttons stay disabled while the credit sale runs, so a second click cannot
        ' start another. Errors are shown to the cashier, and the buttons are always re-enabled.
        Try
            btnqkxf.Enabled = False
            BtnJsfs_QK.Enabled = False
            Jsfs_QK()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            btnqkxf.Enabled = True
            BtnJsfs_QK.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Function keys mirror the buttons. F5, F12 and Escape only act when their button is visible
    ''' and enabled, while F7 calls the cancel handler unconditionally.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If Pan_jsfs_1.Visible = True And txtje1.Visible = True Then
                    txtje1.Focus()
                End If
            Case Keys.F2
                Jsfs_Add("")
            Case Keys.F3
                Jsfs_Dec()
            Case Keys.F4
                ZLMode_Switch()
            Case Keys.F5
                If btnok.Enabled = True And btnok.Visible = True Then
                    Call btnok_Click(Me, Nothing)
                End If
            Case Keys.F7
                Call btncancel_Click(Me, Nothing)
            Case Keys.F9
                ' F9 runs the credit sale directly rather than through the button handler.
                Jsfs_QK()
            Case Keys.F12
                If btnwxpay.Visible = True And btnwxpay.Enabled = True Then
                    btnwxpay_Click(Me, Nothing)
                End If
            Case Keys.Escape
                If btncancel.Visible = True And btncancel.Enabled = True Then
                    Call btncancel_Click(Me, Nothing)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Splits the change between cash and a member card. Lbzlje_HJ holds the total change; text
    ''' that is not numeric is treated as -1.
    ''' </summary>
    Private Sub ZLMode_Switch()
        If Cur_OffLine_State_Flag = True Then
            Return
        End If
        Dim ZLJE_Sr As Decimal = -1 '客户输入的金额 
        If IsNumeric(Lbzlje_HJ.Text) Then
            ZLJE_Sr = Lbzlje_HJ.Text
        End If

        If ZLJE_Sr < 0 Then
            MessageBox.Show("您录入的客户给付金额太小，没有找零！")
            Return
        End If
        If ZLJE_Sr = 0 Then
            MessageBox.Show("您录入的客户给付金额与交易金额相同，不需要找零！")
            Return
        End If

        ' The card offered is the one already receiving change if that panel is shown, otherwise
        ' the sale's member card.
        Dim F As New frmqt_jywc_ZL_hyk(IIf(Pan_zlje_HYK.Visible, lbhykh_ZL.Text, QtHykh), Lbzlje_HJ.Text)
        If F.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
        ' The card part comes from the dialog and the cash part is the rest. Example: total change
        ' 20.00 with 15.00 to the card leaves 5.00 in cash.
        Lbzlje_HYK.Text = F.Get_ZLJE.ToString(LOA_Str_dj_xsd)
        Lbzlje_Xj.Text = (CDec(Lbzlje_HJ.Text) - F.Get_ZLJE).ToString(LOA_Str_dj_xsd)
        If F.Get_ZLJE = 0 Then '如果是0，则不返还卡号.
            lbhykh_ZL.Text = ""
            lbknye_ZL.Text = ""
            Pan_zlje_HYK.Visible = False
        Else
            lbhykh_ZL.Text = F.lbhykh.Text
            lbknye_ZL.Text = F.lbknye.Text
            Pan_zlje_HYK.Visible = True
        End If

        ' The card panel's visibility may have changed, and the form height depends on it.
        ReComput_Window_Heigh()
    End Sub
    ''' <summary>
    ''' Removes rows from the bottom up, so visible rows stay a contiguous run starting at row 1.
    ''' The removed row's amount is reset to 0.00 before Comput_ZLJE runs, and focus moves to the
    ''' row above.
    ''' </summary>
    Private Sub Jsfs_Dec()
        If Pan_jsfs_1.Visible = False Then
            MessageBox.Show("您已删除了所有的结算方式！")
            Exit Sub
        End If
        If Pan_jsfs_5.Visible = True Then
            Pan_jsfs_5.Visible = False
            txtje5.Text = "0.00"
            Comput_ZLJE()
            txtje4.Focus()
            Exit Sub
        End If
        If Pan_jsfs_4.Visible = True Then
            Pan_jsfs_4.Visible = False
            txtje4.Text = "0.00"
            Comput_ZLJE()
            txtje3.Focus()
            Exit Sub
        End If
        If Pan_jsfs_3.Visible = True Then
            Pan_jsfs_3.Visible = False
            txtje3.Text = "0.00"
            Comput_ZLJE()
            txtje2.Focus()
            Exit Sub
        End If
        If Pan_jsfs_2.Visible = True Then
            Pan_jsfs_2.Visible = False
            txtje2.Text = "0.00"
            Comput_ZLJE()
            txtje1.Focus()
            Exit Sub
        End If
        If Pan_jsfs_1.Visible = True Then
            Pan_jsfs_1.Visible = False
            txtje1.Text = "0.00"
            Comput_ZLJE()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Opens the add-method dialog and puts its result into the first hidden row, checked from row
    ''' 1 upward. Default_Jsfs presets the method; Load passes 会员卡 and the buttons and F2 pass an
    ''' empty string.
    ''' </summary>
    Private Sub Jsfs_Add(ByVal Default_Jsfs As String)
        ' A negative total (such as a return) allows only cash, so no method can be added.
        If CDec(lbhjje.Text) < 0 Then
            MessageBox.Show("负金额只能使用【现金】结算，并且不找零！")
            Exit Sub
        End If
        If Pan_jsfs_5.Visible = True Then
            MessageBox.Show("软件最多支持5种结算，您不能再增加！")
            Exit Sub
        End If

        ' The dialog gets the total, the negated cash figure (a Lbzlje_Xj of -30.00 arrives as
        ' 30), the member card number and QKJS_flag. TH_Flag is copied across before the dialog is
        ' shown.
        Dim F As New frmqt_jywc_addjsfs(Default_Jsfs, lbhjje.Text, CDec(Lbzlje_Xj.Text) * (-1), QtHykh, QKJS_flag)
        F.TH_Flag = TH_Flag
        If F.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' Member-card and points payments record the card number given in the dialog through
        ' Hykh_pwd_add.
        If F.cmbjsfs.Text = "会员卡" Or F.cmbjsfs.Text = "会员积分" Then
            Hykh_pwd_add(F.lbhykh.Text)
        End If


        '添加结算方式
        If Pan_jsfs_1.Visible = False Then
            Pan_jsfs_1.Visible = True
            Lbjsfs1.Text = F.cmbjsfs.Text
            txtje1.Text = F.txtje.Text
            ' The card panel is shown for member card, voucher, WeChat voucher, points and IC
            ' card. The amount stays editable for every method except WeChat voucher, points and
            ' IC card.
            panhy1.Visible = IIf(F.cmbjsfs.Text = "会员卡" Or F.cmbjsfs.Text = "代金券" Or F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", True, False)
            txtje1.Enabled = IIf(F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", False, True)
            lbhykh1.Text = F.lbhykh.Text
            lbknye1.Text = F.lbknye.Text
            ' For points, the panel shows the points entered and the amount is those points
            ' divided by LOA_Sng_JF_cz_jebl. Example: 500 points at a ratio of 100 gives "5.0".
            If F.cmbjsfs.Text = "会员积分" Then
                lbval1.Text = "积分:"
                lbknye1.Text = F.txtje.Text
                txtje1.Text = (CDec(F.txtje.Text) / LOA_Sng_JF_cz_jebl).ToString("0.0")
            End If
            Comput_ZLJE()
            txtje1.Focus()
        ElseIf Pan_jsfs_2.Visible = False Then
            Pan_jsfs_2.Visible = True
            Lbjsfs2.Text = F.cmbjsfs.Text
            txtje2.Text = F.txtje.Text
            panhy2.Visible = IIf(F.cmbjsfs.Text = "会员卡" Or F.cmbjsfs.Text = "代金券" Or F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", True, False)
            txtje2.Enabled = IIf(F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", False, True)
            lbhykh2.Text = F.lbhykh.Text
            lbknye2.Text = F.lbknye.Text
            If F.cmbjsfs.Text = "会员积分" Then
                lbval2.Text = "积分:"
                lbknye2.Text = F.txtje.Text
                txtje2.Text = (CDec(F.txtje.Text) / LOA_Sng_JF_cz_jebl).ToString("0.0")
            End If
            Comput_ZLJE()
            txtje2.Focus()
        ElseIf Pan_jsfs_3.Visible = False Then
            Pan_jsfs_3.Visible = True
            Lbjsfs3.Text = F.cmbjsfs.Text
            txtje3.Text = F.txtje.Text
            panhy3.Visible = IIf(F.cmbjsfs.Text = "会员卡" Or F.cmbjsfs.Text = "代金券" Or F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", True, False)
            txtje3.Enabled = IIf(F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", False, True)
            lbhykh3.Text = F.lbhykh.Text
            lbknye3.Text = F.lbknye.Text
            If F.cmbjsfs.Text = "会员积分" Then
                lbval3.Text = "积分:"
                lbknye3.Text = F.txtje.Text
                txtje3.Text = (CDec(F.txtje.Text) / LOA_Sng_JF_cz_jebl).ToString("0.0")
            End If
            Comput_ZLJE()
            txtje3.Focus()
        ElseIf Pan_jsfs_4.Visible = False Then
            Pan_jsfs_4.Visible = True
            Lbjsfs4.Text = F.cmbjsfs.Text
            txtje4.Text = F.txtje.Text
            panhy4.Visible = IIf(F.cmbjsfs.Text = "会员卡" Or F.cmbjsfs.Text = "代金券" Or F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", True, False)
            txtje4.Enabled = IIf(F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", False, True)
            lbhykh4.Text = F.lbhykh.Text
            lbknye4.Text = F.lbknye.Text
            If F.cmbjsfs.Text = "会员积分" Then
                lbval4.Text = "积分:"
                lbknye4.Text = F.txtje.Text
                txtje4.Text = (CDec(F.txtje.Text) / LOA_Sng_JF_cz_jebl).ToString("0.0")
            End If
            Comput_ZLJE()
            txtje4.Focus()
        ElseIf Pan_jsfs_5.Visible = False Then
            Pan_jsfs_5.Visible = True
            Lbjsfs5.Text = F.cmbjsfs.Text
            txtje5.Text = F.txtje.Text
            panhy5.Visible = IIf(F.cmbjsfs.Text = "会员卡" Or F.cmbjsfs.Text = "代金券" Or F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", True, False)
            txtje5.Enabled = IIf(F.cmbjsfs.Text = "微信代金券" Or F.cmbjsfs.Text = "会员积分" Or F.cmbjsfs.Text = "IC卡", False, True)
            lbhykh5.Text = F.lbhykh.Text
            lbknye5.Text = F.lbknye.Text
            If F.cmbjsfs.Text = "会员积分" Then
                lbval5.Text = "积分:"
                lbknye5.Text = F.txtje.Text
                txtje5.Text = (CDec(F.txtje.Text) / LOA_Sng_JF_cz_jebl).ToString("0.0")
            End If
            Comput_ZLJE()
            txtje5.Focus()
        Else

        End If

        ' Once Comput_ZLJE leaves the cash figure at exactly zero, JSOk completes the settlement
        ' without waiting for the OK button.
        If OC_DbFiledVal_Ret_DecimalVal(Lbzlje_Xj.Text) = 0 Then

            JSOk("", "")
        End If

    End Sub

End Class
