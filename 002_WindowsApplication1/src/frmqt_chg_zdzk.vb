' A dialog for editing a discount, prefilled from the constructor value formatted with
' OC_format_ZK_Xsd. It returns OK only when the text is numeric and lies between 0 and
' LOA_Sng_Zk_Max_Val inclusive. Each rejection refocuses and selects the box so the user can
' retype at once. F2 and Enter confirm and F5 cancels.
Option Compare Text
Imports WindowsApplication1.MyProg
Public Class frmqt_chg_zdzk

#Region "全局变量"
  Dim Cur_TextBox As TextBox = txtzk
  Dim MinZKdj As Decimal = 0
#End Region

  Sub New(_SouZK As Decimal)
    ' 此调用是 Windows 窗体设计器所必需的。
    InitializeComponent()

    ' 在 InitializeComponent() 调用之后添加任何初始化。
    SetIcon(Me)
    txtzk.Text = _SouZK.ToString(OC_format_ZK_Xsd)

    Cur_TextBox = txtzk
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
    If IsNumeric(txtzk.Text) = False Then
      MessageBox.Show("折扣要求录入数值")
      txtzk.Focus()
      txtzk.SelectAll()
      Exit Sub
    End If

    Dim Lsng_Zk As Decimal = CDec(txtzk.Text)
    ' Unlike the quantity dialog, zero is accepted here; only negative values are refused.
    If Lsng_Zk < 0 Then
      MessageBox.Show("折扣不能小于0!")
      txtzk.Focus()
      txtzk.SelectAll()
      Exit Sub
    End If

    ' The comparison is strict, so a value exactly equal to LOA_Sng_Zk_Max_Val is accepted.
    If Lsng_Zk > LOA_Sng_Zk_Max_Val Then
      MessageBox.Show("折扣最大值不能超过:" & LOA_Sng_Zk_Max_Val.ToString(OC_format_ZK_Xsd))
      txtzk.Focus()
      txtzk.SelectAll()
      Exit Sub
    End If

    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

#End Region

  Private Sub frmqt_chg_sl_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    If Check_Is_TouchScreen_LS_Windows() = False Then
      '非触屏动态键盘方式
      PanKey.Visible = False
      Me.Height = Paninput.Height + 50
    End If
    ' Binding the number pad to txtzk makes its key presses write into the discount box.
    Uc_input_Num1.Input_Box = txtzk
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
  Private Sub txtzk_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtzk.KeyDown
    If e.KeyCode = Keys.Enter Then
      btnok_Click(Me, Nothing)
    End If
  End Sub
#End Region


End Class
