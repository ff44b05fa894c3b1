Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' Asks for a member card's password; returns OK only when Class_hy.Check_Hy_Pass accepts it.
''' </summary>
Public Class frmhyxx_CheckPass
    Dim Hykh As String

    Public Sub New(ByVal _Hykh As String)

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
        Hykh = _Hykh
        lbhykh.Text = Hykh

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim HY As New Class_hy
        If HY.Check_Hy_Pass(Hykh, txtpass.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MessageBox.Show("会员卡密码错误，请重新输入！")
            txtpass.Text = ""
            txtpass.Focus()
        End If
    End Sub

End Class
