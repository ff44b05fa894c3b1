' Takes a payment code for the amount passed to the constructor. Pressing OK, or Enter with text
' present, runs ok(), which checks the code and sets DialogResult to OK; that closes the form when
' it was shown as a modal dialog. Clicking the form, showing it, or focusing either button all
' send focus back to the code box, so typed input keeps landing there.
Option Compare Text
Public Class frmqt_zzsy_pay_input_fkm

    Public Sub New(ByVal zfje As Decimal)
        InitializeComponent()
        ' The amount is formatted to two decimals, so 12.5 shows as 12.50.
        Me.lbhjje.Text = zfje.ToString("0.00")

    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click

        Call ok()

    End Sub

    Private Sub txtfkm_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfkm.KeyDown

        If e.KeyCode = Keys.Enter And Me.txtfkm.Text <> "" Then

            Call ok()

        End If


    End Sub

    Private Sub frmqt_zzsy_pay_input_fkm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click

        Me.txtfkm.Focus()

    End Sub


    Private Sub frmqt_zzsy_pay_input_fkm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.txtfkm.Focus()
    End Sub

    ''' <summary>
    ''' Empty input returns without a message. A code of 9 or fewer characters shows an error and
    ''' leaves the dialog open. Only a code of 10 or more characters sets DialogResult to OK.
    ''' </summary>
    Private Sub ok()

        Dim fkm As String = ""
        fkm = Me.txtfkm.Text

        If String.IsNullOrEmpty(fkm) Then
            Exit Sub
        End If

        If fkm.Length < 10 Then
            MessageBox.Show("付款码录入有误!")
            Exit Sub
        End If

        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Both buttons hand focus straight back to txtfkm.
    ''' </summary>
    Private Sub btncancel_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.GotFocus
        txtfkm.Focus()
    End Sub

    Private Sub btnok_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.GotFocus
        txtfkm.Focus()
    End Sub
End Class
