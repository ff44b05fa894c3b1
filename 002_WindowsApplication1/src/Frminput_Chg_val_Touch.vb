' Collects a numeric value in a modal dialog: the constructor seeds txtval with a default, Shown
' attaches it to the input control and puts the caret at the end, and OK (button, F2 or Enter)
' closes with DialogResult.OK only when the text is numeric, while Cancel or F5 closes with
' Cancel.
Option Compare Text
Public Class Frminput_Chg_val_Touch
    Private Cur_TextBox As TextBox = txtval

    Sub New(Byval default_val As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Lets the form's KeyDown see F2 and F5 even while txtval has focus.
        Me.KeyPreview = True
        txtval.Text = default_val
        Cur_TextBox = txtval
    End Sub
 

    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        ' IsNumeric rejects empty text, so a cleared box keeps the dialog open with a prompt.
        If IsNumeric(txtval.Text) = False Then
            MessageBox.Show("请录入数值！")
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmqt_chg_sl_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Uc_input_Num1.Input_Box = txtval
        ' Typed digits then append to the default value.
        txtval.SelectionStart = txtval.Text.Length
        txtval.ScrollToCaret()
        txtval.Focus()
    End Sub

    Private Sub me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                btnok_Click(Me, Nothing)
            Case Keys.F5
                btncancel_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub txtsl_KeyDown(sender As Object, e As KeyEventArgs) Handles txtval.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            btnok_Click(Me, Nothing)
        End If
    End Sub

End Class
