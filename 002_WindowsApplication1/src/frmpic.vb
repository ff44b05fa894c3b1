''' <summary>
''' Shows a picture in PicDoc and lets the user close the form or save the picture to disk. Saving
''' asks for a path in a save dialog, then GetSaveFormat picks the encoder from that path's
''' extension.
''' </summary>
Public Class frmpic

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim sFile As String = ""

        Dim dialog As New System.Windows.Forms.SaveFileDialog
        dialog.Filter = "图片文件|*.jpg;*.bmp;*.gif;*.png"                 '设置文件格式
        dialog.FilterIndex = 1                                    '第一个文件类型作为默认选项

        If dialog.ShowDialog() = DialogResult.OK Then             '显示保存对话框，并判断结果
            sFile = dialog.FileName                               '获取保存文件，路径和文件名
            ' PicDoc.Image must be set before saving; if it is Nothing, this line throws.
            PicDoc.Image.Save(sFile, GetSaveFormat(sFile))
        Else
            Exit Sub
        End If
    End Sub

    Private Function GetSaveFormat(ByVal sFile As String) As System.Drawing.Imaging.ImageFormat
        ' The extension is lowercased before matching, so "Photo.PNG" gives ".png" and is saved as
        ' PNG.
        Select Case System.IO.Path.GetExtension(sFile).ToLowerInvariant()
            Case ".bmp" : Return System.Drawing.Imaging.ImageFormat.Bmp
            Case ".gif" : Return System.Drawing.Imaging.ImageFormat.Gif
            Case ".png" : Return System.Drawing.Imaging.ImageFormat.Png
            ' A typed ".jpeg" name is also encoded as JPEG.
            Case ".jpg", ".jpeg" : Return System.Drawing.Imaging.ImageFormat.Jpeg
            ' Any other extension, or none, keeps the image's own format, which also needs
            ' PicDoc.Image to be set.
            Case Else : Return PicDoc.Image.RawFormat
        End Select
    End Function
End Class
