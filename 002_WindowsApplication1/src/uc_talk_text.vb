' Shows one chat message bubble. init sets the side, colours, avatar, text and time, and setting
' the text raises ContentsResized, which sizes the box and the control to fit the content. Option
' Compare Text makes the dispmode check case-insensitive, so "Right" also picks the right layout.
Option Compare Text
Public Class uc_talk_text
    '我方聊天图标
    Dim mylogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kh.png")
    '用户聊天图标
    Dim userlogpic As String = IO.Path.Combine(Application.StartupPath, "talk_kf.png")

    '初始化内容
    '@dispmode :显示模式   right :用户聊天信息 left:我方聊天信息
    '@ disptext:显示文字
    '@disptime: 显示时间
    Public Sub init(ByVal dispmode As String, ByVal disptext As String, ByVal disptime As String)
        ' Any other dispmode, including an empty string, gets the left layout.
        If dispmode = "right" Then
            Me.rtbtext.RightToLeft = RightToLeft.Yes
            Me.lbsendtime.Dock = DockStyle.Right
            Dim imagepath = userlogpic
            piclogo_right.Load(imagepath)
            Me.rtbtext.BackColor = Color.DarkTurquoise
            Me.rtbtext.ForeColor = Color.White
        Else
            Me.rtbtext.RightToLeft = RightToLeft.No
            Me.lbsendtime.Dock = DockStyle.Left
            Dim imagepath = mylogpic
            piclogo_left.Load(imagepath)
            Me.rtbtext.BackColor = Color.LightGray
            Me.rtbtext.ForeColor = Color.Black

        End If
        Me.rtbtext.Text = disptext
        Me.lbsendtime.Text = disptime

    End Sub


    Private Sub rtbtext_ContentsResized(sender As System.Object, e As System.Windows.Forms.ContentsResizedEventArgs) Handles rtbtext.ContentsResized
        ' The control's height is the text height plus the time panel plus a 10-pixel margin, so
        ' 40 px of text with a 20 px panel gives 70.
        Me.Height = e.NewRectangle.Height + pansendtime.Height + 10
        Me.rtbtext.Width = e.NewRectangle.Width
        Me.rtbtext.Height = e.NewRectangle.Height
    End Sub
End Class
