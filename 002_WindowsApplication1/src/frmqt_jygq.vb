' A dialog that closes with DialogResult OK or Cancel for its caller to read: F2 and Escape
' pressed on the form call the same two handlers, and the cmbbz combo box is filled on load.
Option Compare Text

Public Class frmqt_jygq

    Private Sub Btncancel_Click(sender As System.Object, e As System.EventArgs) Handles Btncancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnok_Click(sender As System.Object, e As System.EventArgs) Handles btnok.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

 
    Private Sub focusmove_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbbz.KeyDown, DTPrq1.KeyDown, txtkhmc.KeyDown, _
        txtsoudjbh.KeyDown




        Dim direct As String


        ' Option Compare Text makes the "up" and "down" checks ignore case; on "up", only txtkhmc,
        ' when it raised the key, takes focus back.
        direct = MyProg.Mdl_公共子程序.Proc_Cmb_Key(Me, sender, e)
        If direct = "up" Then
            If sender.Name.ToUpper = "txtkhmc".ToUpper Then
                txtkhmc.Focus()
            End If
        ElseIf direct = "down" Then

            '按键向下时的处理

        End If
    End Sub


    Private Sub frmqt_jygq_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intKeyCode As Keys
        intKeyCode = e.KeyCode

        Select Case intKeyCode
            Case Keys.F2
                ' The click handlers never read their e argument, so passing Nothing is enough
                ' here.
                btnok_Click(Me, Nothing)
            Case Keys.Escape
                Btncancel_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub frmqt_jygq_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Mdl_填充.Fill_Ywdjbz(Me.cmbbz)

    End Sub
End Class
