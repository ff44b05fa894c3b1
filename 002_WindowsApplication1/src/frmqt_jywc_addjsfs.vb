' A dialog for adding one payment method, and its amount, to a sale. The constructor receives the
' default method, the original total, the amount still to settle, the member card number and the
' arrears flag. The caller may set TH_Flag before showing the form. Leaving the method box runs
' Select_hykh. For points, member card and vouchers it opens a picker dialog; for IC cards it
' calls IC_zf, which reads the card and then debits or refunds it. Either way it fills the card
' number, balance and amount fields. The OK button checks those fields and closes the dialog with
' OK.
Option Compare Text
Public Class frmqt_jywc_addjsfs
    Private hy As New Class_hy
    Private Djj As New Class_djj
    Private Default_Jsfs As String = ""
    ''' <summary>
    ''' Starts as the amount to settle. A partial IC debit lowers it to the sum actually taken.
    ''' </summary>
    Private Jsje As Decimal = 0      '结算的金额
    Private LSD_hjje As Decimal = 0  '原始单的合计金额
    Private Hykh As String = ""      '会员消费时：消费会员的会员卡号
    Private IC As New class_ic
    Private QKJS_flag As Boolean = False     '欠款结算时，隐藏会员与IC刷卡
    Public TH_Flag As Boolean = False        '退货时，IC卡金额退回卡内
    Public Sub New(ByVal _Default_Jsfs As String, ByVal _LSD_hjje As Decimal, ByVal _Jsje As Decimal, ByVal _Hykh As String, ByVal _QKJS_flag As Boolean)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Default_Jsfs = _Default_Jsfs
        Jsje = _Jsje
        LSD_hjje = _LSD_hjje
        ' The header shows the amount being settled (_Jsje), not the original total.
        lbhjje.Text = _Jsje.ToString(LOA_Str_qtljje_xsd_DP)
        Hykh = _Hykh
        QKJS_flag = _QKJS_flag
    End Sub

    '所有控件中都没有焦点时,回车-->下一个控件获得焦点
    Private Sub cmbjsfs_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbjsfs.KeyDown, txtje.KeyDown
        ' The same handler serves both the method box and the amount box. Enter moves focus to the
        ' next tab stop, wrapping around at the end.
        If e.KeyCode = Keys.Enter Then SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
    End Sub

    Private Sub cmbjsfs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbjsfs.Validating
        ' Cancelling keeps focus in the method box when a card or voucher was not obtained.
        If Select_hykh() = False Then e.Cancel = True
    End Sub

    Private Function Select_hykh() As Boolean
        ' Every call first resets the member panel and captions, so switching methods leaves no
        ' values from the previous one.
        lbdjj_info.Visible = False
        panhy.Visible = False
        lbhykh.Text = ""
        lbknye.Text = ""
        lbval.Text = "余额:"
        lbjsje.Text = "结算金额:"
        txtje.ReadOnly = False
        '结算方式为"会员积分"
        If cmbjsfs.Text = "会员积分" Then
            ' The ratio is points per yuan and is used as a divisor below. A zero or negative
            ' ratio stops here, and Exit Function returns False.
            If LOA_Sng_JF_cz_jebl <= 0 Then
                MessageBox.Show("您还没有在【系统设置】--【会员设置】--【会员积分设置】业务对积分与金额的换算比率进行设置！")
                cmbjsfs.Text = ""
                Exit Function
            End If
            Dim frm As New frmhyxx_GetHykh(True, "消费", True, False)
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                panhy.Visible = True
                lbhykh.Text = frm.txthykh.Text

                lbval.Text = "积分:"
                lbjsje.Text = "使用积分:"

                Dim Sng_Ky_jffl As Decimal = hy.HY_Read_jf_kyuse(lbhykh.Text) '当前卡的可用积分 
                ' Example: with a ratio of 100 and 5000 usable points, the card is worth 50.00
                ' yuan.
                Dim _JEfl As Decimal = Convert.ToSingle(Sng_Ky_jffl) / LOA_Sng_JF_cz_jebl '当前卡可用积分可以折合成多少元
                lbknye.Text = Sng_Ky_jffl.ToString("0") & " 可抵 " & _JEfl.ToString("0.00") & "元" '显示:当前卡的可用积分
                ' Only as many points as the amount needs are offered. With the example above and
                ' Jsje at 30, 50 > 30, so the box gets 30 × 100 = 3000 points. Otherwise all
                ' usable points are offered.
                If _JEfl > Jsje Then
                    txtje.Text = (Convert.ToSingle(Jsje) * LOA_Sng_JF_cz_jebl).ToString("0")
                Else
                    txtje.Text = Sng_Ky_jffl.ToString("0")
                End If
            Else
                ' A cancelled picker clears the method and restores the balance captions, which
                ' the points branch had changed.
                cmbjsfs.Text = ""
                lbval.Text = "余额:"
                lbjsje.Text = "结算金额:"
                Return False
            End If
        End If
        '结算方式为"会员卡结算"
        If cmbjsfs.Text = "会员卡" Then
            Dim Can_hyxx_xf As Boolean = True
            If QKJS_flag = True Then Can_hyxx_xf = False
            Dim frm As New frmhyxx_GetHykh(Can_hyxx_xf, "消费", True, False)
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                '检测会员卡的有效性 
                panhy.Visible = True
                lbhykh.Text = frm.txthykh.Text

                lbknye.Text = hy.HY_Read_knye(lbhykh.Text).ToString(LOA_Str_dj_xsd) '当前卡的可用余额
                txtje.Text = Jsje.ToString("0.00")

                ' This is the largest amount this member may pay by card for a sale whose total is
                ' LSD_hjje.
                Dim Cur_Can_ls_xf_je As Decimal = hy.Get_Hy_max_ZF_je(lbhykh.Text, LSD_hjje, False)
                '会员消费的时候:需要检测会员当前可以用会员卡支付的最大金额
                If MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_DecimalVal(txtje.Text) > Cur_Can_ls_xf_je Then txtje.Text = Cur_Can_ls_xf_je.ToString("0.00")
            Else
                cmbjsfs.Text = ""
                Return False
            End If
        End If
        '结算方式为"电子代金券"
        If cmbjsfs.Text = "代金券" Then
            Dim frm As New frmDjj_GetJhm(Jsje, Hykh)
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                panhy.Visible = True

                lbhykh.Text = frm.txtjhm.Text
                lbknye.Text = Djj.Get_Jhm_Je(lbhykh.Text).ToString(LOA_Str_dj_xsd)
                ' The voucher covers at most its own value. A 30.00 voucher against 50.00 to
                ' settle fills in 30.00.
                If Jsje <= CType(lbknye.Text, Decimal) Then
                    txtje.Text = Jsje.ToString("0.00")
                Else
                    txtje.Text = lbknye.Text
                End If
                lbdjj_info.Text = Djj.Get_Djj_Disp_Text(frm.txtjhm.Text)
                lbdjj_info.Visible = True
            Else
                cmbjsfs.Text = ""
                Return False
            End If
        End If
        '微信代金券结算
        If cmbjsfs.Text = "微信代金券" Then
            ' The WeChat voucher amount comes from its input dialog and cannot be edited here.
            txtje.ReadOnly = True
            Dim frm As New frmqt_jywc_input_wxdjj(Jsje)
            If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                panhy.Visible = True
                lbhykh.Text = frm.txttxm.Text
                lbknye.Text = frm.lbhjje.Text
                txtje.Text = lbknye.Text
                lbdjj_info.Visible = False
            Else
                cmbjsfs.Text = ""
                Return False
            End If
        End If

        '结算方式为"IC卡"
        If cmbjsfs.Text = "IC卡" Then
            ' The amount box stays empty and read-only until the card has actually been debited.
            txtje.ReadOnly = True
            txtje.Text = ""
            ' Cancelling the prompt returns False, so validation keeps focus in the method box.
            If MessageBox.Show("请将IC卡放在读卡器上,点击确定开始读卡扣款!" & vbCrLf & vbCrLf & "本次扣款 :【" & Jsje.ToString("0.00") & "】元", "IC卡_刷卡消费", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Return False
            If IC_zf(Jsje) = False Then
                cmbjsfs.Text = ""
                Return False
            Else
                panhy.Visible = True
                lbhykh.Text = IC.Ret_UserKh
                ' Ret_JE comes from the re-read after the debit (on a return, the refund), so undoing
                ' it shows the balance before this sale.
                lbknye.Text = (IC.Ret_JE + IIf(TH_Flag, -Jsje, Jsje)).ToString("0.00")
                ' After a partial debit, Jsje already holds the debited sum, so this shows what
                ' was actually taken.
                txtje.Text = Jsje.ToString("0.00")

                ' Setting DialogResult closes a modally shown form at once, so a successful card
                ' payment needs no OK click.
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
        Return True
    End Function
    Private Function IC_zf(ByVal Wx_Zfb_ZFJE As Decimal) As Boolean
        ' Zero or negative amounts are refused before the card reader is touched.
        If Wx_Zfb_ZFJE <= 0 Then
            MessageBox.Show("IC卡扣款金额要求大于0!")
            Return False
        End If
        Dim jg As String

        ' IC_read, IC_AddJE and IC_DecJE return an empty string on success and a message to show
        ' on failure. IC_read also loads Ret_UserKh and Ret_JE.
        jg = IC.IC_read(False)
        '1.先IC读卡操作
        '只有读取的结果=""时，才继续支付下一步，否则，则返回
        If jg <> "" Then
            MessageBox.Show(jg)
            Return False
        End If
        Dim IC_kh As String = IC.Ret_UserKh

        '2.判断当前IC在账户中是否存在
        If IC.check_ic_kh_exist(IC_kh) = False Then
            MessageBox.Show("当前IC卡在系统中不存在,不可以消费!")
            Return False
        End If

        '3.判断账户是否已被停用
        If IC.check_ic_kh_stop(IC_kh) = True Then
            MessageBox.Show("当前IC卡已被停用,不可以再消费!")
            Return False
        End If

        ' A return pays the amount back onto the card.
        If TH_Flag Then
            ' A refund skips the balance checks below. The card is re-read so that Ret_JE holds
            ' the new balance, which the caller uses to work out the earlier balance.
            jg = IC.IC_AddJE(Wx_Zfb_ZFJE, True)
            If jg <> "" Then MessageBox.Show(jg) : Return False
            IC.IC_read(False)
            Return True
        End If

        Dim cur_dkje As Decimal = 0
        '4.账户处于启用状态 且有金额，则进行金额卡内减少操作
        If IC.Ret_JE <= 0 Then
            MessageBox.Show("卡内没有金额可以支付!")
            Return False
        End If
        ' When the balance is short, the user can spend the whole balance and pay the rest another
        ' way. Example: a balance of 20.00 against 50.00 debits 20.00, and Jsje becomes 20.
        If IC.Ret_JE < Wx_Zfb_ZFJE Then
            Dim Msg As String = "卡号 : 【" & IC.Ret_UserKh & "】 的卡内余额:【" & IC.Ret_JE.ToString("0.00") & "】" & vbCrLf & vbCrLf & "卡内余额不足,需要将当前卡内金额全部消费吗?" & vbCrLf & vbCrLf & "不足部分可以用其它方式结算,或用另一张IC卡结算"
            If MessageBox.Show(Msg, "余额不足", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Return False
            cur_dkje = IC.Ret_JE
        Else
            cur_dkje = Wx_Zfb_ZFJE
        End If

        jg = IC.IC_DecJE(cur_dkje, True)
        If jg <> "" Then
            MessageBox.Show(jg)
            Return False
        Else
            ' The card is re-read after the debit, so Ret_JE is the remaining balance.
            IC.IC_read(False)
            Jsje = cur_dkje
            Return True
        End If
    End Function
    Private Sub BtnCancel_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        ' The amount must be numeric, but its size is not checked here.
        If cmbjsfs.Text = "" Then
            MessageBox.Show("请先选择一种结算方式！")
            cmbjsfs.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtje.Text) Then
            MessageBox.Show("请先录入结算的金额！")
            txtje.Focus()
            Exit Sub
        End If
        ' A member card method with no card number picked yet gets the card picker again before OK
        ' is accepted.
        If cmbjsfs.Text = "会员卡" And lbhykh.Text = "" Then
            If Select_hykh() = False Then Exit Sub
        End If
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub frmqt_jywc_addjsfs_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '确定=保存提交
        Select Case e.KeyCode
            Case Keys.F2
                ' F2 acts like the OK button. The handler does not use the event arguments.
                BtnOk_Click(sender, Nothing)
        End Select
    End Sub
    Private Sub frmqt_jywc_addjsfs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Fill_JSFS(cmbjsfs, "", False)
        Cmb_Del_WxZfb(cmbjsfs)
        ' The empty entry lets the box show "no method selected".
        cmbjsfs.Items.Add("")

        cmbjsfs.Text = ""
        panhy.Visible = False
        lbhykh.Text = ""
        lbknye.Text = ""
        ' In offline sales mode the member card method is removed from the list. The loop stops
        ' after the first match.
        If OffLineSale.Mdl_断网销售.Cur_OffLine_State_Flag = True Then
            For i As Integer = 0 To cmbjsfs.Items.Count - 1
                If SysVal_Jsfs_name(i) = "会员卡" Then
                    cmbjsfs.Items.Remove("会员卡")
                    Exit For
                End If
            Next
        End If
    End Sub
    Private Sub frmqt_jywc_addjsfs_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The list opens already dropped down. A default method, if given, is applied after that.
        cmbjsfs.DroppedDown = True
        If Default_Jsfs <> "" Then cmbjsfs.Text = Default_Jsfs

        If Not MyProg.Mdl_公共子程序.Check_Is_TouchScreen_LS_Windows() Then
            PanKey.Visible = False
            ' Without a touch screen the keypad panel is hidden, and the form is narrowed to end
            ' just past the Cancel button.
            Me.Width = BtnOk.Left + BtnCancel.Left + BtnCancel.Width + 10
        End If

        MyProg.Mdl_公共子程序.Windows_Center(Me)
        MyProg.Mdl_公共子程序.Set_Window_Black_White(Me)
        ' The on-screen number pad types into the amount box.
        Uc_input_Num1.Input_Box = txtje
    End Sub

End Class
