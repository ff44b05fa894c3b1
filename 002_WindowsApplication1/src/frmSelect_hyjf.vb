' Dialog that checks its entry fields before closing with OK, while Cancel closes without checks.
' Checks run only while panjf is visible: for the optczjf choice, txtjfds must be numeric and at
' most OC_Max_Val; for the optczbfb choice, nudczbfb must be nonzero.
Imports WindowsApplication1.MyProg.Mdl_公共子程序
Imports WindowsApplication1.MyVal.Mdl_全局常量
Imports WindowsApplication1.Mdl_填充

Public Class frmSelect_hyjf

    Public Sub New()

        InitializeComponent()
        SetIcon(Me)
        Fill_Ywdjbz(cmbdjbz)

    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click
        If panjf.Visible Then
            If optczjf.Checked Then
                If Not IsNumeric(txtjfds.Text) Then
                    MessageBox.Show("积分录入有误！")
                    Return
                End If
                ' CDec runs only after IsNumeric has passed, so the conversion never sees text
                ' that failed that test.
                If CDec(txtjfds.Text) > OC_Max_Val Then
                    MessageBox.Show("录入的数值过大！")
                    Return
                End If
            End If
            If optczbfb.Checked Then
                If nudczbfb.Value = 0 Then
                    MessageBox.Show("百分比不能为0！")
                    Return
                End If
            End If
        End If
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtjfds_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtjfds.KeyDown, cmbdjbz.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus forward through tab-stop controls, including nested ones, and
            ' wraps past the last one.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
End Class
