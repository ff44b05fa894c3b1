' A dialog that loads a document's transfer, received and rejected quantities through ZCD_Get_sl
' using Djbh and bkid once shown, then displays them formatted. OK parses the three fields and
' closes with OK only when received plus rejected equals the transfer quantity; Cancel closes at
' once.
Option Compare Text

Public Class frmkczc_input_nojssl
    Dim _Djbh As String = Nothing
    Dim _bkid As Long = Nothing
    ''' <summary>
    ''' These are public so the caller can read the loaded values after the dialog closes; they stay
    ''' zero when Djbh is Nothing or loading fails.
    ''' </summary>
    Public Sou_djsl As Decimal = Nothing
    Public Sou_nojssl As Decimal = Nothing

    Public Sub New(ByVal Djbh As String, ByVal Bkid As Long)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        _Djbh = Djbh
        _bkid = Bkid
    End Sub

    Private Sub frmkczc_input_recsl_jssl_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        If _Djbh Is Nothing Then Exit Sub
        Me.Panzcsl.Visible = True
        Dim buf As New Mdl_全局变量._Zc_rec_nojs

        ' On False the fields keep their designer text and both public values stay zero.
        If MyDJ.Mdl_金额_收款单_付款单.ZCD_Get_sl(_Djbh, _bkid, buf) = False Then Exit Sub

        Sou_djsl = buf.ZCSL
        Sou_nojssl = buf.nojssl

        txtdjsl.Text = buf.ZCSL.ToString(Mdl_全局变量.OC_format_Num)
        lbrecsl.Text = buf.recsl.ToString(Mdl_全局变量.OC_format_Num)
        txtnojssl.Text = buf.nojssl.ToString(Mdl_全局变量.OC_format_Num)
    End Sub
    
    Private Sub focusmove_up(sender As Object, e As KeyEventArgs) Handles txtnojssl.KeyUp, txtdjsl.KeyUp
        Dim buf_keycmd As String
        buf_keycmd = MyProg.Mdl_公共子程序.Proc_Cmb_Key(Me, sender, e)
        If buf_keycmd = "up" Then
            ' Only the txtdjsl case is handled, so Up in txtnojssl changes nothing.
            Select Case sender.Name.ToUpper
                Case txtdjsl.Name.ToUpper
                    txtdjsl.Focus()
            End Select
        End If
    End Sub

    Private Sub btncancel_Click(sender As System.Object, e As System.EventArgs) Handles btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click
        Dim souzcsl As Decimal = 0
        ' Non-numeric text counts as zero, so blank received with 5 rejected passes against a
        ' transfer of 5.
        If IsNumeric(txtdjsl.Text) = True Then
            souzcsl = txtdjsl.Text
        End If

        Dim bufrecsl As Decimal = 0
        If IsNumeric(lbrecsl.Text) = True Then
            bufrecsl = lbrecsl.Text
        End If

        Dim bufnojssl As Decimal = 0
        If IsNumeric(txtnojssl.Text) = True Then
            bufnojssl = txtnojssl.Text
        End If


        ' Example: 8 received plus 2 rejected against 10 closes with OK; against 9 the message
        ' shows and the dialog stays open.
        If bufrecsl + bufnojssl <> souzcsl Then
            MessageBox.Show("接收数 + 拒收数 要求等于 转仓数量 !")
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
