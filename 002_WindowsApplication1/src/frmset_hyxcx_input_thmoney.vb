''' <summary>
''' Dialog form whose OK button sets DialogResult to OK before closing, so a caller can tell
''' confirmation apart from a plain close.
''' </summary>
Public Class frmset_hyxcx_input_thmoney

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
