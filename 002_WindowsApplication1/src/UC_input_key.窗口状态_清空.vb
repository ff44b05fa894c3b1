' Configures this product-entry control for one document type, resets its entry fields and tracks
' which text box has focus. Set_Windows_state is the main entry point: it saves the type in
' DjType, sets the menu checks from the Loc_* settings, then shows or hides panels and menu items
' and sets the captions for that type. It calls Set_Windows_Heigh last so that method sees the
' final layout. The load handler and ReInput_Clear_Val both go through Clear_val to reset the
' single returned input record. Under Option Compare Text, comparisons such as the "折扣" mode tests
' and the Select Case on _zkname are text comparisons, not binary ones.
Option Compare Text

Partial Public Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Call this before the user starts entering items, because DjType, which it stores, picks
    ''' every caption and visibility below. Panels and items keep the state an earlier call gave
    ''' them unless a later branch assigns them again.
    ''' </summary>
    Public Sub Set_Windows_state(_DjType As String)
        DjType = _DjType '暂存单据类型
        进行提示并选择处理方式ToolStripMenuItem.Checked = True
        ' The box is checked only when the setting equals exactly 1; 0, 2 or any other value
        ' leaves it unchecked.
        autoenterToolStripMenuItem.Checked = IIf(LOC_int_uc_input_key_autoenter = 1, True, False) '设置回车后自动录入的勾选情况
        显示进货折扣ToolStripMenuItem.Visible = False
        ' The purchase-discount item was hidden just above, and it reappears only for these four
        ' types when the employee permission check for "查看进货价" returns True.
        Select Case DjType
            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_ydd, YwDj_Type.Jh_zsd, YwDj_Type.Jh_ydd
                Dim _check As Boolean = WindowsApplication1.MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("查看进货价", False, "")
                If _check = True Then
                    显示进货折扣ToolStripMenuItem.Visible = True
                End If
        End Select

        ' The parentheses make the type test a single unit, so the arrival-reminder item shows
        ' only for a purchase document or purchase order that is not a return (Th_Flag False).
        If (DjType = YwDj_Type.Jh_zsd Or DjType = YwDj_Type.Jh_ydd) And Th_Flag = False Then
            预订商品到货提醒ToolStripMenuItem.Visible = True
        Else
            预订商品到货提醒ToolStripMenuItem.Visible = False
        End If

        ' Any non-zero setting counts as on, so both 1 and 2 check the reminder.
        If Loc_int_input_jh_sjyd_tx = 0 Then
            预订商品到货提醒ToolStripMenuItem.Checked = False
        Else
            预订商品到货提醒ToolStripMenuItem.Checked = True
        End If

        ' The two items act as a pair of radio options: 0 selects clearing the entry after a
        ' failed lookup, and any other value selects keeping the typed text.
        If Loc_int_input_text_no_find_save_text = 0 Then
            清空录入内容ToolStripMenuItem.Checked = True
            保留录入的文本内容ToolStripMenuItem.Checked = False
        Else
            清空录入内容ToolStripMenuItem.Checked = False
            保留录入的文本内容ToolStripMenuItem.Checked = True
        End If

        Select Case DjType
            ' For a check (核对) document only the product code and the quantity are entered, so the
            ' discount, remark and package-number panels are all hidden.
            Case YwDj_Type.Dj_hd
                '盘点核对
                PanZk.Visible = False
                Panspbz.Visible = False '盘点核对不录入商品备注
                Panbzbh.Visible = False
                Me.Text = "录入核对商品:"
                lbslname.Text = "核对数量:"
                Line折扣录入方式ToolStripMenuItem.Visible = False
                折扣录入方式ToolStripMenuItem.Visible = False
                Line单价取值ToolStripMenuItem.Visible = False
                折扣取值ToolStripMenuItem.Visible = False
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数ToolStripMenuItem.Visible = False
                Line商品备注ToolStripMenuItem.Visible = True
                商品备注ToolStripMenuItem.Visible = True
                ChkDefault_zk.Visible = False
                ' ChkDefault_bz moves into the place of the hidden discount checkbox so no empty
                ' slot is left in the row.
                ChkDefault_bz.Location = ChkDefault_zk.Location
                商品备注不录入ToolStripMenuItem.Checked = True
                Panbzbh.Visible = False
                Line包号ToolStripMenuItem.Visible = False
                包号ToolStripMenuItem.Visible = False
                新增一行ToolStripMenuItem.Visible = False
                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = False
                录入相同商品的处理方式ToolStripMenuItem.Visible = False

                导入ToolStripMenuItem.Visible = False
                添加新商品档案ToolStripMenuItem.Visible = False
                查看商品ToolStripMenuItem.Visible = False

                商品录入时的筛选设置ToolStripMenuItem.Visible = False
                商品备注ToolStripMenuItem.Visible = False
            ' Stock-movement and reservation types share one layout, and the nested Select only
            ' changes the window caption and the quantity label for each type.
            Case YwDj_Type.Pd_zsd, YwDj_Type.Zc_zsd, YwDj_Type.Bs_zsd, YwDj_Type.By_zsd, YwDj_Type.Db_zsd, YwDj_Type.Sjyd
                PanZk.Visible = False
                Panspbz.Visible = False
                Panbzbh.Visible = False
                Select Case DjType
                    Case YwDj_Type.Sjyd
                        Me.Text = "录入预订书籍:"
                        lbslname.Text = "预订数量:"
                    Case YwDj_Type.Pd_zsd
                        Me.Text = "录入盘点商品"
                        lbslname.Text = "盘点数量:"
                    Case YwDj_Type.Zc_zsd
                        Me.Text = "录入转仓商品"
                        lbslname.Text = "转仓数量:"
                    Case YwDj_Type.Bs_zsd
                        Me.Text = "录入报损商品"
                        lbslname.Text = "报损数量:"
                    Case YwDj_Type.By_zsd
                        Me.Text = "录入报溢商品"
                        lbslname.Text = "报溢数量:"
                    Case YwDj_Type.Db_zsd
                        Me.Text = "录入调拨商品"
                        lbslname.Text = "调拨数量:"
                End Select
                Line折扣录入方式ToolStripMenuItem.Visible = False
                折扣录入方式ToolStripMenuItem.Visible = False
                Line单价取值ToolStripMenuItem.Visible = False
                折扣取值ToolStripMenuItem.Visible = False
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数ToolStripMenuItem.Visible = False
                Line商品备注ToolStripMenuItem.Visible = True
                商品备注ToolStripMenuItem.Visible = True
                ChkDefault_zk.Visible = False
                ChkDefault_bz.Location = ChkDefault_zk.Location
                商品备注不录入ToolStripMenuItem.Checked = True
                Panbzbh.Visible = False
                Line包号ToolStripMenuItem.Visible = False
                包号ToolStripMenuItem.Visible = False

                ' Only stocktake (Pd_zsd) hides "add new row"; the other types in this group keep
                ' that item as it already was.
                If DjType = YwDj_Type.Pd_zsd Then
                    新增一行ToolStripMenuItem.Visible = False
                End If
                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = False
            ' Wholesale entry. Th_Flag chooses between the return caption and the sale caption for
            ' the quantity, and the wholesale settings decide the package-number panel, the remark
            ' panel and the over-return prompt.
            Case YwDj_Type.Pf_zsd, YwDj_Type.Pf_cjtzd
                '录入批销商品
                Me.Text = "录入批销商品"
                If Th_Flag = True Then
                    lbslname.Text = "退货数量:"
                Else
                    lbslname.Text = "批销数量:"
                End If
                ' A value of 1 shows the package-number panel and checks "required"; any other
                ' value hides the panel and checks "not entered".
                If Loc_int_input_bzbh_pfd = 1 Then
                    Panbzbh.Visible = True
                    包号要求录入ToolStripMenuItem.Checked = True
                    包号不录入ToolStripMenuItem.Checked = False
                Else
                    Panbzbh.Visible = False
                    包号要求录入ToolStripMenuItem.Checked = False
                    包号不录入ToolStripMenuItem.Checked = True
                End If
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                If Loc_int_input_SlUpThSL_Prompt_pfd = 1 Then
                    退货数量超过可退数提醒ToolStripMenuItem.Checked = True
                    退货数量超过可退数不提醒ToolStripMenuItem.Checked = False
                Else
                    退货数量超过可退数提醒ToolStripMenuItem.Checked = False
                    退货数量超过可退数不提醒ToolStripMenuItem.Checked = True
                End If

                If Loc_int_input_bz_pfd = 1 Then
                    Panspbz.Visible = True '录入商品备注
                    商品备注要求录入ToolStripMenuItem.Checked = True
                    商品备注不录入ToolStripMenuItem.Checked = False
                Else
                    Panspbz.Visible = False
                    商品备注要求录入ToolStripMenuItem.Checked = False
                    商品备注不录入ToolStripMenuItem.Checked = True
                End If
                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = False
                ' Only the exact text "折扣" selects discount entry; anything else, including an
                ' empty setting, falls through to unit-price entry.
                If Loc_str_input_zk_input_Mode_pfd = "折扣" Then
                    lbzkname.Text = "折扣:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = True
                    折扣录入方式单价方式ToolStripMenuItem.Checked = False
                Else
                    lbzkname.Text = "单价:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = False
                    折扣录入方式单价方式ToolStripMenuItem.Checked = True
                End If
            ' Retail sale layout: the remark, package-number and return options are hidden, and
            ' the discount source is set to retail.
            Case LSHD.KBXS, LSHD.GDZHXS
                '录入零售商品
                Me.Text = "录入商品"
                lbslname.Text = "数量:"
                If Loc_str_input_zk_input_Mode_LSHD = "折扣" Then
                    lbzkname.Text = "折扣:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = True
                    折扣录入方式单价方式ToolStripMenuItem.Checked = False
                Else
                    lbzkname.Text = "单价:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = False
                    折扣录入方式单价方式ToolStripMenuItem.Checked = True

                End If
                Panbzbh.Visible = IIf(Loc_int_input_bzbh_pfd = 1, True, False)
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数提醒ToolStripMenuItem.Visible = False
                退货数量超过可退数不提醒ToolStripMenuItem.Checked = False
                Panbzbh.Visible = False
                Line包号ToolStripMenuItem.Visible = False
                包号ToolStripMenuItem.Visible = False

                Panspbz.Visible = False
                Line商品备注ToolStripMenuItem.Visible = False
                商品备注ToolStripMenuItem.Visible = False
                新增一行ToolStripMenuItem.Visible = False
                ' 零售折扣 is checked only after MenuZk_Cancel_Select has run, so this branch's choice
                ' is applied last.
                MenuZk_Cancel_Select()
                零售折扣ToolStripMenuItem.Checked = True

                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = False

            ' Single-item discount promotion: the quantity field is hidden and the product panel
            ' is narrowed to the space it still needs.
            Case LSHD.DPZK
                Me.Text = "录入打折商品"
                lbslname.Text = "数量:"
                PanZk.Visible = True
                If Loc_str_input_zk_input_Mode_LSHD = "折扣" Then
                    lbzkname.Text = "折扣:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = True
                    折扣录入方式单价方式ToolStripMenuItem.Checked = False
                Else
                    lbzkname.Text = "单价:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = False
                    折扣录入方式单价方式ToolStripMenuItem.Checked = True
                End If

                lbslname.Visible = False
                Txtsl.Visible = False
                ' The width ends 30 px past the right edge of the select button; for example, with
                ' Left 200 and Width 40 the panel becomes 270 wide.
                Pansp.Width = BtnSelect_spbh.Left + BtnSelect_spbh.Width + 30
                折扣取值ToolStripMenuItem.Visible = True
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数提醒ToolStripMenuItem.Visible = False
                退货数量超过可退数不提醒ToolStripMenuItem.Checked = False
                Panbzbh.Visible = False
                Line包号ToolStripMenuItem.Visible = False
                包号ToolStripMenuItem.Visible = False

                Panspbz.Visible = False
                Line商品备注ToolStripMenuItem.Visible = False
                商品备注ToolStripMenuItem.Visible = False
                新增一行ToolStripMenuItem.Visible = False
                MenuZk_Cancel_Select()
                零售折扣ToolStripMenuItem.Checked = True
                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = False
            ' This type reuses the quantity field as a purchase limit ("最多购买"). It sets the field
            ' visible explicitly, because an earlier call for DPZK or RXSPZH on the same control
            ' would have hidden it.
            Case YwDj_Type.PT
                Me.Text = "录入打折商品"
                lbslname.Text = "最多购买"
                PanZk.Visible = True
                If Loc_str_input_zk_input_Mode_LSHD = "折扣" Then
                    lbzkname.Text = "折扣:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = True
                    折扣录入方式单价方式ToolStripMenuItem.Checked = False
                Else
                    lbzkname.Text = "单价:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = False
                    折扣录入方式单价方式ToolStripMenuItem.Checked = True

                End If
                lbslname.Visible = True
                Txtsl.Visible = True
                折扣取值ToolStripMenuItem.Visible = True
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数提醒ToolStripMenuItem.Visible = False
                退货数量超过可退数不提醒ToolStripMenuItem.Checked = False
                Panbzbh.Visible = False
                Line包号ToolStripMenuItem.Visible = False
                包号ToolStripMenuItem.Visible = False

                Panspbz.Visible = False
                Line商品备注ToolStripMenuItem.Visible = False
                商品备注ToolStripMenuItem.Visible = False
                新增一行ToolStripMenuItem.Visible = False
                MenuZk_Cancel_Select()
                零售折扣ToolStripMenuItem.Checked = True
                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = False
            ' Like DPZK, this hides the quantity field and narrows the panel, but it does not set
            ' PanZk's visibility, so the discount panel keeps whatever state it already had.
            Case LSHD.RXSPZH
                Me.Text = "录入打折商品"
                lbslname.Text = "数量:"
                lbslname.Visible = False
                Txtsl.Visible = False
                Pansp.Width = BtnSelect_spbh.Left + BtnSelect_spbh.Width + 30
                Line退货数量超过可退数ToolStripMenuItem.Visible = False
                If Loc_str_input_zk_input_Mode_LSHD = "折扣" Then
                    lbzkname.Text = "折扣:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = True
                    折扣录入方式单价方式ToolStripMenuItem.Checked = False
                Else
                    lbzkname.Text = "单价:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = False
                    折扣录入方式单价方式ToolStripMenuItem.Checked = True

                End If
                退货数量超过可退数ToolStripMenuItem.Visible = False
                退货数量超过可退数提醒ToolStripMenuItem.Visible = False
                退货数量超过可退数不提醒ToolStripMenuItem.Checked = False
                Panbzbh.Visible = False
                Line包号ToolStripMenuItem.Visible = False
                包号ToolStripMenuItem.Visible = False

                Panspbz.Visible = False
                商品备注要求录入ToolStripMenuItem.Checked = False
                商品备注不录入ToolStripMenuItem.Checked = True
                新增一行ToolStripMenuItem.Visible = False
                MenuZk_Cancel_Select()
                零售折扣ToolStripMenuItem.Checked = True
                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = False
            ' Purchase entry: the saved discount-source name picks which discount menu item is
            ' checked, and the purchase settings decide the entry mode and the remark panel.
            Case YwDj_Type.Jh_zsd, YwDj_Type.jh_cjtzd
                '录入进货商品
                Me.Text = "录入进货商品"
                If Th_Flag = True Then
                    lbslname.Text = "退货数量:"
                Else
                    lbslname.Text = "进货数量:"
                End If
                按客户信息中设定的定价方式ToolStripMenuItem.Visible = False
                Dim _zkname As String = ""
                ' _zkname stays "" when nothing is saved, and "" goes to Case Else, so purchase
                ' discount is the default.
                If Loc_str_input_ZK_jhd <> "" Then
                    _zkname = Loc_str_input_ZK_jhd
                End If
                MenuZk_Cancel_Select()
                ' Each name must match a case exactly; for example, "批发折扣2" checks 批发折扣2, while a
                ' misspelled or unknown name checks 进货折扣.
                Select Case _zkname
                    Case "会员折扣"
                        会员折扣ToolStripMenuItem.Checked = True
                    Case "零售折扣"
                        零售折扣ToolStripMenuItem.Checked = True
                    Case "批发折扣1"
                        批发折扣1ToolStripMenuItem.Checked = True
                    Case "批发折扣2"
                        批发折扣2ToolStripMenuItem.Checked = True
                    Case "批发折扣3"
                        批发折扣3ToolStripMenuItem.Checked = True
                    Case "批发折扣4"
                        批发折扣4ToolStripMenuItem.Checked = True
                    Case Else
                        进货折扣ToolStripMenuItem.Checked = True
                End Select

                If Loc_str_input_zk_input_Mode_jhd = "折扣" Then
                    lbzkname.Text = "折扣:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = True
                    折扣录入方式单价方式ToolStripMenuItem.Checked = False
                Else
                    lbzkname.Text = "单价:"
                    折扣录入方式折扣方式ToolStripMenuItem1.Checked = False
                    折扣录入方式单价方式ToolStripMenuItem.Checked = True
                End If

                ' This branch reads the wholesale (_pfd) over-return setting, so the one setting
                ' drives the prompt for both wholesale and purchase documents.
                If Loc_int_input_SlUpThSL_Prompt_pfd = 1 Then
                    退货数量超过可退数提醒ToolStripMenuItem.Checked = True
                    退货数量超过可退数不提醒ToolStripMenuItem.Checked = False
                Else
                    退货数量超过可退数提醒ToolStripMenuItem.Checked = False
                    退货数量超过可退数不提醒ToolStripMenuItem.Checked = True
                End If

                ' A value of 1 shows the remark panel and checks "required"; any other value hides
                ' the panel and checks "not entered".
                If Loc_int_input_bz_jhd = 1 Then
                    Panspbz.Visible = True '录入商品备注
                    商品备注要求录入ToolStripMenuItem.Checked = True
                    商品备注不录入ToolStripMenuItem.Checked = False
                Else
                    Panspbz.Visible = False
                    商品备注要求录入ToolStripMenuItem.Checked = False
                    商品备注不录入ToolStripMenuItem.Checked = True
                End If
                Panbzbh.Visible = False
                Line包号ToolStripMenuItem.Visible = False
                包号ToolStripMenuItem.Visible = False

                优先使用记忆的上次进货折扣ToolStripMenuItem.Visible = True
                优先使用记忆的上次进货折扣ToolStripMenuItem.Checked = IIf(Loc_int_input_ZK_jhd_YXJY = 1, True, False)


        End Select
        ' This runs after every visibility change in the branches above, so the height is worked
        ' out from the final set of visible panels.
        Set_Windows_Heigh()
        ' When the flag is 0, wholesale discounts 3 and 4 are hidden for every document type. A
        ' check placed by the purchase branch remains, because hiding an item does not clear its
        ' Checked state.
        If LOA_int_pfzk23_use_flag = 0 Then
            批发折扣3ToolStripMenuItem.Visible = False
            批发折扣4ToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' On load, the return record and the code box are reset and the height is set before focus
    ''' goes to the code box. The height is set again here in case Set_Windows_state ran before the
    ''' control was shown.
    ''' </summary>
    Private Sub my_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Clear_val()
        Set_Windows_Heigh()
        txtbhtm.Focus()
    End Sub

    ''' <summary>
    ''' Stores the grid name for later use; nothing in this method reads it.
    ''' </summary>
    Public Sub Set_DGV_name(_Dgv_Name As String)
        Me.Dgv_Name = _Dgv_Name
    End Sub

    ''' <summary>
    ''' Stores the warehouse name for later use; nothing in this method reads it.
    ''' </summary>
    Public Sub Set_CKname(_CkName As String)
        Me.CkName = _CkName
    End Sub

    ''' <summary>
    ''' Resets the returned input to exactly one element, index 0, holding Bkid 0, sl 0 and empty
    ''' Sou_Text, and empties the code box.
    ''' </summary>
    Private Sub Clear_val()
        ReDim Ret_Input_Val(0)
        Ret_Input_Val(0).Bkid = 0
        Ret_Input_Val(0).sl = 0
        Ret_Input_Val(0).Sou_Text = ""

        txtbhtm.Text = ""
        Hide_LBthsl()


    End Sub

    ''' <summary>
    ''' Prepares the control for the next item. Each ChkDefault box that is checked keeps its
    ''' field's previous value; an unchecked box resets that field.
    ''' </summary>
    Public Sub ReInput_Clear_Val()
        Clear_val()

        If ChkDefault_sl.Checked = False Then
            ' The quantity goes back to "1" unless the user chose to keep the last quantity.
            Txtsl.Text = "1"
        End If
        If ChkDefault_zk.Checked = False Then
            ' The discount goes back to 1 in OC_format_ZK_Xsd format; for example, with a "0.00"
            ' format the text becomes "1.00".
            txtzk.Text = (1).ToString(OC_format_ZK_Xsd)
        End If
        If ChkDefault_bz.Checked = False Then
            txtbz.Text = ""
        End If
        ' The package number is always cleared, because it has no keep-default checkbox.
        txtbzbh.Text = ""
        txtbhtm.Focus()

    End Sub

    ''' <summary>
    ''' One handler serves all five entry boxes. sender is late-bound, so any box that gains focus
    ''' turns AliceBlue.
    ''' </summary>
    Private Sub TxtSpbh_GotFocus(sender As Object, e As EventArgs) Handles txtbz.GotFocus, txtzk.GotFocus, Txtsl.GotFocus, txtbhtm.GotFocus, txtbzbh.GotFocus
        sender.BackColor = Color.AliceBlue
        Try
            ' The flag is a one-shot redirect: the next focus event on any of these boxes sends
            ' focus to the code box. The flag is cleared before Focus is called because that call
            ' raises GotFocus again, and without clearing it the handler would re-enter in a loop.
            If bhtm_get_focus_flag = True Then
                bhtm_get_focus_flag = False
                txtbhtm.Focus()
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
