Option Compare Text
Imports WindowsApplication1.ZZSY.mdlzzsy

''' <summary>
''' 自助收银设置: the picture the self-checkout welcome window shows (LOC_str_zzsy_pic), saved with
''' the other settings by write_gsxx.
''' </summary>
Public Class frmset_zzsy

    Private Sub frmset_zzsy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txtpic.Text = LOC_str_zzsy_pic
        Disp_pic()
    End Sub

    ''' <summary>
    ''' Disp_pic clears the picture first, so an empty path or a file that no longer exists leaves
    ''' the box blank instead of still showing the previous image.
    ''' </summary>
    Private Sub Disp_pic()
        pic.Image = Nothing
        If txtpic.Text <> "" AndAlso System.IO.File.Exists(txtpic.Text) Then pic.Load(txtpic.Text)
    End Sub

    Private Sub btnselectpic_Click(sender As System.Object, e As System.EventArgs) Handles btnselectpic.Click
        Using D As New OpenFileDialog
            D.Filter = "图片文件|*.jpg;*.jpeg;*.png;*.bmp;*.gif|所有文件|*.*"
            If D.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtpic.Text = D.FileName
                Disp_pic()
            End If
        End Using
    End Sub

    Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        ' The path is stored as it stands in the text box, even if no file exists there, because
        ' the File.Exists check only governs the preview.
        LOC_str_zzsy_pic = txtpic.Text
        write_gsxx()
        MessageBox.Show("保存成功！")
    End Sub

End Class
