' A dialog for entering a quantity. It closes with OK only after the text passes every check in
' btnok_Click, or with Cancel. F2 and Enter run the confirm path and F5 runs cancel. When the form
' is shown, the on-screen number pad is bound to the box, and it is hidden on non-touch screens.
Option Compare Text
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal
Imports WindowsApplication1.MyYgxx
Public Class frmqt_chg_sl

#Region "全局变量"
  Dim Cur_TextBox As TextBox = txtsl
#End Region
  Sub New()
    ' 此调用是 Windows 窗体设计器所必需的。
    InitializeComponent()

    ' 在 InitializeComponent() 调用之后添加任何初始化。
    SetIcon(Me)
    Cur_TextBox = txtsl

  End Sub


#Region ""
  '取消
  Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub
#End Region

#Region ""
  '确认
  Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
    If IsNumeric(txtsl.Text) = False Then
      MessageBox.Show("请录入数值！")
      Exit Sub
    End If

    Dim Lsng_Sl As Decimal
    ' IsNumeric can accept text that is still too large for Decimal, so CDec is guarded separately
    ' for overflow.
    Try
      Lsng_Sl = CDec(txtsl.Text)
    Catch ex As OverflowException
      MessageBox.Show("您录入的数值过大！")
      Exit Sub
    End Try
    If Lsng_Sl > OC_Max_Val Then
      MessageBox.Show("您录入的数值过大！")
      Exit Sub
    End If
    ' Zero is refused while any nonzero value up to OC_Max_Val passes on.
    If Lsng_Sl = 0 Then
      MessageBox.Show("数值不可以为0！")
      Exit Sub
    End If
    '检查是否有权限可以进行退货
    If Not OC_Check_Ygqx("零售退货", False, "") Then
      ' Without the 零售退货 right only negative quantities are blocked: for example -2 is refused and
      ' 2 is accepted.
      If Lsng_Sl < 0 Then
        MessageBox.Show("你没有退货的权限，不能用负数量进行操作！")
        Exit Sub
      End If
    End If

    ' For a form shown with ShowDialog, setting DialogResult closes it and reports the result to
    ' the caller.
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub
#End Region

  Private Sub frmqt_chg_sl_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    Uc_input_Num1.Input_Box = txtsl
    If Check_Is_TouchScreen_LS_Windows() = False Then
      '非触屏动态键盘方式
      PanKey.Visible = False
      ' With the key panel hidden, the form shrinks to the input panel plus a margin of 50 pixels.
      Me.Height = Paninput.Height + 50
    End If
    txtsl.SelectAll()
  End Sub

#Region ""
  Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      Case Keys.F2
        btnok_Click(Me, Nothing)
      Case Keys.F5
        btncancel_Click(Me, Nothing)
    End Select
  End Sub
#End Region


#Region ""

  Private Sub txtsl_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtsl.KeyDown
    If e.KeyCode = Keys.Enter Then
      btnok_Click(Me, Nothing)
    End If
  End Sub
#End Region


End Class
