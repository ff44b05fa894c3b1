' Copies the member discount, points, VIP upgrade, points rebate and grade rollover settings from
' the form's controls into shared LOA_ variables. Along the way it checks a few fields and sorts
' the tiered tables, then saves everything through Mdl_读系统表.Write_sysinfo. Save_Para shows the
' wait cursor first and resets it by hand on each exit path. It returns True only after
' Write_sysinfo finishes. Either of two validation failures shows a message, focuses the bad box
' and returns False without writing. Any exception is caught, reported and also returns False.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Partial Public Class frmset_hy
    Inherits System.Windows.Forms.Form
    ' 保存设定
    Private Function Save_Para() As Boolean
        ' Outer and inner indexes shared by every exchange sort in this function.
        Dim LOC_Int_I As Integer
        Dim LOC_Int_J As Integer
        ' Slot counter for the four spend tiers; it ends at 3 and becomes the upper bound of the
        ' tier sort.
        Dim LOC_Int_M As Integer
        Dim LOC_Str_test As String
        ' Temporaries that hold one spend and discount pair while two tier slots are swapped.
        Dim LOC_Sng_Dec As Decimal
        Dim LOC_Sng_swap As Decimal

        Dim LOC_Str_tmp As String
        ' Temporaries for swapping the six VIP upgrade slots; the category name goes through
        ' LOC_Str_tmp instead.
        Dim LOC_Sng_Dec1 As Decimal
        Dim LOC_Sng_swap1 As Decimal
        ' There is no Finally block, so every Exit Function and the Catch below must reset the
        ' cursor themselves.
        Me.Cursor = Cursors.WaitCursor
        Try

            '======================================================会员积分相关设定
            ' 积分方式设置在Sub Set_hyjf_format()中完成设定，需要配合表单中的单选按钮情况
            ' 会员折扣计算方式
            If opthy_jjfs_dochyzk.Checked = True Then
                ' 书籍会员折扣
                LOA_Str_hyjjfs = "书籍会员折扣"
            End If
            ' Each option is tested on its own, so if none is checked LOA_Str_hyjjfs keeps the
            ' value it had before this save.
            If opthy_jjfs_hyzk.Checked = True Then
                ' 会员折扣
                LOA_Str_hyjjfs = "会员折扣"
            End If
            If opthy_jjfs_hylbzk.Checked = True Then
                '会员类别折扣
                LOA_Str_hyjjfs = "会员类别折扣"
            End If

            ' Cleared first so that unticking both boxes saves an empty mode; if both are ticked,
            ' the subtraction mode, assigned second, wins.
            LOA_Str_hyjjfs_hylbzk_zsz = "" ' 会员类别折上折 方式
            If chkhy_jjfs_hylbzk_x_lszk.Checked = True Then
                LOA_Str_hyjjfs_hylbzk_zsz = "会员类别折扣_折上折_相乘"
            End If
            If chkhy_jjfs_hylbzk_dec_lszk.Checked = True Then
                LOA_Str_hyjjfs_hylbzk_zsz = "会员类别折扣_折上折_相减"
            End If

            If opthy_jjfs_sphylbzk.Checked = True Then
                '商品会员类别折扣
                LOA_Str_hyjjfs = "商品会员类别折扣"
            End If
            If opthy_jjfs_hyxfzk.Checked = True Then
                '商品打折
                LOA_Str_hyjjfs = "商品打折"
            End If
            If opthy_jjfs_splbhylbzk.Checked = True Then
                '按商品类别对会员类别打折
                LOA_Str_hyjjfs = "按商品类别对会员类别打折"
            End If


            '设定的累计消费金额要从小到大排序
            LOC_Int_M = -1
            ' All four tiers are reset to zero spend and a discount of 1, so a blank or negative
            ' entry leaves that neutral tier rather than an old one.
            For LOC_Int_J = 0 To 3
                LOA_Sng_hyjj_ljxf(LOC_Int_J) = 0 ' 累计消费金额
                LOA_Sng_hyjj_spzk(LOC_Int_J) = 1 ' 该消费金额对应的商品折扣
            Next
            ' M is advanced before each box whether or not the entry is valid, so tier k always
            ' comes from box k and M ends at 3.
            LOC_Int_M = LOC_Int_M + 1
            If IsNumeric(txthy_jjfs_hyxfzk_ljxfje0.Text) = True Then
                ' Text that IsNumeric accepts but that is negative is ignored, leaving the slot at
                ' spend 0 and discount 1; the spin box value is taken only together with a valid
                ' amount.
                If CDec(txthy_jjfs_hyxfzk_ljxfje0.Text) >= 0 Then
                    LOA_Sng_hyjj_ljxf(LOC_Int_M) = CDec(txthy_jjfs_hyxfzk_ljxfje0.Text)
                    LOA_Sng_hyjj_spzk(LOC_Int_M) = Nudhy_jjfs_hyxfzk_zk0.Value
                End If
            End If
            LOC_Int_M = LOC_Int_M + 1
            If IsNumeric(txthy_jjfs_hyxfzk_ljxfje1.Text) = True Then
                If CDec(txthy_jjfs_hyxfzk_ljxfje1.Text) >= 0 Then
                    LOA_Sng_hyjj_ljxf(LOC_Int_M) = CDec(txthy_jjfs_hyxfzk_ljxfje1.Text)
                    LOA_Sng_hyjj_spzk(LOC_Int_M) = Nudhy_jjfs_hyxfzk_zk1.Value
                End If
            End If
            LOC_Int_M = LOC_Int_M + 1
            If IsNumeric(txthy_jjfs_hyxfzk_ljxfje2.Text) = True Then
                If CDec(txthy_jjfs_hyxfzk_ljxfje2.Text) >= 0 Then
                    LOA_Sng_hyjj_ljxf(LOC_Int_M) = CDec(txthy_jjfs_hyxfzk_ljxfje2.Text)
                    LOA_Sng_hyjj_spzk(LOC_Int_M) = Nudhy_jjfs_hyxfzk_zk2.Value
                End If
            End If
            LOC_Int_M = LOC_Int_M + 1
            If IsNumeric(txthy_jjfs_hyxfzk_ljxfje3.Text) = True Then
                If CDec(txthy_jjfs_hyxfzk_ljxfje3.Text) >= 0 Then
                    LOA_Sng_hyjj_ljxf(LOC_Int_M) = CDec(txthy_jjfs_hyxfzk_ljxfje3.Text)
                    LOA_Sng_hyjj_spzk(LOC_Int_M) = Nudhy_jjfs_hyxfzk_zk3.Value
                End If
            End If
            LOC_Sng_Dec = -1
            LOC_Sng_swap = -1
            ' Exchange sort into ascending spend; the discount is swapped with its amount so the
            ' pairs stay matched. Example: entries 500, 100, blank, 300 become spends 0, 100, 300,
            ' 500, with the blank tier's discount of 1 now first.
            For LOC_Int_I = 0 To LOC_Int_M - 1
                For LOC_Int_J = LOC_Int_I + 1 To LOC_Int_M
                    ' Strict greater-than leaves equal amounts in their original order.
                    If LOA_Sng_hyjj_ljxf(LOC_Int_I) > LOA_Sng_hyjj_ljxf(LOC_Int_J) Then
                        ' 位置调整
                        LOC_Sng_Dec = LOA_Sng_hyjj_ljxf(LOC_Int_I)
                        LOC_Sng_swap = LOA_Sng_hyjj_spzk(LOC_Int_I)
                        LOA_Sng_hyjj_ljxf(LOC_Int_I) = LOA_Sng_hyjj_ljxf(LOC_Int_J)
                        LOA_Sng_hyjj_spzk(LOC_Int_I) = LOA_Sng_hyjj_spzk(LOC_Int_J)
                        LOA_Sng_hyjj_ljxf(LOC_Int_J) = LOC_Sng_Dec
                        LOA_Sng_hyjj_spzk(LOC_Int_J) = LOC_Sng_swap
                    End If
                Next
            Next
            '积分方式设定完成
            '积分使用模式
            LOA_Int_hyjf_use = IIf(Chkjf_Use.Checked = True, 1, 0)

            ' 积分换算模式设定
            If optjf_hs_allsp.Checked = True Then
                ' 使用统一比例
                LOA_Sng_hyjf_Hsmode = 0
            End If
            ' The uniform rate is read and checked even when another conversion mode is selected.
            ' Non-numeric text skips it and keeps the previous rate, while a negative value stops
            ' the save.
            If IsNumeric(Txtjf_hs_allsp_je.Text) = True Then
                If CDec(Txtjf_hs_allsp_je.Text) < 0 Then
                    MessageBox.Show("积分换算比率不能小于0！")
                    Txtjf_hs_allsp_je.Focus()
                    Me.Cursor = Cursors.Default
                    ' Shared variables assigned above keep their new values, but nothing is
                    ' written because Write_sysinfo is not reached.
                    Save_Para = False
                    Exit Function
                End If
                LOA_Sng_hyjf_Hsmode_0_je = CDec(Txtjf_hs_allsp_je.Text)
            End If
            ' Mode values are 0 for a uniform rate, -1 per product category and 1 per member
            ' category; with no option checked the mode stays unchanged.
            If optjf_hs_splb.Checked = True Then
                ' 各商品类型使用一个比例
                LOA_Sng_hyjf_Hsmode = -1
            End If
            If optjf_hs_hylb.Checked = True Then
                ' 各会员类别使用一个比例
                LOA_Sng_hyjf_Hsmode = 1
            End If
            ' 积分方式
            If optjf_hs_value_bs.Checked = True Then
                LOA_Str_hy_jffs = "单次消费"
            End If
            ' Only the checked option assigns a string; with neither checked, the earlier points
            ' method remains.
            If optjf_hs_value_lj.Checked = True Then
                LOA_Str_hy_jffs = "累计消费"
            End If
            ' 积分自动换算充值
            If chkjf_auto_cz.Checked = True Then
                LOA_Int_JF_cz_use = 1
            Else
                LOA_Int_JF_cz_use = 0
            End If
            ' This rate must be numeric and above 0 whether or not automatic recharge is ticked,
            ' so an empty box blocks the whole save.
            If IsNumeric(txtjf_auto_cz_ds.Text) = True Then
                If CDec(txtjf_auto_cz_ds.Text) <= 0 Then
                    MessageBox.Show("积分自动换算充值,充值1元需要的积分点数 要求大于0!")
                    txtjf_auto_cz_ds.Focus()
                    Me.Cursor = Cursors.Default
                    Save_Para = False
                    Exit Function
                End If
                ' Stored as entered; a fraction such as 0.5 passes because only zero or less is
                ' rejected.
                LOA_Sng_JF_cz_jebl = CDec(txtjf_auto_cz_ds.Text)
            Else
                MessageBox.Show("积分自动换算充值,充值1元需要的积分点数 要求大于0!")
                txtjf_auto_cz_ds.Focus()
                Me.Cursor = Cursors.Default
                Save_Para = False
                Exit Function
            End If

            ' 会员消费时不计算积分
            If chkjf_hyjs_nojf.Checked = True Then
                ' These checkbox settings are stored as Integer 1 or 0 rather than Boolean, as the
                ' other flags in this function are.
                LOA_Int_JF_hyjs_Nojf = 1
            Else
                LOA_Int_JF_hyjs_Nojf = 0
            End If
            ' 打折商品不计算积分
            If chkjf_zksp_nojf.Checked = True Then
                LOA_Int_JF_Zksp_Nojf = 1
            Else
                LOA_Int_JF_Zksp_Nojf = 0
            End If
            ' 零售后打折商品不计算积分
            If chkjf_lshdsp_nojf.Checked = True Then
                LOA_Int_JF_lshdsp_Nojf = 1
            Else
                LOA_Int_JF_lshdsp_Nojf = 0
            End If

            ' 会员生日双倍积分
            If chkhy_sr_doublejf.Checked = True Then
                LOA_Int_Hy_SR_DoubleJF = 1
            Else
                LOA_Int_Hy_SR_DoubleJF = 0
            End If
            ''============================================================================  积分
            ' 会员消费升任VIP系统设置内容
            If chkUp_hylb_use.Checked = True Then
                LOA_Int_hy_Vip_Up_use = 1
            Else
                LOA_Int_hy_Vip_Up_use = 0
            End If
            ' 升任VIP会员
            LOC_Str_test = txtUp_hylb_xfje0.Text
            ' Each of the six upgrade slots reads a per-purchase amount, a cumulative amount and a
            ' category name. Negative numbers are clamped to 0, while non-numeric text leaves that
            ' array element at its previous value.
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_xfje(0) = 0
                Else
                    LOA_Sng_hy_vip_Up_xfje(0) = CDec(LOC_Str_test) ' 消费金额
                End If

            End If
            LOC_Str_test = txtUp_hylb_ljje0.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljxf(0) = 0
                Else
                    LOA_Sng_hy_vip_Up_ljxf(0) = CDec(LOC_Str_test) ' 累计消费
                End If

            End If
            ' The name is copied even when both amounts were skipped, so a slot can pair a new
            ' name with old amounts.
            LOA_Str_hy_vip_Up_name(0) = cmbUp_hylb_name0.Text


            LOC_Str_test = txtUp_hylb_xfje1.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_xfje(1) = 0
                Else
                    LOA_Sng_hy_vip_Up_xfje(1) = CDec(LOC_Str_test)
                End If

            End If

            LOC_Str_test = txtUp_hylb_ljje1.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljxf(1) = 0
                Else
                    LOA_Sng_hy_vip_Up_ljxf(1) = CDec(LOC_Str_test)
                End If

            End If
            LOA_Str_hy_vip_Up_name(1) = cmbUp_hylb_name1.Text

            ' 升任VIP会员 3
            LOC_Str_test = txtUp_hylb_xfje2.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_xfje(2) = 0
                Else
                    LOA_Sng_hy_vip_Up_xfje(2) = CDec(LOC_Str_test)
                End If

            End If

            LOC_Str_test = txtUp_hylb_ljje2.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljxf(2) = 0
                Else
                    LOA_Sng_hy_vip_Up_ljxf(2) = CDec(LOC_Str_test)
                End If

            End If
            LOA_Str_hy_vip_Up_name(2) = cmbUp_hylb_name2.Text

            LOC_Str_test = txtUp_hylb_xfje3.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_xfje(3) = 0
                Else
                    LOA_Sng_hy_vip_Up_xfje(3) = CDec(LOC_Str_test)
                End If
            End If

            LOC_Str_test = txtUp_hylb_ljje3.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljxf(3) = 0
                Else
                    LOA_Sng_hy_vip_Up_ljxf(3) = CDec(LOC_Str_test)
                End If
            End If
            LOA_Str_hy_vip_Up_name(3) = cmbUp_hylb_name3.Text

            LOC_Str_test = txtUp_hylb_xfje4.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_xfje(4) = 0
                Else
                    LOA_Sng_hy_vip_Up_xfje(4) = CDec(LOC_Str_test)
                End If
            End If

            LOC_Str_test = txtUp_hylb_ljje4.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljxf(4) = 0
                Else
                    LOA_Sng_hy_vip_Up_ljxf(4) = CDec(LOC_Str_test)
                End If
            End If
            LOA_Str_hy_vip_Up_name(4) = cmbUp_hylb_name4.Text

            LOC_Str_test = txtUp_hylb_xfje5.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_xfje(5) = 0
                Else
                    LOA_Sng_hy_vip_Up_xfje(5) = CDec(LOC_Str_test)
                End If
            End If
            LOC_Str_test = txtUp_hylb_ljje5.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljxf(5) = 0
                Else
                    LOA_Sng_hy_vip_Up_ljxf(5) = CDec(LOC_Str_test)
                End If
            End If
            LOA_Str_hy_vip_Up_name(5) = cmbUp_hylb_name5.Text

            ' 升任VIP会员按累计消费金额从大到小排序
            For LOC_Int_I = 0 To 4
                For LOC_Int_J = LOC_Int_I To 5
                    ' Strict less-than means equal cumulative amounts keep their order.
                    If LOA_Sng_hy_vip_Up_ljxf(LOC_Int_I) < LOA_Sng_hy_vip_Up_ljxf(LOC_Int_J) Then
                        ' 位置调整
                        LOC_Sng_Dec1 = LOA_Sng_hy_vip_Up_ljxf(LOC_Int_I)
                        LOA_Sng_hy_vip_Up_ljxf(LOC_Int_I) = LOA_Sng_hy_vip_Up_ljxf(LOC_Int_J)
                        LOA_Sng_hy_vip_Up_ljxf(LOC_Int_J) = LOC_Sng_Dec1

                        LOC_Sng_swap1 = LOA_Sng_hy_vip_Up_xfje(LOC_Int_I)
                        LOA_Sng_hy_vip_Up_xfje(LOC_Int_I) = LOA_Sng_hy_vip_Up_xfje(LOC_Int_J)
                        LOA_Sng_hy_vip_Up_xfje(LOC_Int_J) = LOC_Sng_swap1

                        LOC_Str_tmp = LOA_Str_hy_vip_Up_name(LOC_Int_I)
                        LOA_Str_hy_vip_Up_name(LOC_Int_I) = LOA_Str_hy_vip_Up_name(LOC_Int_J)
                        LOA_Str_hy_vip_Up_name(LOC_Int_J) = LOC_Str_tmp
                    End If
                Next
            Next
            ' 会员当前累计积分 达到一定值时 自动升任VIP会员(此设置 和类型描述 上冲关联)
            If chkUp_hylb_ljjf_use.Checked = True Then
                LOA_Int_hy_Vip_Up_ljjf_use = 1
            Else
                LOA_Int_hy_Vip_Up_ljjf_use = 0
            End If

            ' 顾客积分满足条件时自动升任为VIP会员需要的积分
            If LOA_Int_hy_Vip_Up_use = 1 Then
                ' The spend-based upgrade takes precedence: when it is enabled, the points-based
                ' upgrade is forced off even if its box is ticked.
                LOA_Int_hy_Vip_Up_ljjf_use = 0 ' 互相关联
            End If
            ' Points thresholds follow the same rule as the spend slots: negatives become 0 and
            ' non-numeric text keeps the old value.
            LOC_Str_test = txtUp_hylb_ljjf0.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljjf(0) = 0 ' 累计积分
                Else
                    LOA_Sng_hy_vip_Up_ljjf(0) = CDec(LOC_Str_test) ' 累计积分
                End If
            End If
            LOA_Str_hy_vip_Up_ljjf_name(0) = cmbUp_hylb_ljjf_name0.Text

            LOC_Str_test = txtUp_hylb_ljjf1.Text
            If IsNumeric(LOC_Str_test) = True Then
                ' As in slot 0, a negative value is saved as 0.
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljjf(1) = 0 ' 累计积分
                Else
                    LOA_Sng_hy_vip_Up_ljjf(1) = CDec(LOC_Str_test) ' 累计积分
                End If
            End If
            LOA_Str_hy_vip_Up_ljjf_name(1) = cmbUp_hylb_ljjf_name1.Text

            LOC_Str_test = txtUp_hylb_ljjf2.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljjf(2) = 0 ' 累计积分
                Else
                    LOA_Sng_hy_vip_Up_ljjf(2) = CDec(LOC_Str_test) ' 累计积分
                End If
            End If
            LOA_Str_hy_vip_Up_ljjf_name(2) = cmbUp_hylb_ljjf_name2.Text

            LOC_Str_test = txtUp_hylb_ljjf3.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljjf(3) = 0 ' 累计积分
                Else
                    LOA_Sng_hy_vip_Up_ljjf(3) = CDec(LOC_Str_test) ' 累计积分
                End If
            End If
            LOA_Str_hy_vip_Up_ljjf_name(3) = cmbUp_hylb_ljjf_name3.Text

            LOC_Str_test = txtUp_hylb_ljjf4.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljjf(4) = 0 ' 累计积分
                Else
                    LOA_Sng_hy_vip_Up_ljjf(4) = CDec(LOC_Str_test) ' 累计积分
                End If
            End If
            LOA_Str_hy_vip_Up_ljjf_name(4) = cmbUp_hylb_ljjf_name4.Text

            LOC_Str_test = txtUp_hylb_ljjf5.Text
            If IsNumeric(LOC_Str_test) = True Then
                If CDec(LOC_Str_test) < 0 Then
                    LOA_Sng_hy_vip_Up_ljjf(5) = 0 ' 累计积分
                Else
                    LOA_Sng_hy_vip_Up_ljjf(5) = CDec(LOC_Str_test) ' 累计积分
                End If
            End If
            LOA_Str_hy_vip_Up_ljjf_name(5) = cmbUp_hylb_ljjf_name5.Text

            ' 升任VIP会员按累计积分数从大到小排序
            For LOC_Int_I = 0 To 4
                ' Descending sort by points threshold with the name carried along; for example
                ' thresholds 200, 0, 800 end as 800, 200, 0.
                For LOC_Int_J = LOC_Int_I + 1 To 5
                    If LOA_Sng_hy_vip_Up_ljjf(LOC_Int_I) < LOA_Sng_hy_vip_Up_ljjf(LOC_Int_J) Then
                        ' 位置调整
                        LOC_Sng_Dec1 = LOA_Sng_hy_vip_Up_ljjf(LOC_Int_I)
                        LOA_Sng_hy_vip_Up_ljjf(LOC_Int_I) = LOA_Sng_hy_vip_Up_ljjf(LOC_Int_J)
                        LOA_Sng_hy_vip_Up_ljjf(LOC_Int_J) = LOC_Sng_Dec1

                        LOC_Str_tmp = LOA_Str_hy_vip_Up_ljjf_name(LOC_Int_I)
                        LOA_Str_hy_vip_Up_ljjf_name(LOC_Int_I) = LOA_Str_hy_vip_Up_ljjf_name(LOC_Int_J)
                        LOA_Str_hy_vip_Up_ljjf_name(LOC_Int_J) = LOC_Str_tmp
                    End If
                Next
            Next

            ' 会员类别升任VIP时不允许降级
            LOA_Int_Hylb_Up_Disa_dec = IIf(chkHylb_Up_Allow_dec.Checked = True, 1, 0)

            '============================================================================  积分

            ' 会员积分返利设置
            LOA_Int_Hy_JfFL_use = IIf(chkHy_JfFL_use.Checked = True, 1, 0)
            ' Percentages from the spin boxes are stored as fractions, so 5 becomes 0.05.
            LOA_Sng_Hy_JfFL_level_1 = nudHy_JfFL_level_1.Value / 100
            LOA_Sng_Hy_JfFL_level_2 = nudHy_JfFL_level_2.Value / 100
            LOA_Int_Hy_JfFL_newhylogin_use = IIf(chkHy_JfFL_newhylogin_use.Checked = True, 1, 0)
            ' Start and end dates are saved as text in the shared OC_format_DateTime pattern.
            LOA_Str_Hy_JfFL_newhylogin_rq_start = DTPHy_JfFL_newhylogin_rq_start.Value.ToString(OC_format_DateTime)
            LOA_Str_Hy_JfFL_newhylogin_rq_end = DTPHy_JfFL_newhylogin_rq_end.Value.ToString(OC_format_DateTime)
            LOA_Sng_Hy_JfFL_newhylogin_fl_jfds = nudHy_JfFL_newhylogin_fl_jfds.Value
            LOA_Int_hy_no_select_min_zk = IIf(chkhy_no_select_min_zk.Checked = True, 1, 0)
            LOA_Int_hy_sale_storename_use = IIf(chk_hy_sale_storename_use.Checked = True, 1, 0)
            LOA_Int_hy_zk_qtls_input_pwd_check = IIf(chkLOA_Int_hy_zk_qtls_input_pwd_check.Checked = True, 1, 0)
            '----------------------------------------------------------------------------------------会员积分自动返现计算
            If chkjffb_hd_flag.Checked = True Then
                LOA_Int_hy_jffb_flag = 1 '开启会员积分返现活动
                ' The week or month option decides which combo box supplies the day number,
                ' converted from its text by OC_DbFiledVal_Ret_IntegetVal.
                If optjffb_mode_week.Checked = True Then
                    LOA_Str_hy_jffb_mode = "week"
                    LOA_Int_hy_jffb_mode_num = OC_DbFiledVal_Ret_IntegetVal(cmbjffb_week_num.Text)
                Else
                    LOA_Str_hy_jffb_mode = "month"
                    LOA_Int_hy_jffb_mode_num = OC_DbFiledVal_Ret_IntegetVal(cmbjffb_month_num.Text)
                End If
            Else
                ' When cash-back is off, only the flag is cleared; the mode and day number keep
                ' their earlier values.
                LOA_Int_hy_jffb_flag = 0
            End If
            '----------------------------------------------------------------------------------------会员积分自动返现计算
            '会员年纪滚动
            LOA_Int_hy_nj_up_flag = IIf(chkhy_nj_up_flag.Checked = True, 1, 0)
            ' Only the month and day are taken from the picker; its year is ignored.
            LOA_Int_hy_nj_up_month = dtphy_nj_up_month_day.Value.Month ' 升级月
            LOA_Int_hy_nj_up_day = dtphy_nj_up_month_day.Value.Day ' 升级日期

            '写入系统初始设置表
            Mdl_读系统表.Write_sysinfo()
            Me.Cursor = Cursors.Default
            Save_Para = True
        Catch er As Exception
            Me.Cursor = Cursors.Default
            ' Any exception lands here, including CDec overflow on numeric text beyond the Decimal
            ' range. Shared variables already assigned are not rolled back.
            MessageBox.Show("装入参数失败！" & vbCrLf & er.Message)
            Save_Para = False
        End Try
    End Function

End Class
