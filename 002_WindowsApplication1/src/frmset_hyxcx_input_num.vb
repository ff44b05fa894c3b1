''' <summary>
''' Modal dialog for entering a number in nudval; clicking OK or pressing Enter there closes it with
''' DialogResult.OK, while BtnClose closes it with Cancel, so a ShowDialog caller can tell the two
''' apart.
''' </summary>
Public Class frmset_hyxcx_input_num
  Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
    Me.DialogResult = Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

    Private Sub nudval_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudval.KeyDown
        ' Only Enter confirms; other keys reach nudval unchanged.
        If e.KeyCode = Keys.Enter Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
