''' <summary>
''' Modal prompt that shows the total amount string passed to its constructor. OK and Cancel set
''' DialogResult before closing, so the caller's ShowDialog returns that choice, and Help opens the
''' "微信支付" help topic.
''' </summary>
Public Class frmpay_input_fkm
    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Public Sub New(ByVal JeStr As String)
        Me.InitializeComponent()
        Call MyProg.Mdl_公共子程序.SetIcon(Me)
        Me.lbhjje.Text = JeStr '总金额

    End Sub

    Private Sub Btnhelp_Click(sender As Object, e As EventArgs) Handles Btnhelp.Click
        Call MyProg.Mdl_公共子程序.Show_Help("微信支付")
    End Sub
End Class
