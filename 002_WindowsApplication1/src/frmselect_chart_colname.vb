' A dialog that lists the given column names in a combo box with the first one preselected, and
' returns OK only when the combo text is not empty. The caller reads cmblb for the choice.
Option Compare Text
Public Class frmselect_chart_colname

    Public Sub New(ColName() As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        MyProg.Mdl_公共子程序.SetIcon(Me)
        cmblb.Items.Clear()
        For I = 0 To ColName.GetUpperBound(0)
            cmblb.Items.Add(ColName(I))
        Next
        ' ColName must hold at least one element or this index fails.
        cmblb.Text = ColName(0)
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnok_Click(sender As Object, e As EventArgs) Handles btnok.Click
        If cmblb.Text = "" Then
            MessageBox.Show("请先选择！")
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmblb_KeyDown(sender As Object, e As KeyEventArgs) Handles cmblb.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
End Class
