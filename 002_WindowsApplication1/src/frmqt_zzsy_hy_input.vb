' Modal dialog that takes a number in txtsl, typed or entered through Uc_zzsy_input_Num1, and
' closes with OK only when Class_hy.is_Exist_hykh finds it. frmqt_zzsy_emp then reads txtsl.Text.
Option Compare Text
Imports WindowsApplication1.ZZSY
Imports WindowsApplication1.MyProg

Public Class frmqt_zzsy_hy_input
    ''' <summary>
    ''' Field initializers run before InitializeComponent, when txtsl is still Nothing, so the
    ''' constructor assigns it again.
    ''' </summary>
    Private Cur_TextBox As TextBox = Me.txtsl
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        Call SetIcon(Me)

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Cur_TextBox = Me.txtsl

    End Sub

    Private Sub frmqt_chg_sl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Uc_zzsy_input_Num1.Input_Box = Me.txtsl
    End Sub

    ''' <summary>
    ''' Closing without a DialogResult makes ShowDialog return Cancel, so the caller opens nothing.
    ''' </summary>
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Me.Close()
    End Sub

    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        call ok()
    End Sub
    Private Sub ok()
        Dim hy As Class_hy = New Class_hy()
        If hy.is_Exist_hykh(Me.txtsl.Text) = False Then
            ' The dialog stays open so the number can be corrected.
            Call disp_prompt_window("会员卡号不存在,请重新录入!", 3000)
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub txtsl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsl.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        call ok()

    End Sub
End Class
