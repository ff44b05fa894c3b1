Imports System.Globalization
Imports System.Threading

Namespace WxPayAPI
''' <summary>
''' Barcode payment (the cashier scans the payer's code). While the payer is still confirming, the
''' order is queried every few seconds; an order that ends unpaid is reversed, so it cannot be paid
''' after the sale has moved on.
''' </summary>
Public Class MicroPay

    Private Const QUERY_TIMES As Integer = 10
    Private Const QUERY_INTERVAL_MS As Integer = 3000

    ''' <summary>
    ''' total_fee is in yuan ("12.30"). Returns "SUCCESS" when paid, and then sets
    ''' WxPayApi.Wxzf_transaction_id and Wxzf_openid2; otherwise the last reply as XML.
    ''' </summary>
    Public Shared Function Run(body As String, total_fee As String, auth_code As String) As String
        WxPayApi.Wxzf_transaction_id = ""
        Dim data As New WxPayData()
        data.SetValue("auth_code", auth_code)
        data.SetValue("body", body)
        data.SetValue("total_fee", CInt(Decimal.Parse(total_fee, CultureInfo.InvariantCulture) * 100))
        Dim out_trade_no As String = WxPayApi.GenerateOutTradeNo()
        data.SetValue("out_trade_no", out_trade_no)

        Dim result As WxPayData = WxPayApi.Micropay(data, 10)
        If CStr(result.GetValue("return_code")) <> "SUCCESS" Then Return result.ToXml()
        If CStr(result.GetValue("result_code")) = "SUCCESS" Then Return Paid(result)
        Select Case CStr(result.GetValue("err_code"))
            Case "USERPAYING", "SYSTEMERROR", "BANKERROR"
            Case Else
                Return result.ToXml()
        End Select

        For i As Integer = 1 To QUERY_TIMES
            Thread.Sleep(QUERY_INTERVAL_MS)
            Dim query As New WxPayData()
            query.SetValue("out_trade_no", out_trade_no)
            result = WxPayApi.OrderQuery(query)
            Dim state As String = CStr(result.GetValue("trade_state"))
            If state = "SUCCESS" Then Return Paid(result)
            If CStr(result.GetValue("return_code")) = "SUCCESS" AndAlso state <> "USERPAYING" Then Exit For
        Next

        Dim reverse As New WxPayData()
        reverse.SetValue("out_trade_no", out_trade_no)
        WxPayApi.Reverse(reverse)
        Return result.ToXml()
    End Function

    Private Shared Function Paid(result As WxPayData) As String
        WxPayApi.Wxzf_transaction_id = CStr(result.GetValue("transaction_id"))
        WxPayApi.Wxzf_openid2 = CStr(result.GetValue("openid"))
        Return "SUCCESS"
    End Function

End Class
End Namespace
