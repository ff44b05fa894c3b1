' A dialog for entering a non-negative decimal value in txtsl. OK closes the dialog only after the
' checks in btnok_Click pass, and Cancel closes it with Cancel. F2 and Enter take the OK path, and
' F5 takes the Cancel path. The on-screen keypad panel PanKey can be toggled, and the form's
' height is resized around it.
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.MyVal

Public Class frmqt_chg_dj
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        Dim tmp_sl As Decimal
        If Not IsNumeric(txtsl.Text) Then
            MessageBox.Show("请录入数值！")
            Exit Sub
        End If

        Try
            ' The text has already passed IsNumeric, so the implicit conversion fails mainly when
            ' the value exceeds the Decimal range.
            tmp_sl = txtsl.Text
        Catch ex As OverflowException
            MessageBox.Show("您录入的数值过大！")
            Exit Sub
        End Try

        ' Values that fit in a Decimal but exceed OC_Max_Val are rejected with the same message.
        If tmp_sl > OC_Max_Val Then
            MessageBox.Show("您录入的数值过大！")
            Exit Sub

        End If

        ' Zero is accepted; only negative values are refused.
        If tmp_sl < 0 Then
            MessageBox.Show("数值不可以小于0！")
            Exit Sub
        Else
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub
    Public Sub New()
        InitializeComponent()
        SetIcon(Me)
        Cur_TextBox = txtsl
    End Sub

    Private Sub frmqt_chg_sl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Uc_input_Num1.Input_Box = txtsl
        If Check_Is_TouchScreen_LS_Windows() = False Then
            PanKey.Visible = False
            ' Hides the keypad on screens that are not touch screens; for example, a Paninput of
            ' 100 gives a form height of 150.
            Me.Height = Paninput.Height + 50
        End If
    End Sub

    Private Sub me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                btnok_Click(Me, Nothing)
            Case Keys.F5
                btncancel_Click(Me, Nothing)
        End Select

    End Sub
    Dim Cur_TextBox As TextBox = txtsl
    Private Sub txtsl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsl.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnok_Click(Me, Nothing)
        End If
    End Sub

    '显示数字段盘
    Private Sub btndj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndj.Click
        If PanKey.Visible = False Then
            PanKey.Visible = True
            ' Adds the 230-pixel keypad, so a Paninput of 100 gives a form height of 380.
            Me.Height = Paninput.Height + 230 + 50
            PanKey.Height = 230
        Else
            Me.Height = Paninput.Height + 50
            PanKey.Visible = False
        End If
    End Sub
End Class
