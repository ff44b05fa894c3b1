' Holds settings as class-level members that other code reads directly. Shared fields start empty
' or at defaults and can be assigned at run time. Const members are fixed when compiled and cannot
' be changed without rebuilding.
Imports System.Web

Namespace WxPayAPI

Public Class WxPayConfig

    Public Shared APPID As String = ""

    Public Shared MCHID As String = ""

    Public Shared SUB_MCHID As String = ""

    Public Shared KEY As String = ""

    Public Shared BODY As String = ""

    Public Const SSLCERT_PATH As String = "cert/apiclient_cert.p12"
    Public Const SSLCERT_PASSWORD As String = "YOUR_SSLCERT_PASSWORD"
    Public Const NOTIFY_URL As String = "http:\\paysdk.weixin.qq.com/example/ResultNotifyPage.aspx"

    Public Const IP As String = "8.8.8.8"

    Public Const PROXY_URL As String = "http:\\10.152.18.220:8080"

    Public Const REPORT_LEVENL As Integer = 1

    Public Const LOG_LEVENL As Integer = 0

    ''' <summary>
    ''' Shared rather than Const, so the value can be changed at run time.
    ''' </summary>
    Public Shared USE_SUBMCHID As Integer = 1

    Public Shared Wxhyk_APPID As String = ""

    Public Shared APPSECRET As String = ""

    Public Shared LOA_Int_Wx_hyk_use As Int32

    Public Shared LOA_Str_Wx_http As String


    ''' <summary>
    ''' Default points and card category applied when other code uses these active defaults.
    ''' </summary>
    Public Shared WXHYK_ACTIVE_DEFAULT_JFS As Integer = 0
    Public Shared WXHYK_ACTIVE_DEFAULT_HYLB As String = "普通卡"

    Public Shared LOA_Int_Wx_Sale_Zs_Hyk As Int32
    Public Shared LOA_Str_Wx_Sale_Zs_Hyk_Card_id As String

    Public Shared LOA_Int_Wx_Sale_Zs_cash As Int32
    ''' <summary>
    ''' Each Decimal amount pairs with the card id declared just after it. A second pair follows.
    ''' </summary>
    Public Shared LOA_Sng_Wx_Sale_Zs_cash_Je_1 As Decimal
    Public Shared LOA_Str_Wx_Sale_Zs_cash_Card_id_1 As String

    Public Shared LOA_Sng_Wx_Sale_Zs_cash_Je_2 As Decimal
    Public Shared LOA_Str_Wx_Sale_Zs_cash_Card_id_2 As String

End Class
End Namespace
