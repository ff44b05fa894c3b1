' Copies the stored member-settings values into this form's controls when parameters are loaded.
' Load_Para calls Read_sysinfo first, then reads the shared LOA_ settings and turns codes, flags
' and amounts into radio buttons, check boxes, text and date pickers. Some out-of-range values are
' reset in the shared variables themselves, not only on screen. With Option Compare Text, the
' string cases and the "week" test below ignore letter case.
Option Compare Text

Imports System.Data.SqlClient
Imports WindowsApplication1.MyVal

Partial Public Class frmset_hy
    Inherits System.Windows.Forms.Form

#Region "显示"
    ''' <summary>
    ''' Fills the controls one after another inside a single Try, so any exception stops the rest of
    ''' the loading. Controls already set keep their new values, and the later ones keep whatever
    ''' they held before.
    ''' </summary>
    Private Sub Load_Para()

        Try
            ' Read_sysinfo is called ahead of every read of the LOA_ settings below.
            Read_sysinfo()

            '会员折扣
            Select Case LOA_Str_hyjjfs
                Case "书籍会员折扣"
                    Me.opthy_jjfs_dochyzk.Checked = True
                Case "会员折扣"
                    Me.opthy_jjfs_hyzk.Checked = True
                Case "会员类别折扣"
                    Me.opthy_jjfs_hylbzk.Checked = True
                Case "商品会员类别折扣"
                    Me.opthy_jjfs_sphylbzk.Checked = True
                Case "商品打折"
                    Me.opthy_jjfs_hyxfzk.Checked = True
                Case "按商品类别对会员类别打折"
                    Me.opthy_jjfs_splbhylbzk.Checked = True
            End Select
            Select Case LOA_Str_hyjjfs_hylbzk_zsz
                Case "会员类别折扣_折上折_相乘"
                    Me.chkhy_jjfs_hylbzk_x_lszk.Checked = True
                Case "会员类别折扣_折上折_相减"
                    Me.chkhy_jjfs_hylbzk_dec_lszk.Checked = True
                ' Unlike the discount mode above, an unknown or empty value here clears both check
                ' boxes.
                Case Else
                    Me.chkhy_jjfs_hylbzk_x_lszk.Checked = False
                    Me.chkhy_jjfs_hylbzk_dec_lszk.Checked = False
            End Select
            ' A negative stored amount or discount is shown as 0; for example, -5 is displayed as
            ' 0. IIf evaluates both branches, and values are raised to 0 only, never capped at the
            ' top.
            Me.txthy_jjfs_hyxfzk_ljxfje0.Text = IIf(LOA_Sng_hyjj_ljxf(0) < 0, 0, LOA_Sng_hyjj_ljxf(0))
            Me.Nudhy_jjfs_hyxfzk_zk0.Value = IIf(LOA_Sng_hyjj_spzk(0) < 0, 0, LOA_Sng_hyjj_spzk(0))
            Me.txthy_jjfs_hyxfzk_ljxfje1.Text = IIf(LOA_Sng_hyjj_ljxf(1) < 0, 0, LOA_Sng_hyjj_ljxf(1))
            Me.Nudhy_jjfs_hyxfzk_zk1.Value = IIf(LOA_Sng_hyjj_spzk(1) < 0, 0, LOA_Sng_hyjj_spzk(1))
            Me.txthy_jjfs_hyxfzk_ljxfje2.Text = IIf(LOA_Sng_hyjj_ljxf(2) < 0, 0, LOA_Sng_hyjj_ljxf(2))
            Me.Nudhy_jjfs_hyxfzk_zk2.Value = IIf(LOA_Sng_hyjj_spzk(2) < 0, 0, LOA_Sng_hyjj_spzk(2))
            Me.txthy_jjfs_hyxfzk_ljxfje3.Text = IIf(LOA_Sng_hyjj_ljxf(3) < 0, 0, LOA_Sng_hyjj_ljxf(3))
            Me.Nudhy_jjfs_hyxfzk_zk3.Value = IIf(LOA_Sng_hyjj_spzk(3) < 0, 0, LOA_Sng_hyjj_spzk(3))

            '积分
            ''''新积分
            Chkjf_Use.Checked = IIf(LOA_Int_hyjf_use = 1, True, False)
            ' Only 0, -1 and 1 select an option; any other value leaves the three radio buttons
            ' unchanged.
            Select Case LOA_Sng_hyjf_Hsmode
                Case 0
                    optjf_hs_allsp.Checked = True
                Case -1
                    optjf_hs_splb.Checked = True
                Case 1
                    optjf_hs_hylb.Checked = True
            End Select
            ' Money amounts use the LOA_Str_dj_xsd format string, while the accumulated-points
            ' thresholds further down use OC_format_Num.
            Txtjf_hs_allsp_je.Text = LOA_Sng_hyjf_Hsmode_0_je.ToString(LOA_Str_dj_xsd)
            Select Case LOA_Str_hy_jffs
                Case "单次消费"
                    optjf_hs_value_bs.Checked = True
                Case "累计消费"
                    optjf_hs_value_lj.Checked = True
            End Select
            ''''积分自动转钱
            chkjf_auto_cz.Checked = IIf(LOA_Int_JF_cz_use = 1, True, False)
            txtjf_auto_cz_ds.Text = LOA_Sng_JF_cz_jebl.ToString(LOA_Str_dj_xsd)
            '积分转为不参与折扣的商品不参与积分
            chkjf_zksp_nojf.Checked = IIf(LOA_Int_JF_Zksp_Nojf = 1, True, False)
            '零售会打折的商品不参与积分
            chkjf_lshdsp_nojf.Checked = IIf(LOA_Int_JF_lshdsp_Nojf = 1, True, False)
            '积分商品不叠加会员价积分
            chkjf_hyjs_nojf.Checked = IIf(LOA_Int_JF_hyjs_Nojf = 1, True, False)
            '会员单独积分
            chkhy_sr_doublejf.Checked = IIf(LOA_Int_Hy_SR_DoubleJF = 1, True, False)


            '会员升级
            Fill_hylb(Me.cmbUp_hylb_name0)
            ' Each upgrade combo box gets its list before its Text is assigned below.
            Fill_hylb(Me.cmbUp_hylb_name1)
            Fill_hylb(Me.cmbUp_hylb_name2)
            Fill_hylb(Me.cmbUp_hylb_name3)
            Fill_hylb(Me.cmbUp_hylb_name4)
            Fill_hylb(Me.cmbUp_hylb_name5)

            Fill_hylb(Me.cmbUp_hylb_ljjf_name0)
            Fill_hylb(Me.cmbUp_hylb_ljjf_name1)
            Fill_hylb(Me.cmbUp_hylb_ljjf_name2)
            Fill_hylb(Me.cmbUp_hylb_ljjf_name3)
            Fill_hylb(Me.cmbUp_hylb_ljjf_name4)
            Fill_hylb(Me.cmbUp_hylb_ljjf_name5)

            Me.chkUp_hylb_use.Checked = IIf(LOA_Int_hy_Vip_Up_use = 1, True, False)

            ' The six rows are filled from indexes 0 to 5, so each of the three arrays must have
            ' at least six elements.
            Me.txtUp_hylb_xfje0.Text = LOA_Sng_hy_vip_Up_xfje(0).ToString(LOA_Str_dj_xsd)
            Me.txtUp_hylb_ljje0.Text = LOA_Sng_hy_vip_Up_ljxf(0).ToString(LOA_Str_dj_xsd)
            Me.cmbUp_hylb_name0.Text = LOA_Str_hy_vip_Up_name(0)

            Me.txtUp_hylb_xfje1.Text = LOA_Sng_hy_vip_Up_xfje(1).ToString(LOA_Str_dj_xsd)
            Me.txtUp_hylb_ljje1.Text = LOA_Sng_hy_vip_Up_ljxf(1).ToString(LOA_Str_dj_xsd)
            Me.cmbUp_hylb_name1.Text = LOA_Str_hy_vip_Up_name(1)


            Me.txtUp_hylb_xfje2.Text = LOA_Sng_hy_vip_Up_xfje(2).ToString(LOA_Str_dj_xsd)
            Me.txtUp_hylb_ljje2.Text = LOA_Sng_hy_vip_Up_ljxf(2).ToString(LOA_Str_dj_xsd)
            Me.cmbUp_hylb_name2.Text = LOA_Str_hy_vip_Up_name(2)


            Me.txtUp_hylb_xfje3.Text = LOA_Sng_hy_vip_Up_xfje(3).ToString(LOA_Str_dj_xsd)
            Me.txtUp_hylb_ljje3.Text = LOA_Sng_hy_vip_Up_ljxf(3).ToString(LOA_Str_dj_xsd)
            Me.cmbUp_hylb_name3.Text = LOA_Str_hy_vip_Up_name(3)


            Me.txtUp_hylb_xfje4.Text = LOA_Sng_hy_vip_Up_xfje(4).ToString(LOA_Str_dj_xsd)
            Me.txtUp_hylb_ljje4.Text = LOA_Sng_hy_vip_Up_ljxf(4).ToString(LOA_Str_dj_xsd)
            Me.cmbUp_hylb_name4.Text = LOA_Str_hy_vip_Up_name(4)


            Me.txtUp_hylb_xfje5.Text = LOA_Sng_hy_vip_Up_xfje(5).ToString(LOA_Str_dj_xsd)
            Me.txtUp_hylb_ljje5.Text = LOA_Sng_hy_vip_Up_ljxf(5).ToString(LOA_Str_dj_xsd)
            Me.cmbUp_hylb_name5.Text = LOA_Str_hy_vip_Up_name(5)

            Me.chkHylb_Up_Allow_dec.Checked = IIf(LOA_Int_Hylb_Up_Disa_dec = 1, True, False)

            ' When the spending-based upgrade is on, the points-based upgrade flag is set to 0 in
            ' the shared setting itself. For example, with both flags at 1, the points check box
            ' below ends up unchecked.
            If LOA_Int_hy_Vip_Up_use = 1 Then
                LOA_Int_hy_Vip_Up_ljjf_use = 0
            End If


            '累计积分升级
            chkUp_hylb_ljjf_use.Checked = IIf(LOA_Int_hy_Vip_Up_ljjf_use = 1, True, False)

            Me.txtUp_hylb_ljjf0.Text = LOA_Sng_hy_vip_Up_ljjf(0).ToString(OC_format_Num)
            Me.cmbUp_hylb_ljjf_name0.Text = LOA_Str_hy_vip_Up_ljjf_name(0)

            Me.txtUp_hylb_ljjf1.Text = LOA_Sng_hy_vip_Up_ljjf(1).ToString(OC_format_Num)
            Me.cmbUp_hylb_ljjf_name1.Text = LOA_Str_hy_vip_Up_ljjf_name(1)

            Me.txtUp_hylb_ljjf2.Text = LOA_Sng_hy_vip_Up_ljjf(2).ToString(OC_format_Num)
            Me.cmbUp_hylb_ljjf_name2.Text = LOA_Str_hy_vip_Up_ljjf_name(2)

            Me.txtUp_hylb_ljjf3.Text = LOA_Sng_hy_vip_Up_ljjf(3).ToString(OC_format_Num)
            Me.cmbUp_hylb_ljjf_name3.Text = LOA_Str_hy_vip_Up_ljjf_name(3)

            Me.txtUp_hylb_ljjf4.Text = LOA_Sng_hy_vip_Up_ljjf(4).ToString(OC_format_Num)
            Me.cmbUp_hylb_ljjf_name4.Text = LOA_Str_hy_vip_Up_ljjf_name(4)

            Me.txtUp_hylb_ljjf5.Text = LOA_Sng_hy_vip_Up_ljjf(5).ToString(OC_format_Num)
            Me.cmbUp_hylb_ljjf_name5.Text = LOA_Str_hy_vip_Up_ljjf_name(5)

            '会员分润
            chkHy_JfFL_use.Checked = IIf(LOA_Int_Hy_JfFL_use = 1, True, False)

            ' The stored value is a fraction shown as a percentage; for example, 0.05 shows as 5.
            nudHy_JfFL_level_1.Value = LOA_Sng_Hy_JfFL_level_1 * 100
            nudHy_JfFL_level_2.Value = LOA_Sng_Hy_JfFL_level_2 * 100


            '会员新用户首次登录积分分润
            chkHy_JfFL_newhylogin_use.Checked = IIf(LOA_Int_Hy_JfFL_newhylogin_use = 1, True, False)

            ' An empty or unparsable date string shows OC_Min_Date instead of failing the
            ' string-to-date conversion.
            If IsDate(LOA_Str_Hy_JfFL_newhylogin_rq_start) = True Then
                DTPHy_JfFL_newhylogin_rq_start.Value = LOA_Str_Hy_JfFL_newhylogin_rq_start
            Else
                DTPHy_JfFL_newhylogin_rq_start.Value = OC_Min_Date
            End If
            If IsDate(LOA_Str_Hy_JfFL_newhylogin_rq_end) = True Then
                DTPHy_JfFL_newhylogin_rq_end.Value = LOA_Str_Hy_JfFL_newhylogin_rq_end
            Else
                DTPHy_JfFL_newhylogin_rq_end.Value = OC_Min_Date
            End If

            ' A value outside the control's range is reset to 0 rather than clamped to the nearest
            ' bound. For example, a value above Maximum becomes 0, not Maximum.
            If LOA_Sng_Hy_JfFL_newhylogin_fl_jfds < nudHy_JfFL_newhylogin_fl_jfds.Minimum Then
                LOA_Sng_Hy_JfFL_newhylogin_fl_jfds = 0
            End If
            If LOA_Sng_Hy_JfFL_newhylogin_fl_jfds > nudHy_JfFL_newhylogin_fl_jfds.Maximum Then
                LOA_Sng_Hy_JfFL_newhylogin_fl_jfds = 0
            End If
            nudHy_JfFL_newhylogin_fl_jfds.Value = LOA_Sng_Hy_JfFL_newhylogin_fl_jfds

            chkhy_no_select_min_zk.Checked = IIf(LOA_Int_hy_no_select_min_zk = 1, True, False)
            chk_hy_sale_storename_use.Checked = IIf(LOA_Int_hy_sale_storename_use = 1, True, False)

            chkLOA_Int_hy_zk_qtls_input_pwd_check.Checked = IIf(LOA_Int_hy_zk_qtls_input_pwd_check = 1, True, False)

            '会员积分翻倍活动
            Dim i As Integer

            ' The list is rebuilt on every load so repeated calls do not duplicate items, and it
            ' defaults to "1" before the stored value is applied.
            cmbjffb_week_num.Items.Clear()
            cmbjffb_week_num.Items.Add("1")
            cmbjffb_week_num.Items.Add("2")
            cmbjffb_week_num.Items.Add("3")
            cmbjffb_week_num.Items.Add("4")
            cmbjffb_week_num.Items.Add("5")
            cmbjffb_week_num.Items.Add("6")
            cmbjffb_week_num.Items.Add("7")
            cmbjffb_week_num.Text = "1"


            cmbjffb_month_num.Items.Clear()
            ' The month list offers 1 to 31.
            For i = 1 To 31
                cmbjffb_month_num.Items.Add(i.ToString())
            Next
            cmbjffb_month_num.Text = "1"

            ' The flag controls both the check box and whether the activity panel is visible.
            If LOA_Int_hy_jffb_flag = 1 Then
                chkjffb_hd_flag.Checked = True
                panjffb.Visible = True
            Else
                chkjffb_hd_flag.Checked = False
                panjffb.Visible = False
            End If

            ' Any mode other than "week" is treated as the monthly mode, including an empty
            ' string.
            If LOA_Str_hy_jffb_mode = "week" Then
                Me.optjffb_mode_week.Checked = True

                ' A week number outside 1 to 7 is written back as 1. For example, mode "week" with
                ' 9 shows "1".
                If LOA_Int_hy_jffb_mode_num > 7 Or LOA_Int_hy_jffb_mode_num < 1 Then
                    LOA_Int_hy_jffb_mode_num = 1
                End If
                cmbjffb_week_num.Text = LOA_Int_hy_jffb_mode_num.ToString()
            Else
                Me.optjffb_mode_month.Checked = True

                ' For the monthly mode the allowed range is 1 to 31; a value such as 0 or 40
                ' becomes 1.
                If LOA_Int_hy_jffb_mode_num > 31 Or LOA_Int_hy_jffb_mode_num < 1 Then
                    LOA_Int_hy_jffb_mode_num = 1
                End If
                cmbjffb_month_num.Text = LOA_Int_hy_jffb_mode_num.ToString()
            End If

            chkhy_nj_up_flag.Checked = IIf(LOA_Int_hy_nj_up_flag = 1, True, False)

            ' Builds a date string from the current year plus the stored month and day padded to
            ' two digits; for example, month 3 and day 5 give "-03-05" after the year. A month and
            ' day that do not exist in the current year make CDate throw, and the last-date label
            ' is then left unset.
            Me.dtphy_nj_up_month_day.Value = CDate(Now.Year.ToString & "-" & LOA_Int_hy_nj_up_month.ToString("00") & "-" & LOA_Int_hy_nj_up_day.ToString("00"))

            Me.lbhy_nj_up_Last_date.Text = LOA_Str_hy_nj_up_Last_date

        Catch ex As Exception
            ' Reports the failure without rethrowing, so the form stays open with partly loaded
            ' values.
            MessageBox.Show("装入参数失败！" & vbCrLf & ex.Message)
        End Try

    End Sub
#End Region

End Class
