' Runs the settlement dialog of a retail sale: up to five visible payment rows are gathered into
' the Qtjs array, their total is compared with the amount due, and any change is sent either to
' cash or back onto the member's card. Any edit to an amount box reaches Comput_ZLJE, which
' rebuilds Qtjs through Get_JS(False) and refreshes the change labels. The on-screen keypad writes
' into Cur_TextBox, the amount box that last got focus. For a return, Set_TH_Soudjbh must be
' called before the form is shown, so that SouDj_Th can prefill rows from the source document.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports System.IO.Ports
Imports WindowsApplication1.MyYgxx.Mdl_相关函数_员工
Imports WindowsApplication1.OffLineSale
Partial Public Class frmqt_jywc
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds Qtjs from the visible payment rows and returns the highest index filled, or -1 when
    ''' nothing qualifies. A row is skipped when its method label is blank or its amount is
    ''' non-numeric or zero. Example: rows 1 to 3 hold 50, 0 and 20, so Qtjs gets two entries (50
    ''' and 20) and the result is 1.
    ''' </summary>
    Private Function Get_JS(Save_Flag As Boolean) As Integer
        Get_JS = -1
        ' Resets the array so entries from an earlier call cannot survive. It leaves one empty
        ' slot, so callers must loop to the returned index rather than rely on the array size.
        ReDim Qtjs(0)
        ' Only when saving, and only with a single row on screen: a blank amount is filled with
        ' the total due if LOC_Int_Qtls_Empty_jywc is 1. Setting the text fires TextChanged, which
        ' recomputes the change.
        If Save_Flag Then
            If Me.Pan_jsfs_1.Visible = True And Me.Pan_jsfs_2.Visible = False And Me.Pan_jsfs_3.Visible = False And Me.Pan_jsfs_4.Visible = False And Me.Pan_jsfs_5.Visible = False Then
                If Me.txtje1.Text = "" And LOC_Int_Qtls_Empty_jywc = 1 Then
                    Me.txtje1.Text = Me.lbhjje.Text
                End If
            End If

        End If

        If Me.Pan_jsfs_1.Visible = True Then
            If Me.Lbjsfs1.Text <> "" And IsNumeric(Me.txtje1.Text) = True Then
                If CDec(Me.txtje1.Text) <> 0 Then
                    Get_JS = Get_JS + 1
                    ReDim Preserve Qtjs(Get_JS)
                    Qtjs(Get_JS).name = Me.Lbjsfs1.Text
                    Qtjs(Get_JS).je = CDec(Me.txtje1.Text)
                    ' Card-like methods carry the card number from the row's label into hykh. All
                    ' other methods store an empty string.
                    If Me.Lbjsfs1.Text = "会员卡" Or Me.Lbjsfs1.Text = "代金券" Or Me.Lbjsfs1.Text = "微信代金券" Or Me.Lbjsfs1.Text = "会员积分" Or Me.Lbjsfs1.Text = "IC卡" Then
                        Qtjs(Get_JS).hykh = Me.lbhykh1.Text
                    Else
                        Qtjs(Get_JS).hykh = ""
                    End If
                End If
            End If
        End If
        ' Rows 2 to 5 repeat the same checks. Each accepted row is appended at the next index, so
        ' Qtjs keeps the on-screen order with skipped rows closed up.
        If Me.Pan_jsfs_2.Visible = True Then
            If Me.Lbjsfs2.Text <> "" And IsNumeric(Me.txtje2.Text) = True Then
                If CDec(Me.txtje2.Text) <> 0 Then
                    Get_JS = Get_JS + 1
                    ReDim Preserve Qtjs(Get_JS)
                    Qtjs(Get_JS).name = Me.Lbjsfs2.Text
                    Qtjs(Get_JS).je = CDec(Me.txtje2.Text)
                    If Me.Lbjsfs2.Text = "会员卡" Or Me.Lbjsfs2.Text = "代金券" Or Me.Lbjsfs2.Text = "微信代金券" Or Me.Lbjsfs2.Text = "会员积分" Or Me.Lbjsfs2.Text = "IC卡" Then
                        Qtjs(Get_JS).hykh = Me.lbhykh2.Text
                    Else
                        Qtjs(Get_JS).hykh = ""
                    End If
                End If
            End If
        End If
        If Me.Pan_jsfs_3.Visible = True Then
            If Me.Lbjsfs3.Text <> "" And IsNumeric(Me.txtje3.Text) = True Then
                If CDec(Me.txtje3.Text) <> 0 Then
                    Get_JS = Get_JS + 1
                    ReDim Preserve Qtjs(Get_JS)
                    Qtjs(Get_JS).name = Me.Lbjsfs3.Text
                    Qtjs(Get_JS).je = CDec(Me.txtje3.Text)
                    If Me.Lbjsfs3.Text = "会员卡" Or Me.Lbjsfs3.Text = "代金券" Or Me.Lbjsfs3.Text = "微信代金券" Or Me.Lbjsfs3.Text = "会员积分" Or Me.Lbjsfs3.Text = "IC卡" Then
                        Qtjs(Get_JS).hykh = Me.lbhykh3.Text
                    Else
                        Qtjs(Get_JS).hykh = ""
                    End If
                End If
            End If
        End If

        If Me.Pan_jsfs_4.Visible = True Then
            If Me.Lbjsfs4.Text <> "" And IsNumeric(Me.txtje4.Text) = True Then
                If CDec(Me.txtje4.Text) <> 0 Then
                    Get_JS = Get_JS + 1
                    ReDim Preserve Qtjs(Get_JS)
                    Qtjs(Get_JS).name = Me.Lbjsfs4.Text
                    Qtjs(Get_JS).je = CDec(Me.txtje4.Text)
                    If Me.Lbjsfs4.Text = "会员卡" Or Me.Lbjsfs4.Text = "代金券" Or Me.Lbjsfs4.Text = "微信代金券" Or Me.Lbjsfs4.Text = "会员积分" Or Me.Lbjsfs4.Text = "IC卡" Then
                        Qtjs(Get_JS).hykh = Me.lbhykh4.Text
                    Else
                        Qtjs(Get_JS).hykh = ""
                    End If
                End If
            End If
        End If

        If Me.Pan_jsfs_5.Visible = True Then
            If Me.Lbjsfs5.Text <> "" And IsNumeric(Me.txtje5.Text) = True Then
                If CDec(Me.txtje5.Text) <> 0 Then
                    Get_JS = Get_JS + 1
                    ReDim Preserve Qtjs(Get_JS)
                    Qtjs(Get_JS).name = Me.Lbjsfs5.Text
                    Qtjs(Get_JS).je = CDec(Me.txtje5.Text)
                    If Me.Lbjsfs5.Text = "会员卡" Or Me.Lbjsfs5.Text = "代金券" Or Me.Lbjsfs5.Text = "微信代金券" Or Me.Lbjsfs5.Text = "会员积分" Or Me.Lbjsfs5.Text = "IC卡" Then
                        Qtjs(Get_JS).hykh = Me.lbhykh5.Text
                    Else
                        Qtjs(Get_JS).hykh = ""
                    End If
                End If
            End If
        End If


        ' With nothing entered and nothing due, one zero cash entry is recorded so the sale still
        ' has a payment line.
        If Get_JS = -1 And CDec(Me.lbhjje.Text) = 0 Then
            Get_JS = Get_JS + 1
            ReDim Preserve Qtjs(Get_JS)
            Qtjs(Get_JS).name = "现金"
            Qtjs(Get_JS).je = CDec(Me.lbhjje.Text)
            Qtjs(Get_JS).hykh = ""
        End If

        ' While change is being credited to the member card, that amount is taken off the first
        ' cash entry large enough to cover it. Example: cash 100 with 3.50 going to the card is
        ' saved as 96.50. If no cash entry is large enough, nothing is reduced.
        If Me.Pan_zlje_HYK.Visible = True Then '''''''''还存在找零时扣减方式科目要扣减一下金额
            For i As Integer = 0 To Qtjs.GetUpperBound(0)
                If Qtjs(i).name = "现金" And Qtjs(i).je >= OC_DbFiledVal_Ret_DecimalVal(Lbzlje_HYK.Text) Then
                    Qtjs(i).je = Qtjs(i).je - OC_DbFiledVal_Ret_DecimalVal(Lbzlje_HYK.Text)
                    Exit For
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Change equals the total of all Qtjs amounts (Khgf) minus the amount due. Example: 100 + 20
    ''' paid against 115.50 due gives 4.50; a negative result means underpayment and is shown as is.
    ''' </summary>
    Private Sub Comput_ZLJE()
        Me.Lbzlje_Xj.Text = 0.ToString(LOA_Str_dj_xsd)
        Me.Lbzlje_HYK.Text = 0.ToString(LOA_Str_dj_xsd)
        ' Lbzlje_HYK was zeroed just above, so the card-change deduction inside Get_JS subtracts 0
        ' here and Khgf is the raw amount paid. False keeps the blank-amount autofill from running
        ' while the user is typing.
        Dim Js = Get_JS(False)
        ''''''''''下面用于计算扣扣减的扣费--------
        Khgf = 0
        For i As Integer = 0 To Js
            Khgf = Khgf + Qtjs(i).je
        Next
        ' A blank total is treated as zero so the subtraction below has a number to work with.
        If Me.lbhjje.Text = "" Then Me.lbhjje.Text = 0.ToString(LOA_Str_dj_xsd)
        Dim tmp_Hy_zlje As Decimal
        tmp_Hy_zlje = Khgf - CDec(Me.lbhjje.Text)
        Me.Lbzlje_HJ.Text = tmp_Hy_zlje.ToString(LOA_Str_dj_xsd)


        '---------下面的条件为True时只有会员卡会自动扣费用,主要用于储值卡部分消费的情况！！！
        If tmp_Hy_zlje > 0 And LOC_Int_Qtls_ZL_HySale_ToHYK = 1 _
                           And tmp_Hy_zlje <= LOC_Sng_Qtls_ZL_HySale_ZLJe _
                           And Cur_OffLine_State_Flag = False _
                           And QtHykh <> "" Then ''''且不会员系统与卡为离线销售状态中的时候

            ' Change goes onto the member card only when every condition above holds: it is
            ' positive, the option flag is 1, it is no more than LOC_Sng_Qtls_ZL_HySale_ZLJe, the
            ' system is online, and a member number is present. Example: with a limit of 10,
            ' change of 4.50 goes to the card and 12 goes to cash. The card's current balance is
            ' read for display.
            Me.Lbzlje_Xj.Text = 0.ToString(LOA_Str_dj_xsd)
            Me.Lbzlje_HYK.Text = tmp_Hy_zlje.ToString(LOA_Str_dj_xsd)
            Me.lbhykh_ZL.Text = QtHykh
            Me.lbknye_ZL.Text = HY.HY_Read_knye(QtHykh).ToString(LOA_Str_dj_xsd)
            Me.Pan_zlje_HYK.Visible = True
        Else
            ' Otherwise all change is cash, and the member-change panel is cleared and hidden.
            Me.Lbzlje_Xj.Text = tmp_Hy_zlje.ToString(LOA_Str_dj_xsd)
            Me.Lbzlje_HYK.Text = 0.ToString(LOA_Str_dj_xsd)
            Me.lbhykh_ZL.Text = ""
            Me.lbknye_ZL.Text = 0.ToString(LOA_Str_dj_xsd)
            Me.Pan_zlje_HYK.Visible = False
        End If
        ' The member panel may have changed visibility, so the window height is recalculated.
        ReComput_Window_Heigh()
    End Sub
    Private Sub txtje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtje3.GotFocus, txtje1.GotFocus, txtje5.GotFocus, txtje4.GotFocus, txtje2.GotFocus
        ' Selecting all means the first keystroke or keypad digit replaces the old amount.
        CType(sender, TextBox).SelectAll()  '''全选定数据
    End Sub

    Private Sub txtje1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtje3.TextChanged, txtje1.TextChanged, txtje5.TextChanged, txtje4.TextChanged, txtje2.TextChanged
        ' Programmatic changes count as edits too, such as the prefill in SouDj_Th and the
        ' autofill in Get_JS(True), so change is recomputed after them as well.
        Comput_ZLJE() '''自动计算找零的金额
    End Sub

    ''' <summary>
    ''' Enter confirms the sale when the next row's panel is hidden, meaning the box belongs to the
    ''' last visible row. Example: with rows 1 and 2 visible, Enter in txtje2 calls btnok_Click.
    ''' </summary>
    Private Sub txtje1_Keydown(sender As Object, e As KeyEventArgs) Handles txtje3.KeyDown, txtje1.KeyDown, txtje5.KeyDown, txtje4.KeyDown, txtje2.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Select Case CType(sender, TextBox).Name
                Case Me.txtje1.Name
                    If Me.Pan_jsfs_2.Visible = False Then
                        btnok_Click(Me.btnok, Nothing)
                        Exit Sub
                    End If
                Case Me.txtje2.Name
                    If Me.Pan_jsfs_3.Visible = False Then
                        btnok_Click(Me.btnok, Nothing)
                        Exit Sub
                    End If
                Case Me.txtje3.Name
                    If Me.Pan_jsfs_4.Visible = False Then
                        btnok_Click(Me.btnok, Nothing)
                        Exit Sub
                    End If
                Case Me.txtje4.Name
                    If Me.Pan_jsfs_5.Visible = False Then
                        btnok_Click(Me.btnok, Nothing)
                        Exit Sub
                    End If
                Case Me.txtje5.Name
                    btnok_Click(Me.btnok, Nothing)
                    Exit Sub
            End Select
        End If
        ' All other keys, and Enter on a row that is not the last, go to the shared key handler.
        Proc_Cmb_Key(Me, sender, e)
    End Sub

    ''' <summary>
    ''' Without the cancel-settlement permission, the frmenter dialog must return OK before the
    ''' dialog can close with Cancel.
    ''' </summary>
    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
        If OC_Check_Ygqx("零售_取消结算", False, "") = False Then
            Using pass As New frmenter("零售_取消结算")
                pass.Text = "权限验证-零售_取消结算"
                If pass.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End Using
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' A credit sale is allowed only for a member whose remaining credit covers the total, and only
    ''' after the user confirms. Example: 300 due against 250 available is refused. DialogResult.No
    ''' tells the caller this was a credit settlement.
    ''' </summary>
    Private Sub Jsfs_QK()
        If QtHykh = "" Then
            MessageBox.Show("只有会员消费才可以进行欠款！")
            Exit Sub
        Else
            Dim HY As New Class_hy, Cur_lsed As Decimal  ''''本次消费结算后的额度（实际发生时的额度）
            Cur_lsed = HY.HY_Read_Sykyed(QtHykh)
            If CDec(Me.lbhjje.Text) > Cur_lsed Then
                MessageBox.Show("会员卡内总的剩余可用额度不够，不成完成交易！")
            Else
                If MessageBox.Show("您确认当前是做欠款结算吗？", "欠款交易", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                Me.DialogResult = System.Windows.Forms.DialogResult.No
                Me.btnqkxf.Visible = False
                Me.BtnJsfs_QK.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is a second focus handler on the same boxes; it records which box the keypad should
    ''' write into.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtje3.GotFocus, txtje1.GotFocus, txtje5.GotFocus, txtje4.GotFocus, txtje2.GotFocus
        '''由数字键盘控制各个框框
        Cur_TextBox = CType(sender, TextBox)
    End Sub

    ''"生成数字按钮的事件
    Private Sub BtnNum7_Click(sender As Object, e As System.EventArgs) Handles BtnNumDel.Click, BtnNumDot.Click, BtnNum00.Click, BtnNum0.Click, BtnNum3.Click, BtnNum2.Click, BtnNum1.Click, BtnNum6.Click, BtnNum5.Click, BtnNum4.Click, BtnNumCls.Click, BtnNum9.Click, BtnNum8.Click, BtnNum7.Click
        ' The keypad does nothing until some amount box has had focus.
        If Cur_TextBox Is Nothing Then Exit Sub
        Dim ZFx As New Button
        ZFx = sender
        Dim k As String = ZFx.Text
        ' Clear and Delete are recognised either by their fixed captions or by the actual button
        ' text. Delete drops the last character and leaves the box empty when one character or
        ' none remains.
        If k = "清空" Or k = Me.BtnNumCls.Text Then
            Cur_TextBox.Text = ""
        ElseIf k = "删除" Or k = Me.BtnNumDel.Text Then
            If Cur_TextBox.Text.Length > 1 Then
                Cur_TextBox.Text = Cur_TextBox.Text.Substring(0, Cur_TextBox.Text.Length - 1)
            Else
                Cur_TextBox.Text = ""
            End If
        Else
            ' Inserts the caption at the caret and replaces any selection. Because focus selects
            ' all, the first digit replaces the whole amount.
            Cur_TextBox.SelectedText = ZFx.Text
        End If
    End Sub

    Private Sub BtnJsfs_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJsfs_Add.Click
        Jsfs_Add("")
    End Sub

    Private Sub BtnJsfs_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJsfs_Del.Click
        Jsfs_Dec()
    End Sub


    Private Sub BtnZLMode_Switch_Click(sender As Object, e As EventArgs) Handles BtnZLMode_Switch.Click
        ZLMode_Switch()
    End Sub

    ''' <summary>
    ''' Return rows are prefilled first. Outside touch-screen retail mode, the keypad is hidden and
    ''' the form narrowed before it is centred.
    ''' </summary>
    Private Sub frmqt_jywc_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call SouDj_Th()

        If Not Check_Is_TouchScreen_LS_Windows() Then ''’’如果不是零售模式时，隐藏键盘
            PanKey.Visible = False
            ' The new width fits the OK, cancel and WeChat-pay buttons plus the button panel's
            ' left offset and an 80-pixel margin.
            Me.Width = btnok.Width + btncancel.Width + 80 + Pan_Btn.Left + Me.btnwxpay.Width
        End If
        Call Windows_Center(Me)
        Set_Window_Black_White(Me)
    End Sub


    ''' <summary>
    ''' Runs only for a return. Get_Lsdj_Hyk_Jsje fills three parallel arrays (method, amount, card
    ''' number) and stops the prefill when it returns False. Only the first three entries map to
    ''' rows 1 to 3; any later ones are ignored.
    ''' </summary>
    Private Sub SouDj_Th()
        If _Sou_Djbh <> "" Then  '''如果当前是退货
            Dim jsfslist() As String = Nothing, jsjelist() As Decimal = Nothing, hykhlsit() As String = Nothing
            If Get_Lsdj_Hyk_Jsje(_Sou_Djbh, jsfslist, jsjelist, hykhlsit) = False Then Exit Sub
            For i As Integer = 0 To jsfslist.GetUpperBound(0)
                Select Case i
                    Case 0
                        Me.Pan_jsfs_1.Visible = True
                        Me.Lbjsfs1.Text = jsfslist(i)
                        Me.txtje1.Text = jsjelist(i).ToString("0.00")
                        If hykhlsit(i) <> "" Then '''有会员卡，则处理显示会员卡
                            Me.lbhykh1.Text = hykhlsit(i)
                            ' Only member cards and vouchers get a balance lookup. Other card-like
                            ' methods show the card number but leave the balance label unchanged.
                            Select Case jsfslist(i)
                                Case "会员卡"
                                    Me.lbknye1.Text = HY.HY_Read_knye(hykhlsit(i)).ToString("0.00")
                                Case "代金券"
                                    Me.lbknye1.Text = CLdjj.Get_Jhm_Je(hykhlsit(i)).ToString("0.00")
                            End Select
                            Me.panhy1.Visible = True
                        End If
                    Case 1
                        Me.Pan_jsfs_2.Visible = True
                        Me.Lbjsfs2.Text = jsfslist(i)
                        Me.txtje2.Text = jsjelist(i).ToString("0.00")
                        If hykhlsit(i) <> "" Then '''有会员卡，则处理显示会员卡
                            Me.lbhykh2.Text = hykhlsit(i)
                            Select Case jsfslist(i)
                                Case "会员卡"
                                    Me.lbknye2.Text = HY.HY_Read_knye(hykhlsit(i)).ToString("0.00")
                                Case "代金券"
                                    Me.lbknye2.Text = CLdjj.Get_Jhm_Je(hykhlsit(i)).ToString("0.00")
                            End Select
                            Me.panhy2.Visible = True
                        End If
                    Case 2
                        Me.Pan_jsfs_3.Visible = True
                        Me.Lbjsfs3.Text = jsfslist(i)
                        Me.txtje3.Text = jsjelist(i).ToString("0.00")
                        If hykhlsit(i) <> "" Then '''有会员卡，则处理显示会员卡
                            Me.lbhykh3.Text = hykhlsit(i)
                            Select Case jsfslist(i)
                                Case "会员卡"
                                    Me.lbknye3.Text = HY.HY_Read_knye(hykhlsit(i)).ToString("0.00")
                                Case "代金券"
                                    Me.lbknye3.Text = CLdjj.Get_Jhm_Je(hykhlsit(i)).ToString("0.00")
                            End Select
                            Me.panhy3.Visible = True
                        End If
                End Select
            Next
        End If
    End Sub


    ''' <summary>
    ''' Must be called before the form is shown, because SouDj_Th reads _Sou_Djbh from the Shown
    ''' handler.
    ''' </summary>
    Public Sub Set_TH_Soudjbh(Soudjbh As String)  '''设置要搜索的单据编号
        _Sou_Djbh = Soudjbh
    End Sub
    Private Sub btnwxpay_Click(sender As Object, e As EventArgs) Handles btnwxpay.Click
        PAY_Wx_Zfb()
    End Sub
    ''' <summary>
    ''' Settles through JSOk using the combined WeChat/Alipay method name.
    ''' </summary>
    Private Sub PAY_Wx_Zfb()
        JSOk("微信支付宝", "")

    End Sub

    ''' <summary>
    ''' One payment line of the sale. hykh holds a card number only for card-like methods and is
    ''' empty otherwise.
    ''' </summary>
    Public Structure QtJs_struc
        Public name As String
        Public je As Decimal
        Public hykh As String
    End Structure

End Class
