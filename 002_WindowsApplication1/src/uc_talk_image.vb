' Lays out an image with its time label, docked right with the talk_kf.png logo or left with
' talk_kh.png, and opens the image's file in a new frmimg_disp window on double-click.
Option Compare Text

Public Class uc_talk_image
    Dim mylogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kh.png")
    Dim userlogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kf.png")

    Public Sub init(ByVal dispmode As String, ByVal disppicfn As String, ByVal disptime As String)
        ' Under Option Compare Text, "Right" also matches; any other value gets the left layout.
        If dispmode = "right" Then
            picimage.Dock = DockStyle.Right
            lbsendtime.Dock = DockStyle.Right
            Dim picfn As String = userlogpic
            piclogo_right.Load(picfn)
        Else
            picimage.Dock = DockStyle.Left
            lbsendtime.Dock = DockStyle.Left
            Dim picfn As String = mylogpic
            piclogo_left.Load(picfn)
        End If

        picimage.Load(disppicfn)
        ' Tag keeps the file path so the double-click handler can reopen it.
        picimage.Tag = disppicfn
        lbsendtime.Text = disptime
    End Sub


    Private Sub picimage_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles picimage.MouseDoubleClick
        Dim tfrm As New frmimg_disp
        tfrm.disp_pic_from_localfn(picimage.Tag, "", "")
        tfrm.Show()
    End Sub
End Class
