''' <summary>
''' A dialog whose two select buttons fill txtkw and txtnewkw with whatever class_kw.Select_kw_simp
''' returns, and whose OK and close buttons end it with different results.
''' </summary>
Public Class frmkw_move

    Private Sub btnselectkw_Click(sender As System.Object, e As System.EventArgs) Handles btnselectkw.Click
        txtkw.Text = class_kw.Select_kw_simp()
    End Sub

    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        ' On a modally shown form, closing without setting DialogResult makes ShowDialog return
        ' Cancel.
        Me.Close()
    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click
        ' Setting DialogResult alone ends a modal ShowDialog with OK, so no Close call is needed.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnselectnewkw_Click(sender As System.Object, e As System.EventArgs) Handles btnselectnewkw.Click
        txtnewkw.Text = class_kw.Select_kw_simp()
    End Sub
End Class
