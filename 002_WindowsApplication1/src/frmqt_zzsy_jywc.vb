' Shows the settlement card number and the balance after consumption, read through
' Class_hy.HY_Read_knye, and closes itself on the first Timer1 tick while visible or when the
' close button is clicked.
Option Compare Text
Public Class frmqt_zzsy_jywc

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If Me.Visible = True Then
            Me.Close()
        End If

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Public Sub New(ByVal hykh As String)
        InitializeComponent()

        ' An empty card number blanks both labels and skips the balance lookup.
        If hykh <> "" Then

            ' 添加任何初始化代码。
            Me.lbhykh.Text = "结算卡号: " & hykh
            Dim hy As New Class_hy
            Dim knye As Decimal = hy.HY_Read_knye(hykh)
            Me.lbknye.Text = "消费后余额: " & knye.ToString("0.00")

        Else
            Me.lbhykh.Text = ""
            Me.lbknye.Text = ""
        End If


    End Sub
End Class
