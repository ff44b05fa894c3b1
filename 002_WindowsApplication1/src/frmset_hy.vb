' Calls Load_Para when the form loads, and on a Btnsave click calls Save_Para, showing a
' completion message only when Save_Para returns True.
Partial Public Class frmset_hy
    Inherits System.Windows.Forms.Form

    Private Sub frmset_hy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Load_Para()

    End Sub
    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        If Save_Para() Then
            MessageBox.Show("保存完成！")
        End If
    End Sub
End Class
