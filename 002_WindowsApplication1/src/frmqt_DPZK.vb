' Lets the user edit a sale line's discount, unit price and amount for a fixed quantity, keeping
' the three consistent as amount = unit price × quantity × discount. Each box's Validating handler
' checks the edit and rewrites the other value: price and discount edits recompute the amount, and
' amount edits back-solve the discount. The touch-input and price-change buttons assign values and
' then move focus so the same checks run. OK is accepted only when the discounted unit price is
' not below the minimum price.
Option Compare Text
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量
Public Class frmqt_DPZK
    ''' <summary>
    ''' SL (quantity) and ZDdj (minimum unit price) are read again in later calculations, while Zk,
    ''' dj and je only seed the boxes.
    ''' </summary>
    Dim SL As Decimal
    Dim Zk As Decimal
    Dim dj As Decimal
    Dim je As Decimal
    Dim ZDdj As Decimal
    ''' <summary>
    ''' Each Maximum and Minimum is set before its box's Value, because NumericUpDown throws
    ''' ArgumentOutOfRangeException for a value outside its range. _ZDzk is only displayed.
    ''' </summary>
    Public Sub New(ByVal _SL As Decimal, ByVal _Dj As Decimal, ByVal _Zk As Decimal, ByVal _Je As Decimal, ByVal _ZDdj As Decimal, ByVal _ZDzk As Decimal)
        InitializeComponent()
        Call SetIcon(Me)
        SL = _SL : Zk = _Zk : dj = _Dj : je = _Je : ZDdj = _ZDdj
        nudzk.Maximum = LOA_Sng_Zk_Max_Val
        nuddj.Maximum = OC_Max_Val
        nudje.Maximum = OC_Max_Val : nudje.Minimum = OC_Min_Val
        ' Turns the price format pattern into decimal places, e.g. "0.00" gives 2. Any pattern not
        ' listed leaves 0.
        Dim xsd As Integer = 0
        Select Case LOA_Str_dj_xsd
            Case "0" : xsd = 0
            Case "0.0" : xsd = 1
            Case "0.00" : xsd = 2
            Case "0.000" : xsd = 3
            Case "0.0000" : xsd = 4
            Case "0.00000" : xsd = 5
        End Select
        nuddj.DecimalPlaces = xsd : nudje.DecimalPlaces = xsd
        lbsl.Text = SL.ToString(OC_format_Num)
        nudzk.Value = Zk : nuddj.Value = dj : nudje.Value = je
        ' Shows the minimum total for the line, e.g. quantity 3 × minimum price 2.5 gives 7.5.
        lblowdj.Text = (SL * ZDdj).ToString(LOA_Str_dj_xsd)
        lblowzk.Text = _ZDzk.ToString(OC_format_ZK_Xsd)
    End Sub
    ''' <summary>
    ''' F2 confirms and F5 cancels. Nothing is passed as the event args because the called handlers
    ''' never read them.
    ''' </summary>
    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                btnok_Click(Me, Nothing)
            Case Keys.F5
                btncancel_Click(Me, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' "*" opens the price dialog only while its button is both visible and enabled.
    ''' </summary>
    Private Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "*"c
                If btnchgdj.Visible And btnchgdj.Enabled Then
                    Call btnchgdj_Click(Me, Nothing)
                End If
        End Select
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Selects from the start of the box on entry so typing replaces the shown value.
    ''' </summary>
    Private Sub txtzk_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudzk.GotFocus
        nudzk.Select(0, nudzk.ToString.Length)
    End Sub


    Private Sub txtdj_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nuddj.GotFocus
        nuddj.Select(0, nuddj.ToString.Length)
    End Sub


    Private Sub txtje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudje.GotFocus
        nudje.Select(0, nudje.ToString.Length)
    End Sub


    ''' <summary>
    ''' Recomputes the amount, e.g. price 10 × quantity 2 × discount 0.9 gives 18. The limit matches
    ''' nudje.Maximum, so the assignment stays within range. Cancelling keeps focus in the box.
    ''' </summary>
    Private Sub nuddj_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nuddj.Validating
        Dim dTmp As Decimal = nuddj.Value * SL * nudzk.Value
        If dTmp > OC_Max_Val Then
            MessageBox.Show("数量乘以单价计算得出的金额过大，请修改小一些！")
            e.Cancel = True
        Else
            nudje.Value = dTmp
        End If
    End Sub


    ''' <summary>
    ''' A discount change affects the amount exactly as a price change does.
    ''' </summary>
    Private Sub nudzk_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudzk.Validating
        nuddj_Validating(sender, e)
    End Sub


    ''' <summary>
    ''' Solves for the discount, e.g. amount 18 / (price 10 × quantity 2) gives 0.9. With a zero
    ''' price or discount the only consistent amount is 0, and the check avoids dividing by zero.
    ''' </summary>
    Private Sub nudje_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nudje.Validating
        If nuddj.Value = 0 Or nudzk.Value = 0 Then
            If nudje.Value <> 0 Then
                MessageBox.Show("单价、折扣 为0时，金额只能等于0，请先修改单价、折扣！")
                e.Cancel = True
            End If
        Else
            Dim dTmp As Decimal = nudje.Value / (nuddj.Value * SL)
            If dTmp > LOA_Sng_Zk_Max_Val Then
                MessageBox.Show("根据金额计算出来的折扣值【" & dTmp.ToString(OC_format_ZK_Xsd) & "】，如果确认要修改，请先把单价调的高一些！" & vbCrLf & "最大允许折扣:" & LOA_Sng_Zk_Max_Val.ToString(OC_format_ZK_Xsd))
                e.Cancel = True
            Else
                nudzk.Value = dTmp
            End If

        End If
    End Sub


    ''' <summary>
    ''' Compares the discounted unit price with the minimum, e.g. 10 × 0.8 = 8 is rejected against a
    ''' minimum of 8.5. DialogResult stays unset, so the dialog remains open.
    ''' </summary>
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim dTMP As Decimal = Me.nuddj.Value * nudzk.Value
        If dTMP < ZDdj Then
            MessageBox.Show("录入的折扣 低于 商品档案中设置的零售最低允许销售折扣，更改不成功！")
            nudzk.Focus()
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab, and leaving the box runs its Validating handler.
    ''' </summary>
    Private Sub nudzk_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudzk.KeyDown, nuddj.KeyDown, nudje.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub btnchgdj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnchgdj.Click
        If nuddj.Value = 0 Then
            MessageBox.Show("单价为0时，不可以修改，请先在商品档案中修改单价！")
            Exit Sub
        End If
        Dim frmX As New frmqt_chg_dj
        ' The price dialog starts from the unit price. Its result becomes the unit price, and
        ' the amount is recomputed.
        frmX.txtsl.Text = nuddj.Value.ToString(OC_format_Num)
        If frmX.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim dblDJ As Decimal = CType(frmX.txtsl.Text, Decimal)
            Me.nuddj.Value = dblDJ
            Dim dblXX As Decimal = nuddj.Value * SL * nudzk.Value
            Me.nudje.Value = dblXX
            Me.btnok.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The touch pad starts from the current text. Focusing the discount box and then moving on
    ''' makes its Validating run, so the amount follows the new discount.
    ''' </summary>
    Private Sub btnzk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnzk.Click
        Dim frm As New Frminput_Chg_val_Touch(nudzk.Text)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            nudzk.Value = OC_DbFiledVal_Ret_DecimalVal(frm.txtval.Text)
            nudzk.Focus()
            Me.SelectNextControl(CType(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the amount: leaving the box back-solves the discount or rejects the value.
    ''' </summary>
    Private Sub btnje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnje.Click
        Dim frm As New Frminput_Chg_val_Touch(nudje.Text)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            nudje.Value = OC_DbFiledVal_Ret_DecimalVal(frm.txtval.Text)
            nudje.Focus()
            Me.SelectNextControl(CType(sender, Windows.Forms.Control), True, True, True, True)
        End If
    End Sub
End Class
