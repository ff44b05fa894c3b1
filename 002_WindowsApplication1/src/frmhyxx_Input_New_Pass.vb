Option Compare Text

Imports WindowsApplication1.MyProg.Mdl_公共子程序

''' <summary>
''' Sets a new password on a member card through Class_hy.Hy_Chg_Pass; the new password is typed
''' twice.
''' </summary>
Public Class frmhyxx_Input_New_Pass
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
        If txtpass1.Text <> txtpass2.Text Then
            MessageBox.Show("两次输入的密码不一致，请重新输入！")
            txtpass2.Text = ""
            txtpass2.Focus()
            Exit Sub
        End If
        Dim HY As New Class_hy
        If HY.Hy_Chg_Pass(Hykh, txtpass1.Text) Then
            MessageBox.Show("会员卡密码已更改！")
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
