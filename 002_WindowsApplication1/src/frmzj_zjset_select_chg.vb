' Dialog whose OK and Cancel buttons set a DialogResult and close it, while six numeric up-down
' controls all hand their key presses to one shared key handler.
Option Compare Text
Public Class frmzj_zjset_select_chg

    Private Sub btncancel_Click(sender As System.Object, e As System.EventArgs) Handles btncancel.Click
        ' The caller of ShowDialog reads this result to tell a cancel from a confirm.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub nudhycqzj_KeyDown(sender As Object, e As KeyEventArgs) Handles nudhycqzj.KeyDown, nudskzq.KeyDown, nudskzj.KeyDown, nudskcqzj.KeyDown, nudhyzq.KeyDown, nudhyzj.KeyDown

        ' The form, control and key event are passed on so the shared handler can act on them.
        Dim ssql As String = MyProg.Mdl_公共子程序.Proc_Cmb_Key(Me, sender, e)

    End Sub
End Class
