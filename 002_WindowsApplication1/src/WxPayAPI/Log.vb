Namespace WxPayAPI
''' <summary>
''' The payment calls' trace on the console, by WxPayConfig.LOG_LEVENL: 0 nothing, 2 Info, 3 Info
''' and Debug.
''' </summary>
Public Class Log

    Public Shared Sub Debug(className As String, content As String)
        If WxPayConfig.LOG_LEVENL >= 3 Then Write("DEBUG", className, content)
    End Sub

    Public Shared Sub Info(className As String, content As String)
        If WxPayConfig.LOG_LEVENL >= 2 Then Write("INFO", className, content)
    End Sub

    Private Shared Sub Write(type As String, className As String, content As String)
        Console.WriteLine(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & type & " " & className & ": " & content)
    End Sub

End Class
End Namespace
