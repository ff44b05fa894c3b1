Imports System.IO
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

Namespace WxPayAPI
''' <summary>
''' The HTTP calls of the payment and card APIs. When the environment variable POS_PAY_URL is set
''' (e.g. http://127.0.0.1:8720), calls to the payment gateway go to that address instead, with
''' the same path: that is how a stand-in payment server on this machine is reached.
''' </summary>
Public Class HttpService

    Private Const PAY_GATEWAY_HOST As String = "api.mch.weixin.qq.com"

    ''' <summary>Posts data (XML or JSON) in UTF-8 and returns the reply text. timeout is in
    ''' seconds; isUseCert presents the merchant certificate (SSLCERT_PATH) over HTTPS.</summary>
    Public Shared Function Post(data As String, url As String, isUseCert As Boolean, timeout As Integer) As String
        Dim request As HttpWebRequest = CType(WebRequest.Create(Address(url)), HttpWebRequest)
        request.Method = "POST"
        request.Timeout = timeout * 1000
        request.ContentType = If(data.TrimStart().StartsWith("{"), "application/json", "text/xml") & "; charset=utf-8"
        If isUseCert AndAlso request.RequestUri.Scheme = Uri.UriSchemeHttps Then
            request.ClientCertificates.Add(New X509Certificate2(Path.Combine(Application.StartupPath, WxPayConfig.SSLCERT_PATH), WxPayConfig.SSLCERT_PASSWORD))
        End If
        Return Send(request, Encoding.UTF8.GetBytes(data))
    End Function

    ''' <summary>Reads a URL with GET and returns its text (the access token of the vendor's page).</summary>
    Public Shared Function Get_ashx(url As String) As String
        Return Send(CType(WebRequest.Create(url), HttpWebRequest), Nothing)
    End Function

    ''' <summary>Sends body, when there is one, and returns the reply text; a failed call is a
    ''' WxPayException.</summary>
    Private Shared Function Send(request As HttpWebRequest, body As Byte()) As String
        Try
            If body IsNot Nothing Then
                request.ContentLength = body.Length
                Using stream As Stream = request.GetRequestStream()
                    stream.Write(body, 0, body.Length)
                End Using
            End If
            Using response As WebResponse = request.GetResponse(),
                  reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8)
                Return reader.ReadToEnd()
            End Using
        Catch ex As WebException
            Throw New WxPayException(ex.Message)
        End Try
    End Function

    Private Shared Function Address(url As String) As String
        Dim gateway As String = Environment.GetEnvironmentVariable("POS_PAY_URL")
        Dim uri As New Uri(url)
        If String.IsNullOrEmpty(gateway) OrElse uri.Host <> PAY_GATEWAY_HOST Then Return url
        Return gateway.TrimEnd("/"c) & uri.PathAndQuery
    End Function

End Class
End Namespace
