' Stand-in for the barcode payment of the Alipay library ZFB_F2FPay.dll, which does not ship. It
' sends the payment to the payment stand-in server (stubs/pay) named by the environment variable
' POS_PAY_URL, which answers every payment unpaid unless a test has set that payment code paid.
Imports System.Collections.Specialized
Imports System.Net
Imports System.Text

Namespace ZFB_F2FPay
Public Class ZFB_BarcodePay

    ''' <summary>Charges amount (yuan) to the payer's code. Returns "10000" when paid, and then sets
    ''' ZFB_config.Config.Zfbzf_TradeNo; otherwise the gateway's message.</summary>
    Public Function Alipay_RSA_Submit(authCode As String, amount As Decimal) As String
        ZFB_config.Config.Zfbzf_TradeNo = ""
        Dim gateway As String = Environment.GetEnvironmentVariable("POS_PAY_URL")
        If String.IsNullOrEmpty(gateway) Then Return "支付宝网关未设置(POS_PAY_URL)"

        Dim biz As New Dictionary(Of String, String) From {
            {"out_trade_no", Now.ToString("yyyyMMddHHmmssfff")},
            {"scene", "bar_code"},
            {"auth_code", authCode},
            {"total_amount", amount.ToString("0.00", Globalization.CultureInfo.InvariantCulture)},
            {"seller_id", ZFB_config.Config.sj_Zfbzh}}
        Dim form As New NameValueCollection From {
            {"app_id", ZFB_config.Config.appId},
            {"method", "alipay.trade.pay"},
            {"charset", "utf-8"},
            {"timestamp", Now.ToString("yyyy-MM-dd HH:mm:ss")},
            {"biz_content", LitJson.JsonMapper.ToJson(biz)}}
        Try
            Using client As New WebClient()
                Dim reply As String = Encoding.UTF8.GetString(client.UploadValues(gateway.TrimEnd("/"c) & "/gateway.do", form))
                Dim answer As LitJson.JsonData = LitJson.JsonMapper.ToObject(reply)("alipay_trade_pay_response")
                If CStr(answer("code")) <> "10000" Then Return CStr(answer("msg")) & " " & CStr(answer("sub_msg"))
                ZFB_config.Config.Zfbzf_TradeNo = CStr(answer("trade_no"))
                Return "10000"
            End Using
        Catch ex As WebException
            Return ex.Message
        End Try
    End Function

End Class
End Namespace
