'*****************************************************************************************************************
'名称：    二维码 (由 ZXing.Net 生成)
'*****************************************************************************************************************

Namespace Qr_code
    Module Mdl_qrcode
        ''' <summary>
        ''' 生成文字 Str 的二维码图片，Width × Height 像素，四周留 Margin 个模块的空白
        ''' </summary>
        Public Function MakeQR(ByVal Str As String, ByVal Width As Integer, ByVal Height As Integer, ByVal Margin As Integer) As System.Drawing.Image
            Dim Writer As New ZXing.BarcodeWriter
            Writer.Format = ZXing.BarcodeFormat.QR_CODE
            ' With CharacterSet UTF-8, ZXing encodes the text as UTF-8 bytes, so Chinese
            ' characters can be read back by a UTF-8 scanner.
            Writer.Options = New ZXing.QrCode.QrCodeEncodingOptions With {.Width = Width, .Height = Height, .Margin = Margin, .CharacterSet = "UTF-8"}
            ' The returned image is a new bitmap that the caller owns.
            Return Writer.Write(Str)
        End Function
    End Module
End Namespace
