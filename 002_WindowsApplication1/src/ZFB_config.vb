' Stand-in for the Config class of the Alipay barcode-payment library ZFB_F2FPay.dll, which does
' not ship: the values the program sets and reads. appId stays empty until the vendor's service
' (Class_ocean.zfbzf_read_para) fills it, and Pay refuses an Alipay code until then.
Namespace ZFB_config
Public Class Config

    Public Shared appId As String = ""

    ''' <summary>The shop's Alipay account (参数 ZFBZH).</summary>
    Public Shared sj_Zfbzh As String = ""

    ''' <summary>The trade number of the last paid barcode payment.</summary>
    Public Shared Zfbzf_TradeNo As String = ""

End Class
End Namespace
