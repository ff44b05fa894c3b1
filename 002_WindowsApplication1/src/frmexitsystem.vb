' Exit-confirmation dialog whose result the caller interprets: Cancel from Btnclose, No from
' btnexit and Yes from btnbak, with both exit buttons logging first. Option Compare Text makes the
' database-type match case-insensitive, so "ACCESS" also matches.
Option Compare Text
Imports WindowsApplication1.MyProg

Public Class frmexitsystem
    Public Sub New()
        InitializeComponent()
        ' For Access-type databases the constructor returns early and the backup button stays
        ' visible. Otherwise that button is hidden.
        Select Case LOC_Str_DbType
            Case "0", "access", "mdb" : Exit Sub
            Case Else
        End Select
        Me.btnbak.Visible = False

        ' btnexit is stretched over the hidden button's space while its right edge stays put. For
        ' example, with bak Left 10 and exit Left 100, Width 80, the result is Width 170 and Left
        ' 10.
        btnexit.Width = btnexit.Left - btnbak.Left + btnexit.Width
        btnexit.Left = btnbak.Left
    End Sub

    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Call Sysrec_Add(Now(), OC_Curr_Gh, "退出系统")
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnbak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbak.Click
        Call Sysrec_Add(Now(), OC_Curr_Gh, "退出系统")
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub btnabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnabout.Click
        Dim frm As New frmabout
        frm.ShowDialog()
    End Sub
End Class
