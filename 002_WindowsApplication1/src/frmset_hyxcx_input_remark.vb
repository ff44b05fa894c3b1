''' <summary>
''' Modal remark dialog that closes with DialogResult.OK from BtnOk or Cancel from BtnClose, so
''' ShowDialog reports which button ended it.
''' </summary>
Public Class frmset_hyxcx_input_remark
  Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
    Me.DialogResult = Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub
End Class
