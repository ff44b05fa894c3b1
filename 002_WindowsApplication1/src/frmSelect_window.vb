' Small choice dialog whose three buttons each close it with a different result (Cancel, OK or
' Yes), so the caller tells close, all and select apart by the returned DialogResult.
Option Compare Text

Imports WindowsApplication1.MyProg

Public Class Frmselect_window

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnall.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnselect.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        SetIcon(Me)
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
End Class
