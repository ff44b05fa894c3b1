' Saves this settings form and offers two help buttons. Clicking save runs Save, which first
' checks that the first settlement-mode combo in each of three groups is filled. It then calls
' write_LS_ButtonAndMenu and copies every checkbox, option button, numeric box, combo and text box
' into the matching LOC_, LOA_ and Loc_ variables before calling write_gsxx and Write_sysinfo. A
' False from write_LS_ButtonAndMenu stops the save before any of those variables is assigned. An
' exception at a later step leaves the variables already assigned holding their new values. Option
' Compare Text makes the string comparisons in this file, such as the empty-text checks and the
' combo label tests, use text comparison rather than binary comparison.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft
Imports Newtonsoft.Json

Imports NPOI
Imports NPOI.SS
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel
Imports NPOI.HPSF

Partial Public Class frmset_LS
   Inherits System.Windows.Forms.Form

   Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
      ' The confirmation appears only on success. Failures show their own message.
      If Save() = True Then
         MessageBox.Show("保存完成！")
      End If
   End Sub
   ''' <summary>
   ''' Returns True only when validation passes, write_LS_ButtonAndMenu succeeds and no exception is
   ''' raised; every failure path has already shown its own message before returning False.
   ''' </summary>
   Private Function Save() As Boolean
      Try
         ' Only slot 1 of each group is required; slots 2 and 3 may stay blank and are stored as
         ' empty strings below. The checks run in order, so only the first empty group is reported
         ' and receives focus. Text made only of spaces is not empty and passes.
         If CmbJsfs_Mode_NoHy_1.Text = "" Then
            MessageBox.Show("至少需要一种结算方式！")
            CmbJsfs_Mode_NoHy_1.Focus()
            Return False
         End If
         If CmbJsfs_Mode_Hy_NoEnjoy_1.Text = "" Then
            MessageBox.Show("至少需要一种结算方式！")
            CmbJsfs_Mode_Hy_NoEnjoy_1.Focus()
            Return False
         End If
         If CmbJsfs_Mode_Hy_Enjoy_1.Text = "" Then
            MessageBox.Show("至少需要一种结算方式！")
            CmbJsfs_Mode_Hy_Enjoy_1.Focus()
            Return False
         End If
         ' The wait cursor is set only after validation, so the early returns above need no reset.
         ' Each later exit path (the write_LS_ButtonAndMenu failure, success and the Catch block)
         ' restores the default cursor.
         Cursor = Cursors.WaitCursor
         ' This runs before any setting is copied, so its failure leaves all the variables below
         ' unchanged.
         If write_LS_ButtonAndMenu() = False Then
            Cursor = Cursors.Default
            Return False
         End If
         LOC_Int_QTLS_chck = IIf(chkqtls_chck.Checked, 1, 0)
         LOC_Int_QTLS_skip_num = IIf(chkqtls_skip_num.Checked, 1, 0)
         LOC_Int_QTLS_TH_LSD = IIf(chkqtls_TH_LSD.Checked, 1, 0)
         LOC_Int_QTLS_hy_backinput = IIf(chkqtls_hy_backinput.Checked, 1, 0)
         LOC_Int_QTLS_ssje = IIf(chkqtls_ssje.Checked, 1, 0)
         LOA_Sng_QTLS_ssje_ss = nudqtls_ssje_ss.Value
         ' Unchecked stores the manual-entry label and checked stores the card-swipe label; no
         ' other value is ever written.
         If chkqtls_hykh_input_mode.Checked = False Then
            LOC_Str_Qtls_hykh_input_mode = "手工录入"
         Else
            LOC_Str_Qtls_hykh_input_mode = "刷卡录入"
         End If
         LOC_Int_Qtls_hykh_input_time = nudQtls_hykh_input_time.Value

         LOA_Int_QTLS_useywy = IIf(chkqtls_useywy.Checked, 1, 0)

         LOC_Int_QTLS_spje_jd = IIf(chkqtls_spje_jd.Checked, 1, 0)
         LOC_Int_QTLS_nodisp_zerokc = IIf(chkqtls_nodisp_zerokc.Checked, 1, 0)
         LOC_Int_QTLS_nodisp_zerokc_cjsp = IIf(chkqtls_nodisp_zerokc_cjsp.Checked, 1, 0)

         LOA_Int_QTLS_thtoxs = IIf(chkqtls_thtoxs.Checked, 1, 0)
         LOC_Int_QTLS_kx_pass = IIf(chkqtls_kx_pass.Checked, 1, 0)

         LOC_Int_QTLS_jygq_exit_prompt = IIf(chkqtls_jygq_exit_prompt.Checked, 1, 0)

         LOC_Int_QTLS_HYKH_find = IIf(chkqtls_hykh_find.Checked, 1, 0)
         ' The list is reset to the card-number label on every save so repeated saves do not keep
         ' appending. Each checked option then adds its own label ending in a colon, e.g. name and
         ' phone checked gives "会员卡号:姓名:联系电话:".
         LOC_Int_QTLS_HYKH_find_item = "会员卡号:"
         If chkqtls_hykh_find_xm.Checked = True Then LOC_Int_QTLS_HYKH_find_item = LOC_Int_QTLS_HYKH_find_item & "姓名:"
         If chkqtls_hykh_find_xmpy.Checked = True Then LOC_Int_QTLS_HYKH_find_item = LOC_Int_QTLS_HYKH_find_item & "拼音字母:"
         If chkqtls_hykh_find_zjh.Checked = True Then LOC_Int_QTLS_HYKH_find_item = LOC_Int_QTLS_HYKH_find_item & "证件号:"
         If chkqtls_hykh_find_dh.Checked = True Then LOC_Int_QTLS_HYKH_find_item = LOC_Int_QTLS_HYKH_find_item & "联系电话:"
         If chkqtls_hykh_find_sj.Checked = True Then LOC_Int_QTLS_HYKH_find_item = LOC_Int_QTLS_HYKH_find_item & "手机:"
         If chkqtls_hykh_find_dz.Checked = True Then LOC_Int_QTLS_HYKH_find_item = LOC_Int_QTLS_HYKH_find_item & "联系地址:"
         If chkqtls_hykh_find_bz.Checked = True Then LOC_Int_QTLS_HYKH_find_item = LOC_Int_QTLS_HYKH_find_item & "备注:"

         LOC_Sng_mrlszk = nudqtls_mrlszk.Value
         LOA_Str_qtljje_xsd_DP = cmbqtljje_xsd_dp.Text
         LOA_Str_qtljje_xsd_45 = cmbqtljje_xsd_45.Text
         LOA_Str_Hyczk_Jsfs = cmbqtls_hyczk_jsfs.Text

         LOC_Int_QTLS_Disp_Kcsl = IIf(chkqtls_disp_kcsl.Checked, 1, 0)

         LOC_Int_QTLS_Input_SampSp_HB = IIf(ChkSampSP_HB.Checked, 1, 0)
         LOC_Int_QTLS_Prn_SampSp_HB = IIf(ChkQTLS_Prn_SampSp_HB.Checked, 1, 0)

         ' The display list is rebuilt from empty each time and every selected item ends with a
         ' comma. With only name and mobile checked it becomes "姓名,手机,", and with nothing checked
         ' it stays an empty string.
         Loc_Str_QTLS_Disp_Hyxx = ""
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_xm.Checked, "姓名,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_csrq.Checked, "出生日期,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_kyjf.Checked, "可用积分,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_ljjf.Checked, "累计积分,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_knye.Checked, "卡内余额,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_sj.Checked, "手机,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_lxdh.Checked, "联系电话,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_xfljje.Checked, "消费累计金额,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_hylb.Checked, "会员类别,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_xsyh.Checked, "享受会员优惠,", "")
         Loc_Str_QTLS_Disp_Hyxx = Loc_Str_QTLS_Disp_Hyxx & IIf(chkdisp_hy_dz.Checked, "地址,", "")


         ' Three separate Ifs rather than If/Else: if none of the option buttons is checked, the
         ' variable keeps its previous value instead of being reset.
         If optBhtm_Enter_Proc_nochang.Checked = True Then Loc_Str_QTLS_Bhtm_Enter_Proc = "不变"
         If optBhtm_Enter_Proc_jsbtn.Checked = True Then Loc_Str_QTLS_Bhtm_Enter_Proc = "结算钮按"
         If optBhtm_Enter_Proc_jsfrm.Checked = True Then Loc_Str_QTLS_Bhtm_Enter_Proc = "结算窗口"

         Loc_Str_QTLS_Window_Text = TxtWindow_Text.Text

         If CHK_FDJG_Use.Checked = True Then
            LOA_Int_FDJG_Use = 1
         Else
            LOA_Int_FDJG_Use = 0
         End If
         If Chk_HY_QK.Checked = True Then
            LOA_Int_HY_QK = 1
         Else
            LOA_Int_HY_QK = 0
         End If
         If ChkDisp_DJBZ.Checked = True Then
            LOA_Int_Disp_DJBZ = 1
         Else
            LOA_Int_Disp_DJBZ = 0
         End If
         If ChkDisp_GGXX.Checked = True Then
            LOA_Int_Disp_GGXX = 1
         Else
            LOA_Int_Disp_GGXX = 0
         End If
         LOA_Str_GGXX = TxtGGXX.Text

         LOC_Int_Qtls_Fun_Btn_Width = NUDFun_Btn_Width.Value
         LOC_Int_Qtls_Fun_Btn_Heigh = NUDFun_Btn_Heigh.Value

         LOC_Int_Qtls_Fun_Btn_TouchScreen_Width = NUDFun_Btn_TouchScreen_Width.Value
         LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh = NUDFun_Btn_TouchScreen_Heigh.Value
         LOC_Int_Qtls_Fun_Btn_TouchScreen_fontsize = NUDFun_Btn_TouchScreen_fontsize.Value

         LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Width = NUDFun_Btn_TouchScreen_sp_Width.Value
         LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Heigh = NUDFun_Btn_TouchScreen_sp_Heigh.Value
         LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize = NUDFun_Btn_TouchScreen_sp_fontsize.Value

         ' All nine combo texts are copied as shown, including blanks in slots 2 and 3. Only slot
         ' 1 of each group was validated above.
         LOC_Str_Qtls_Jsfs_Mode_NoHY_1 = CmbJsfs_Mode_NoHy_1.Text
         LOC_Str_Qtls_Jsfs_Mode_NoHY_2 = CmbJsfs_Mode_NoHy_2.Text
         LOC_Str_Qtls_Jsfs_Mode_NoHY_3 = CmbJsfs_Mode_NoHy_3.Text
         LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_1 = CmbJsfs_Mode_Hy_NoEnjoy_1.Text
         LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_2 = CmbJsfs_Mode_Hy_NoEnjoy_2.Text
         LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_3 = CmbJsfs_Mode_Hy_NoEnjoy_3.Text
         LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_1 = CmbJsfs_Mode_Hy_Enjoy_1.Text
         LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_2 = CmbJsfs_Mode_Hy_Enjoy_2.Text
         LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_3 = CmbJsfs_Mode_Hy_Enjoy_3.Text

         LOC_int_Qtls_th_hyk_no_zero_thd_knye = IIf(CHKQtls_th_hyk_no_zero_thd_knye.Checked, 1, 0)
         ' Stores 1 only when this one option button is checked. Any other state, including
         ' neither option checked, stores 0.
         LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = IIf(optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.Checked, 1, 0)

         LOC_Sng_Qtls_ZL_HySale_ZLJe = NudZL_HySale_ZLJE.Value
         LOC_Int_Qtls_ZL_HySale_ToHYK = IIf(CHKZL_HySale_Mode_ToHyk.Checked, 1, 0)

         LOC_Int_Qtls_Empty_jywc = IIf(CHKQtls_Empty_jywc.Checked, 1, 0)

         LOA_Sng_QTLS_zlTOhyk_Max_Je = nudqtls_zlTOhyk_Max_Je.Value

         ' Only an exact match of the combo text yields 1. Any other item, or an empty combo,
         ' yields 0.
         Select Case cmbqtls_zl_input.Text '找零窗口上可录入商品
            Case "找零窗口上可以直接录入商品"
               LOC_Int_qtls_ZL_input = 1
            Case Else
               LOC_Int_qtls_ZL_input = 0
         End Select

         Loc_Int_Sound_Use = IIf(ChkSound_Use.Checked, 1, 0)
         Loc_Str_SoundFileName_SP_Input = txtSoundFileName_input.Text
         Loc_Str_SoundFileName_SP_NoFind = txtSoundFileName_NoFind.Text

         Loc_Str_SoundFileName_OpenCash = txtSoundFileName_opencash.Text
         Loc_Str_SoundFileName_Qtls_Jywc = txtSoundFileName_jywc.Text
         Loc_Str_Soundext_Hy_input_hykh = txtSoundText_Hy_input_hykh.Text
         Loc_Str_Soundext_Hy_input_pass = txtSoundText_Hy_input_pass.Text
         Loc_Str_Soundext_Hy_input_pass_err = txtSoundText_Hy_input_pass_err.Text

         Loc_Str_Soundext_Hy_chgpass_1th = txtSoundText_Hy_chgpass_1th.Text
         Loc_Str_Soundext_Hy_chgpass_2th = txtSoundText_Hy_chgpass_2th.Text
         Loc_Str_Soundext_Hy_2th_pass_no_samp = txtSoundText_Hy_2th_pass_no_samp.Text
         Loc_Str_Soundext_Hy_chgpass_success = txtSoundText_Hy_chgpass_success.Text

         Loc_Int_Sound_wxzfbsk_Use = IIf(chkSound_wxzfbsk_Use.Checked, 1, 0)
         Loc_Str_Soundext_wxsk = txtSoundText_wxsk.Text
         Loc_Str_Soundext_zfbsk = txtSoundText_zfbsk.Text

         Loc_Int_QTLS_RePrn_OnlyCurStoreName = IIf(ChkQTLS_RePrn_OnlyCurStoreName.Checked, 1, 0)

         LOC_Int_QtLS_Color_Black = IIf(chkQtLS_Color_Black.Checked, 1, 0)

         If optUcDoc_Disp_Mode_1.Checked = True Then
            Loc_Int_UcDoc_Disp_Mode = 1
         Else
            Loc_Int_UcDoc_Disp_Mode = 0
         End If

         ' Non-numeric text is replaced by the current stored value, so the variable is left
         ' unchanged. Numeric text is converted, clamped to 10..500 and written back to the box,
         ' e.g. 800 becomes 500 and 3 becomes 10. CInt rounds decimals to the nearest integer,
         ' with halves going to the even number, so 12.6 gives 13. Text that IsNumeric accepts but
         ' is too large for an Integer makes CInt throw, and the Catch block then reports it and
         ' returns False.
         If IsNumeric(TxtTouchScreen_Max_Disp_RecNum.Text) = False Then
            TxtTouchScreen_Max_Disp_RecNum.Text = LOC_Int_TouchScreen_Max_Disp_RecNum.ToString
         Else
            LOC_Int_TouchScreen_Max_Disp_RecNum = CInt(TxtTouchScreen_Max_Disp_RecNum.Text)
            If LOC_Int_TouchScreen_Max_Disp_RecNum > 500 Then LOC_Int_TouchScreen_Max_Disp_RecNum = 500
            If LOC_Int_TouchScreen_Max_Disp_RecNum < 10 Then LOC_Int_TouchScreen_Max_Disp_RecNum = 10
            TxtTouchScreen_Max_Disp_RecNum.Text = LOC_Int_TouchScreen_Max_Disp_RecNum.ToString
         End If

         LOC_Int_TouchScreen_Disp_Spmc_ADD_Dj = IIf(CHKTouchScreen_Disp_Spmc_ADD_Dj.Checked, 1, 0)

         LOA_Int_Qtls_inputHYKH_noexist_creat = IIf(chkQtls_inputHYKH_noexist_creat.Checked = True, 1, 0)
         ' The flag is 1 only when the combo shows exactly the member-information window label.
         ' Any other text, including empty, gives 0.
         LOA_Int_Qtls_inputHYKH_noexist_open_hyxx = IIf(cmbQtls_inputHYKH_noexist_open_hyxx.Text = "会员信息窗口", 1, 0)

         LOC_Int_Qtls_Jsfs_OpenCash_Use = IIf(chkJsfs_OpenCash_Use.Checked = True, 1, 0)

         LOC_Str_Qtls_Jsfs_OpenCash_1 = CmbJsfs_OpenCash_1.Text
         LOC_Str_Qtls_Jsfs_OpenCash_2 = CmbJsfs_OpenCash_2.Text
         LOC_Str_Qtls_Jsfs_OpenCash_3 = CmbJsfs_OpenCash_3.Text

         LOA_Str_QTLS_Allow_JYTC_Computer = cmbQTLS_Allow_JYTC_Computer.Text
         If chkQTLS_abort_dj_save_input_remark.Checked = True Then
            LOA_Int_QTLS_abort_dj_save_input_remark = 1
         Else
            LOA_Int_QTLS_abort_dj_save_input_remark = 0
         End If

         LOA_Int_qtls_xsj_low_cbj_prompt = IIf(chkLOA_Int_qtls_xsj_low_cbj_prompt.Checked = True, 1, 0)
         LOC_int_qtls_hykh_keep = IIf(chkLOC_int_qtls_hykh_keep.Checked = True, 1, 0)

         LOA_Int_Qtls_Sysrec_ALL = IIf(chkLOA_Int_Qtls_Sysrec_ALL.Checked = True, 1, 0)

         LOA_Int_Qtls_js_wx_zfb_feng = IIf(chkLOA_Int_Qtls_js_wx_zfb_feng.Checked = True, 1, 0)

         ' These run only after every value above has been assigned. Any result they return is not
         ' checked, so only an exception from them can make Save return False.
         write_gsxx()
         Write_sysinfo()
         Cursor = Cursors.Default
         Return True
      Catch ex As Exception
         Cursor = Cursors.Default
         MessageBox.Show(ex.Message)
         Return False
      End Try
   End Function

   ''' <summary>
   ''' Opens the shared help topic for the store settings behind the floating-price checkbox.
   ''' </summary>
   Private Sub Btnhelp_FDJG_Use_Click(sender As System.Object, e As System.EventArgs) Handles Btnhelp_FDJG_Use.Click
      Call MyProg.Mdl_公共子程序.Show_Help("门店说明")
   End Sub
   ''' <summary>
   ''' Opens the shared help topic for member management, which covers the member-related checkbox
   ''' beside this button.
   ''' </summary>
   Private Sub Btnhelp_HY_QK_Click(sender As System.Object, e As System.EventArgs) Handles Btnhelp_HY_QK.Click
      Call MyProg.Mdl_公共子程序.Show_Help("会员管理")
   End Sub

End Class
