' Four buttons each close this dialog with a different DialogResult, so whoever shows it can tell
' which action was chosen only from the returned value.
Option Compare Text
Public Class frmset_hyxcx_chat_send_img

    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        ' Cancel marks closing without choosing an action.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnadd_Click(sender As System.Object, e As System.EventArgs) Handles btnadd.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnpaste_Click(sender As System.Object, e As System.EventArgs) Handles btnpaste.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnpastefile_Click(sender As System.Object, e As System.EventArgs) Handles btnpastefile.Click
        ' Abort here only separates the paste-file choice from the other three results.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub
End Class
