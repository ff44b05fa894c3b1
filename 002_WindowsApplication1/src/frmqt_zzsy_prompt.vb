''' <summary>
''' A prompt window that shows no text of its own and closes on the first Timer1 tick while visible,
''' or when the close button is clicked.
''' </summary>
Public Class frmqt_zzsy_prompt

    Public Sub New()
        InitializeComponent()
        ' 添加任何初始化代码。

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If Me.Visible = True Then
            Me.Close()
        End If

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub


End Class
