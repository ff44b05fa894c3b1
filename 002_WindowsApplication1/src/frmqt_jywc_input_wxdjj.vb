Option Compare Text
Imports WindowsApplication1.MyProg
''' <summary>
''' A WeChat cash coupon scanned at the till: the code is checked with WeChat, and OK hands back the
''' code (txttxm) and the coupon's value (lbhjje) for a sale of at least its minimum spend.
''' </summary>
Public Class frmqt_jywc_input_wxdjj
    Private Jsje As Decimal

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim Card_Je As Decimal = 0
        Dim Least_Cost As Decimal = 0
        txttxm.Text = OC_Str_Rules(txttxm.Text).Trim
        ' The check shows its own message when the code is refused.
        If Not WxPayAPI.WxPayApi.Qtls_Jywc_wxdjj_input_check_RET_card_je(txttxm.Text, Card_Je, Least_Cost) Then Exit Sub
        If Jsje < Least_Cost Then
            MsgBox("此代金券要求最低消费金额为:" & Least_Cost.ToString("0.00") & " ,本次结算金额不足！")
            Exit Sub
        End If
        lbhjje.Text = Card_Je.ToString("0.00")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txttxm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txttxm.KeyDown
        If e.KeyCode = Keys.Enter Then BtnSave_Click(sender, e)
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Jsje is the amount still to pay.
    ''' </summary>
    Public Sub New(ByVal Jsje As Decimal)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        Me.Jsje = Jsje
        lbjsje.Text = Jsje.ToString("0.00")
    End Sub
End Class
