Namespace WxPayAPI
''' <summary>A WeChat Pay call that cannot go on: a missing parameter or an unreadable reply.</summary>
Public Class WxPayException
    Inherits Exception

    Public Sub New(msg As String)
        MyBase.New(msg)
    End Sub

End Class
End Namespace
