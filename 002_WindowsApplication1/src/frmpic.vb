Public Class frmpic

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' btnsave's DialogResult is Cancel, so a form shown with ShowDialog closes after this handler
    ''' returns.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim sFile As String = ""

        Dim dialog As New System.Windows.Forms.SaveFileDialog
        dialog.Filter = "图片文件|*.jpg;*.bmp;*.gif;*.png"                 '设置文件格式
        dialog.FilterIndex = 1                                    '第一个文件类型作为默认选项

        If dialog.ShowDialog() = DialogResult.OK Then             '显示保存对话框，并判断结果
            sFile = dialog.FileName                               '获取保存文件，路径和文件名
            ' PicDoc.Image must be set before saving; if it is Nothing, this line throws.
            PicDoc.Image.Save(sFile)
        Else
            Exit Sub
        End If
    End Sub
End Class
