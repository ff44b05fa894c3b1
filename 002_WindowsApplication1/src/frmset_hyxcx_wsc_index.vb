''' <summary>
''' When the form is shown, it passes "wsc_index.png" to UC_imglist1.file_down and loads the
''' returned file into pic, or shows an error message if that path doesn't exist.
''' </summary>
Public Class frmset_hyxcx_wsc_index
    Public Sub look()
        Dim pic_file As String
        Dim url As String = ""
        url = "wsc_index.png"


        Me.UC_imglist1.init("", "")
        pic_file = Me.UC_imglist1.file_down(url)


        ' Checks the returned path first, so a missing file shows the message instead of being
        ' loaded.
        If System.IO.File.Exists(pic_file) Then
            pic.Load(pic_file)
        Else
            MessageBox.Show("不能找到图片,请联系开发商!")
            Exit Sub
        End If

    End Sub

    Private Sub frmset_hyxcx_wsc_index_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        look()
    End Sub
End Class
