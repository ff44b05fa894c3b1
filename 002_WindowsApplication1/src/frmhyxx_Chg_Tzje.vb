''' <summary>
''' Dialog that accepts a numeric amount and closes with OK only once the value is numeric and no
''' larger than OC_Max_Val, or closes with Cancel.
''' </summary>
Public Class frmhyxx_Chg_Tzje

    Private Sub txttzje_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txttzje.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, wrapping around.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        If IsNumeric(txttzje.Text) = False Then
            MessageBox.Show("数值录入有误！")
            Exit Sub
        End If
        ' The IsNumeric check runs first so CDec gets a parseable value; a value equal to the
        ' maximum passes.
        If CDec(txttzje.Text) > MyVal.Mdl_全局常量.OC_Max_Val Then
            MessageBox.Show("录入的数值过大！")
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub


    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
    End Sub
End Class
