Option Compare Text

''' <summary>
''' 短信发送 page of the settings window. No part of the program sends text messages or reads a
''' message setting, so the page only says so.
''' </summary>
Public Class Frmset_SendEsms
End Class
