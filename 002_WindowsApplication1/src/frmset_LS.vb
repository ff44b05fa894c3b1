' Option Compare Text makes the `=` string tests and string `Select Case` branches in this file
' compare as text rather than by binary value. The settings form's Load handler copies the current
' front-till settings, held in `LOC_`/`LOA_` variables declared elsewhere, into its controls, and
' it writes no setting back except one. Flags stored as integers drive checkboxes, keyword strings
' drive groups of checkboxes through substring tests, and stored strings select option buttons or
' combo text. It then calls `Dgv_Init` and then `Dgv_Load` to set up the grid, and attaches three
' combos to the grid. Finally it fills the settlement-method combos with `Fill_JSFS` and passes
' each one to `Cmb_Del_WxdjjWxZfb_hyjf_ic`.
Option Compare Text

Imports System.IO.Ports '-导入端口-'
Imports Aop.Api.Domain
Imports Newtonsoft
Imports System.Security.Cryptography
Imports System.Management
Imports Newtonsoft.Json.Linq
Imports System.Net.Sockets

Partial Public Class frmset_LS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. Every value shown comes from the shared setting variables, so
    ''' those must already be loaded before the form opens.
    ''' </summary>
    Private Sub frmset_LS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim FillCombo As ComboBox

        ' Only the value 1 selects display mode 1; 0 and any other value select mode 0.
        If Loc_Int_UcDoc_Disp_Mode = 1 Then
            Me.optUcDoc_Disp_Mode_1.Checked = True
        Else
            Me.optUcDoc_Disp_Mode_0.Checked = True
        End If

        ' Integer flags assigned straight to `Checked` convert implicitly, so 0 gives unchecked
        ' and any nonzero value gives checked.
        Me.chkqtls_chck.Checked = LOC_Int_QTLS_chck
        Me.chkqtls_skip_num.Checked = LOC_Int_QTLS_skip_num '-多品录入-'
        Me.chkqtls_TH_LSD.Checked = LOC_Int_QTLS_TH_LSD

        Me.chkqtls_hy_backinput.Checked = LOC_Int_QTLS_hy_backinput
        Me.chkqtls_ssje.Checked = LOC_Int_QTLS_ssje
        ' Setting `NumericUpDown.Value` throws `ArgumentOutOfRangeException` if the stored number
        ' lies outside the control's Minimum/Maximum, which would abort the rest of this handler.
        Me.nudqtls_ssje_ss.Value = LOA_Sng_QTLS_ssje_ss
        '现金转会员卡金额上限
        Me.nudqtls_zlTOhyk_Max_Je.Value = LOA_Sng_QTLS_zlTOhyk_Max_Je
        ' The stored mode must equal "手工录入" exactly to leave the box unchecked; an empty or any
        ' other string checks it.
        If LOC_Str_Qtls_hykh_input_mode = "手工录入" Then
            Me.chkqtls_hykh_input_mode.Checked = False
        Else
            Me.chkqtls_hykh_input_mode.Checked = True
        End If
        Me.nudQtls_hykh_input_time.Value = LOC_Int_Qtls_hykh_input_time
        Me.chkqtls_useywy.Checked = LOA_Int_QTLS_useywy
        Me.chkqtls_spje_jd.Checked = LOC_Int_QTLS_spje_jd
        Me.chkqtls_nodisp_zerokc.Checked = LOC_Int_QTLS_nodisp_zerokc
        Me.chkqtls_nodisp_zerokc_cjsp.Checked = LOC_Int_QTLS_nodisp_zerokc_cjsp
        ' The zero-stock sub-option is shown only when its parent box is checked at load time.
        Me.chkqtls_nodisp_zerokc_cjsp.Visible = Me.chkqtls_nodisp_zerokc.Checked
        Me.chkqtls_thtoxs.Checked = LOA_Int_QTLS_thtoxs
        '-可销退货查密码-'
        Me.chkqtls_kx_pass.Checked = LOC_Int_QTLS_kx_pass
        '-交易关闭时提示退出-'
        Me.chkqtls_jygq_exit_prompt.Checked = LOC_Int_QTLS_jygq_exit_prompt


        '-会员卡号查找-'
        '-新增会员卡号查找选项-'
        Me.chkqtls_hykh_find.Checked = LOC_Int_QTLS_HYKH_find

        ' Searching by card number is always ticked, whatever the saved item list holds.
        Me.chkqtls_hykh_find_hykh.Checked = True


        ' Each search field is ticked when its keyword appears anywhere in the saved item string.
        ' For example, a string holding 姓名 and 手机 ticks only the name and mobile boxes. Matching
        ' is by substring, so the order of the keywords and the separator do not matter.
        Me.chkqtls_hykh_find_xm.Checked = IIf(LOC_Int_QTLS_HYKH_find_item.IndexOf("姓名") >= 0, True, False)
        Me.chkqtls_hykh_find_xmpy.Checked = IIf(LOC_Int_QTLS_HYKH_find_item.IndexOf("拼音字母") >= 0, True, False)
        Me.chkqtls_hykh_find_zjh.Checked = IIf(LOC_Int_QTLS_HYKH_find_item.IndexOf("证件号") >= 0, True, False)
        Me.chkqtls_hykh_find_dh.Checked = IIf(LOC_Int_QTLS_HYKH_find_item.IndexOf("联系电话") >= 0, True, False)
        Me.chkqtls_hykh_find_sj.Checked = IIf(LOC_Int_QTLS_HYKH_find_item.IndexOf("手机") >= 0, True, False)
        Me.chkqtls_hykh_find_dz.Checked = IIf(LOC_Int_QTLS_HYKH_find_item.IndexOf("联系地址") >= 0, True, False)
        Me.chkqtls_hykh_find_bz.Checked = IIf(LOC_Int_QTLS_HYKH_find_item.IndexOf("备注") >= 0, True, False)

        '-库存数量-'
        Me.chkqtls_disp_kcsl.Checked = LOC_Int_QTLS_Disp_Kcsl
        '-每日零售折扣-'
        Me.nudqtls_mrlszk.Value = LOC_Sng_mrlszk


        '-乘积金额小数点-'
        Me.cmbqtljje_xsd_dp.Items.Clear()
        ' The five formats give 0 to 4 decimal places. The stored format is applied as combo text
        ' after the list is rebuilt.
        Me.cmbqtljje_xsd_dp.Items.Add("0")
        Me.cmbqtljje_xsd_dp.Items.Add("0.0")
        Me.cmbqtljje_xsd_dp.Items.Add("0.00")
        Me.cmbqtljje_xsd_dp.Items.Add("0.000")
        Me.cmbqtljje_xsd_dp.Items.Add("0.0000")

        Me.cmbqtljje_xsd_dp.Text = LOA_Str_qtljje_xsd_DP

        '-金额小数点四五入-'
        Me.cmbqtljje_xsd_45.Items.Clear()
        ' Seven rounding rules are offered. The stored rule is shown by its full text, so a saved
        ' value must match one of these strings word for word to be selected.
        Me.cmbqtljje_xsd_45.Items.Add("四舍五入")
        Me.cmbqtljje_xsd_45.Items.Add("舍弃")
        Me.cmbqtljje_xsd_45.Items.Add("0<=金额<0.3元舍弃，0.3<=金额<0.7元进到0.5元，0.7<=金额<1元进到1元")
        Me.cmbqtljje_xsd_45.Items.Add("0<=金额<0.24元舍弃，0.25<=金额<0.74元进到0.5元，0.75<=金额<1元进到1元")
        Me.cmbqtljje_xsd_45.Items.Add("0<=金额<=0.49元舍弃，0.50<=金额<1元进到1元")
        Me.cmbqtljje_xsd_45.Items.Add("0<=金额<=0.49元舍弃，0.50<=金额<1元进到0.5元")
        Me.cmbqtljje_xsd_45.Items.Add("0<=金额<0.49元舍弃，0.49<=金额<0.90元进到0.5元，0.90<=金额<1元进到1元")
        Me.cmbqtljje_xsd_45.Text = LOA_Str_qtljje_xsd_45

        '-会员卡充值卡结算方式-'
        Me.cmbqtls_hyczk_jsfs.Items.Clear()
        ' The stored settlement choice for member stored-value cards is matched against these two
        ' sentences as combo text.
        Me.cmbqtls_hyczk_jsfs.Items.Add("使用会员卡结算，从卡里扣款")
        Me.cmbqtls_hyczk_jsfs.Items.Add("使用现金结算，不从卡里扣款")
        Me.cmbqtls_hyczk_jsfs.Text = LOA_Str_Hyczk_Jsfs

        '-显示会员信息-'
        Me.chkdisp_hy_xm.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("姓名") < 0, False, True)
        Me.chkdisp_hy_csrq.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("出生日期") < 0, False, True)
        Me.chkdisp_hy_kyjf.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("可用积分") < 0, False, True)
        Me.chkdisp_hy_ljjf.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("累计积分") < 0, False, True)
        Me.chkdisp_hy_knye.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("卡内余额") < 0, False, True)
        Me.chkdisp_hy_sj.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("手机") < 0, False, True)
        Me.chkdisp_hy_lxdh.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("联系电话") < 0, False, True)
        Me.chkdisp_hy_xfljje.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("消费累计金额") < 0, False, True)
        Me.chkdisp_hy_hylb.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("会员类别") < 0, False, True)
        Me.chkdisp_hy_xsyh.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("享受会员优惠") < 0, False, True)
        Me.chkdisp_hy_dz.Checked = IIf(Loc_Str_QTLS_Disp_Hyxx.IndexOf("地址") < 0, False, True)

        '-录入条码结束后处理-'
        Select Case Loc_Str_QTLS_Bhtm_Enter_Proc
            ' The string `Select Case` follows Option Compare Text. Any value other than these
            ' two, including an empty string, selects the settlement-form option.
            Case "不变"
                Me.optBhtm_Enter_Proc_nochang.Checked = True
            Case "结算按钮"
                Me.optBhtm_Enter_Proc_jsbtn.Checked = True
            Case Else
                Me.optBhtm_Enter_Proc_jsfrm.Checked = True
        End Select

        '-窗体标题-'
        Me.TxtWindow_Text.Text = Loc_Str_QTLS_Window_Text
        '-录入时，抽检商品-'
        Me.ChkSampSP_HB.Checked = IIf(LOC_Int_QTLS_Input_SampSp_HB = 1, True, False)
        '-重新打印时，是否抽检-'
        Me.ChkQTLS_Prn_SampSp_HB.Checked = IIf(LOC_Int_QTLS_Prn_SampSp_HB = 1, True, False)
        '-浮动价格-'
        Me.CHK_FDJG_Use.Checked = IIf(LOA_Int_FDJG_Use = 1, True, False)
        '-会员前缀-'
        Me.Chk_HY_QK.Checked = IIf(LOA_Int_HY_QK = 1, True, False)
        '-初始化DataGridView控件-'
        Me.Dgv_Init()
        ' `Dgv_Init` runs before `Dgv_Load`, and the combos are attached only after both have run.
        Me.Dgv_Load()

        ' The three combos become child controls of the grid, so they are drawn inside its area
        ' where the cells are.
        Me.dgv.Controls.Add(Me.CmbShortCutKeys)
        Me.dgv.Controls.Add(Me.CmbDispMode)
        Me.dgv.Controls.Add(Me.CmbDispText)

        '-设定在单元格中的下拉列表框-'
        Me.CmbShortCutKeys.Items.Clear()
        ' The list holds 72 entries: the blank first item, 7 symbol keys, F1–F12, then Alt and
        ' Ctrl with each letter. For example, j = 65 gives "Alt + A" and j = 90 gives "Ctrl + Z".
        Me.CmbShortCutKeys.Items.Add("") '-目的是为了把首行隐藏掉-'
        Me.CmbShortCutKeys.Items.Add("+")
        Me.CmbShortCutKeys.Items.Add("-")
        Me.CmbShortCutKeys.Items.Add("*")
        Me.CmbShortCutKeys.Items.Add("/")
        Me.CmbShortCutKeys.Items.Add("\")
        Me.CmbShortCutKeys.Items.Add("=")
        Me.CmbShortCutKeys.Items.Add("空格")
        For i = 1 To 12
            Me.CmbShortCutKeys.Items.Add("F" + i.ToString)
        Next
        For j = 65 To 90
            Me.CmbShortCutKeys.Items.Add("Alt + " + Chr(j))
        Next
        For j = 65 To 90
            Me.CmbShortCutKeys.Items.Add("Ctrl + " + Chr(j))
        Next


        Me.CmbDispMode.Items.Clear()
        Me.CmbDispMode.Items.Add("按钮")
        Me.CmbDispMode.Items.Add("功能列表")

        ' The display-text combo is left empty here.
        Me.CmbDispText.Items.Clear()

        Me.ChkDisp_DJBZ.Checked = LOA_Int_Disp_DJBZ
        Me.ChkDisp_GGXX.Checked = LOA_Int_Disp_GGXX
        Me.TxtGGXX.Text = LOA_Str_GGXX

        Me.NUDFun_Btn_Width.Value = LOC_Int_Qtls_Fun_Btn_Width
        Me.NUDFun_Btn_Heigh.Value = LOC_Int_Qtls_Fun_Btn_Heigh
        Me.NUDFun_Btn_TouchScreen_Width.Value = LOC_Int_Qtls_Fun_Btn_TouchScreen_Width
        Me.NUDFun_Btn_TouchScreen_Heigh.Value = LOC_Int_Qtls_Fun_Btn_TouchScreen_Heigh
        Me.NUDFun_Btn_TouchScreen_fontsize.Value = LOC_Int_Qtls_Fun_Btn_TouchScreen_fontsize
        Me.NUDFun_Btn_TouchScreen_sp_Width.Value = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Width
        Me.NUDFun_Btn_TouchScreen_sp_Heigh.Value = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_Heigh
        Me.NUDFun_Btn_TouchScreen_sp_fontsize.Value = LOC_Int_Qtls_Fun_Btn_TouchScreen_sp_fontsize

        '-非会员不享受会员优惠-'
        FillCombo = CmbJsfs_Mode_NoHy_1
        ' Each settlement combo goes through the local `FillCombo` and is assigned back after the
        ' call, so the field holds whatever object the call leaves in the variable. A blank item
        ' is then appended so that a slot can be cleared.
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_NoHy_1 = FillCombo
        CmbJsfs_Mode_NoHy_1.Items.Add("")
        Me.CmbJsfs_Mode_NoHy_1.Text = LOC_Str_Qtls_Jsfs_Mode_NoHY_1
        ' Only the first slot falls back to "现金" when no text results. Slots 2 and 3 may stay
        ' blank.
        If CmbJsfs_Mode_NoHy_1.Text = "" Then CmbJsfs_Mode_NoHy_1.Text = "现金"
        FillCombo = CmbJsfs_Mode_NoHy_2
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_NoHy_2 = FillCombo
        CmbJsfs_Mode_NoHy_2.Items.Add("")
        Me.CmbJsfs_Mode_NoHy_2.Text = LOC_Str_Qtls_Jsfs_Mode_NoHY_2
        FillCombo = CmbJsfs_Mode_NoHy_3
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_NoHy_3 = FillCombo
        CmbJsfs_Mode_NoHy_3.Items.Add("")
        Me.CmbJsfs_Mode_NoHy_3.Text = LOC_Str_Qtls_Jsfs_Mode_NoHY_3


        '-会员不享受会员优惠-'
        FillCombo = CmbJsfs_Mode_Hy_NoEnjoy_1
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_Hy_NoEnjoy_1 = FillCombo
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.Items.Add("")
        Me.CmbJsfs_Mode_Hy_NoEnjoy_1.Text = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_1
        ' The same rule applies to members without discounts: the first slot defaults to cash, and
        ' the others may be blank.
        If CmbJsfs_Mode_Hy_NoEnjoy_1.Text = "" Then CmbJsfs_Mode_Hy_NoEnjoy_1.Text = "现金"
        FillCombo = CmbJsfs_Mode_Hy_NoEnjoy_2
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_Hy_NoEnjoy_2 = FillCombo
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.Items.Add("")
        Me.CmbJsfs_Mode_Hy_NoEnjoy_2.Text = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_2
        FillCombo = CmbJsfs_Mode_Hy_NoEnjoy_3
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_Hy_NoEnjoy_3 = FillCombo
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.Items.Add("")
        Me.CmbJsfs_Mode_Hy_NoEnjoy_3.Text = LOC_Str_Qtls_Jsfs_Mode_HY_NoEnjoy_3

        '-会员享受会员优惠-'
        FillCombo = CmbJsfs_Mode_Hy_Enjoy_1
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_Hy_Enjoy_1 = FillCombo
        Me.CmbJsfs_Mode_Hy_Enjoy_1.Items.Add("")
        Me.CmbJsfs_Mode_Hy_Enjoy_1.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_1
        ' The same rule applies to members with discounts.
        If CmbJsfs_Mode_Hy_Enjoy_1.Text = "" Then CmbJsfs_Mode_Hy_Enjoy_1.Text = "现金"
        FillCombo = CmbJsfs_Mode_Hy_Enjoy_2
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_Hy_Enjoy_2 = FillCombo
        Me.CmbJsfs_Mode_Hy_Enjoy_2.Items.Add("")
        Me.CmbJsfs_Mode_Hy_Enjoy_2.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_2
        FillCombo = CmbJsfs_Mode_Hy_Enjoy_3
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_Mode_Hy_Enjoy_3 = FillCombo
        Me.CmbJsfs_Mode_Hy_Enjoy_3.Items.Add("")
        Me.CmbJsfs_Mode_Hy_Enjoy_3.Text = LOC_Str_Qtls_Jsfs_Mode_HY_Enjoy_3

        '-会员卡退货时零额不退-'
        Me.CHKQtls_th_hyk_no_zero_thd_knye.Checked = IIf(LOC_int_Qtls_th_hyk_no_zero_thd_knye = 1, True, False)
        ' Only 1 selects the "non-zero balance" check; anything else selects the "all balances"
        ' check.
        If LOC_int_Qtls_th_hyk_no_zero_thd_knye_check = 1 Then
            Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_no0.Checked = True
        Else
            Me.optQtls_th_hyk_no_zero_thd_knye_check_knye_all.Checked = True
        End If


        '-会员用储值卡缴费保留整数-'
        Me.NudZL_HySale_ZLJE.Value = LOC_Sng_Qtls_ZL_HySale_ZLJe
        Me.CHKZL_HySale_Mode_ToHyk.Checked = IIf(LOC_Int_Qtls_ZL_HySale_ToHYK = 1, True, False)
        Me.CHKQtls_Empty_jywc.Checked = IIf(LOC_Int_Qtls_Empty_jywc = 1, True, False)

        ' All nine settlement combos go through this helper after their list, blank item and text
        ' have been set, and each result is assigned back through `FillCombo`.
        FillCombo = CmbJsfs_Mode_NoHy_1
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_NoHy_1 = FillCombo
        FillCombo = CmbJsfs_Mode_NoHy_2
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_NoHy_2 = FillCombo
        FillCombo = CmbJsfs_Mode_NoHy_3
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_NoHy_3 = FillCombo

        FillCombo = CmbJsfs_Mode_Hy_NoEnjoy_1
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_Hy_NoEnjoy_1 = FillCombo
        FillCombo = CmbJsfs_Mode_Hy_NoEnjoy_2
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_Hy_NoEnjoy_2 = FillCombo
        FillCombo = CmbJsfs_Mode_Hy_NoEnjoy_3
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_Hy_NoEnjoy_3 = FillCombo

        FillCombo = CmbJsfs_Mode_Hy_Enjoy_1
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_Hy_Enjoy_1 = FillCombo
        FillCombo = CmbJsfs_Mode_Hy_Enjoy_2
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_Hy_Enjoy_2 = FillCombo
        FillCombo = CmbJsfs_Mode_Hy_Enjoy_3
        Cmb_Del_WxdjjWxZfb_hyjf_ic(FillCombo)
        CmbJsfs_Mode_Hy_Enjoy_3 = FillCombo


        '-找零录入控制-'
        Me.cmbqtls_zl_input.Items.Clear()
        Me.cmbqtls_zl_input.Items.Add("找零窗口需要先关闭才可以录入商品")
        Me.cmbqtls_zl_input.Items.Add("找零窗口上可以直接录入商品")

        ' 1 allows goods to be entered while the change window is open; any other value requires
        ' the window to be closed first.
        Select Case LOC_Int_qtls_ZL_input
            Case 1
                Me.cmbqtls_zl_input.Text = "找零窗口上可以直接录入商品"
            Case Else
                Me.cmbqtls_zl_input.Text = "找零窗口需要先关闭才可以录入商品"
        End Select

        '- 提示声音-'
        Me.ChkSound_Use.Checked = IIf(Loc_Int_Sound_Use = 1, True, False)
        ' Only 1 turns the prompt sounds on. The file names and spoken texts below are shown
        ' whether or not sound is enabled.
        Me.txtSoundFileName_input.Text = Loc_Str_SoundFileName_SP_Input
        Me.txtSoundFileName_input.Text = Loc_Str_SoundFileName_SP_Input
        Me.txtSoundFileName_NoFind.Text = Loc_Str_SoundFileName_SP_NoFind
        Me.txtSoundFileName_opencash.Text = Loc_Str_SoundFileName_OpenCash
        Me.txtSoundFileName_jywc.Text = Loc_Str_SoundFileName_Qtls_Jywc

        Me.txtSoundText_Hy_input_hykh.Text = Loc_Str_Soundext_Hy_input_hykh
        Me.txtSoundText_Hy_input_pass.Text = Loc_Str_Soundext_Hy_input_pass
        Me.txtSoundText_Hy_input_pass_err.Text = Loc_Str_Soundext_Hy_input_pass_err
        Me.txtSoundText_Hy_chgpass_1th.Text = Loc_Str_Soundext_Hy_chgpass_1th
        Me.txtSoundText_Hy_chgpass_2th.Text = Loc_Str_Soundext_Hy_chgpass_2th
        Me.txtSoundText_Hy_2th_pass_no_samp.Text = Loc_Str_Soundext_Hy_2th_pass_no_samp
        Me.txtSoundText_Hy_chgpass_success.Text = Loc_Str_Soundext_Hy_chgpass_success

        ' The separate flag for WeChat/Alipay payment announcements follows the same 1-only rule.
        Me.chkSound_wxzfbsk_Use.Checked = IIf(Loc_Int_Sound_wxzfbsk_Use = 1, True, False)
        Me.txtSoundText_wxsk.Text = Loc_Str_Soundext_wxsk
        Me.txtSoundText_zfbsk.Text = Loc_Str_Soundext_zfbsk

        Me.ChkQTLS_RePrn_OnlyCurStoreName.Checked = IIf(Loc_Int_QTLS_RePrn_OnlyCurStoreName = 1, True, False)
        Me.chkQtLS_Color_Black.Checked = IIf(LOC_Int_QtLS_Color_Black = 1, True, False)
        ' The record limit is shown as plain text, so the box accepts any text the user types.
        Me.TxtTouchScreen_Max_Disp_RecNum.Text = LOC_Int_TouchScreen_Max_Disp_RecNum.ToString
        '-新LOC-'
        '-20230110-'
        '-录入时，会员卡号不存在时，自动创建会员卡-'
        Me.chkQtls_inputHYKH_noexist_creat.Checked = LOA_Int_Qtls_inputHYKH_noexist_creat
        '-录入时，会员卡号为：0000时，弹出会员查找窗体方式-'
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Items.Clear()
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Items.Add("会员信息窗口")
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Items.Add("仅会员卡号")
        ' 1 shows "会员信息窗口"; any other value shows "仅会员卡号".
        Me.cmbQtls_inputHYKH_noexist_open_hyxx.Text = IIf(LOA_Int_Qtls_inputHYKH_noexist_open_hyxx = 1, "会员信息窗口", "仅会员卡号")

        '-20230105-'
        '-添加显示商品名称、单价-'
        Me.CHKTouchScreen_Disp_Spmc_ADD_Dj.Checked = IIf(LOC_Int_TouchScreen_Disp_Spmc_ADD_Dj = 1, True, False)

        '-会员结算方式-'
        Me.chkJsfs_OpenCash_Use.Checked = IIf(LOC_Int_Qtls_Jsfs_OpenCash_Use = 1, True, False)
        ' The cash-drawer settlement slots are filled in the same way as the slots above, with a
        ' blank item appended. Their text is taken as stored, with no cash default.
        FillCombo = CmbJsfs_OpenCash_1
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_OpenCash_1 = FillCombo
        Me.CmbJsfs_OpenCash_1.Items.Add("")
        Me.CmbJsfs_OpenCash_1.Text = LOC_Str_Qtls_Jsfs_OpenCash_1
        If CmbJsfs_OpenCash_1.Text = "" Then CmbJsfs_OpenCash_1.Text = ""

        FillCombo = CmbJsfs_OpenCash_2
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_OpenCash_2 = FillCombo
        Me.CmbJsfs_OpenCash_2.Items.Add("")
        Me.CmbJsfs_OpenCash_2.Text = LOC_Str_Qtls_Jsfs_OpenCash_2
        If CmbJsfs_OpenCash_2.Text = "" Then CmbJsfs_OpenCash_2.Text = ""

        FillCombo = CmbJsfs_OpenCash_3
        Fill_JSFS(FillCombo, "", False)
        CmbJsfs_OpenCash_3 = FillCombo
        Me.CmbJsfs_OpenCash_3.Items.Add("")
        Me.CmbJsfs_OpenCash_3.Text = LOC_Str_Qtls_Jsfs_OpenCash_3
        If CmbJsfs_OpenCash_3.Text = "" Then CmbJsfs_OpenCash_3.Text = ""

        '-允许哪台机器交易天成-'
        Me.cmbQTLS_Allow_JYTC_Computer.Items.Clear()
        Me.cmbQTLS_Allow_JYTC_Computer.Items.Add("所有机器")
        Me.cmbQTLS_Allow_JYTC_Computer.Items.Add("只限自已机器")
        Me.cmbQTLS_Allow_JYTC_Computer.Items.Add("同一个门店所有机器")
        ' An empty stored value is replaced in the shared variable itself, not only in the combo.
        ' Opening this form therefore changes that setting to "只限自已机器" even if the user cancels.
        If LOA_Str_QTLS_Allow_JYTC_Computer = "" Then LOA_Str_QTLS_Allow_JYTC_Computer = "只限自已机器"
        Me.cmbQTLS_Allow_JYTC_Computer.Text = LOA_Str_QTLS_Allow_JYTC_Computer


        '20230201
        Me.chkQTLS_abort_dj_save_input_remark.Checked = IIf(LOA_Int_QTLS_abort_dj_save_input_remark = 1, True, False)
        '20230203
        Me.chkLOA_Int_qtls_xsj_low_cbj_prompt.Checked = IIf(LOA_Int_qtls_xsj_low_cbj_prompt = 1, True, False)
        '20240514
        Me.chkLOC_int_qtls_hykh_keep.Checked = IIf(LOC_int_qtls_hykh_keep = 1, True, False)

        '20240614
        Me.chkLOA_Int_Qtls_Sysrec_ALL.Checked = IIf(LOA_Int_Qtls_Sysrec_ALL = 1, True, False)

        '20240726
        Me.chkLOA_Int_Qtls_js_wx_zfb_feng.Checked = IIf(LOA_Int_Qtls_js_wx_zfb_feng = 1, True, False)

    End Sub
End Class
