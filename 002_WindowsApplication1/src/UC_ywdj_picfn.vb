' Shows one picture entry as a clickable name and loads its image bytes into memoryStream, read
' from _pathfilenmae when that path is set or else from the database by _pic_bh. Clicking the name
' shows that stream in a topmost frmpic window, which is reused if it is already open. The close
' button raises Event_del, whose handler here is empty. initval fills memoryStream, so it must run
' before the link is clicked.
Option Compare Text

Public Class UC_ywdj_picfn


    Public _arrid As Integer = 0
    Public _pic_bh As String = 0
    Public _pathfilenmae As String = ""
    Public _name As String = ""
    Public memoryStream As System.IO.MemoryStream


    Public Event Event_del()
    Public Sub Work() Handles Me.Event_del
    End Sub


    Public Sub initval(ByVal arrid As Integer, ByVal pic_bh As String, ByVal name As String, ByVal pathfilename As String)
        Me._arrid = arrid
        Me._pic_bh = pic_bh
        Me._name = name
        Me._pathfilenmae = pathfilename
        Me.lbname.Text = Me._name
        get_memorystream()
    End Sub

    Private Sub get_memorystream()
        memoryStream = Nothing
        If Me._pathfilenmae <> "" Then

            Dim fs As System.IO.FileStream = Nothing
            Dim sr As System.IO.StreamReader = Nothing
            Dim bt() As Byte
            '1.打开文件
            fs = New System.IO.FileStream(Me._pathfilenmae, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            sr = New System.IO.StreamReader(fs)
            '2.读取二进制到缓冲区
            ReDim bt(fs.Length - 1)
            fs.Read(bt, 0, fs.Length)
            '3.文件流生成内存流
            memoryStream = New System.IO.MemoryStream(bt)
            '4.释放资源
            sr.Close()
            fs.Close()

        Else
            ' An empty path selects the database copy instead of a file.
            memoryStream = ywdj_pic.ywdj_pic.Read_MemoryStream_From_db(Me._pic_bh)
        End If

    End Sub


    Private Sub btncls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncls.Click


        RaiseEvent Event_del()

    End Sub


    Private Sub lbfn_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbname.LinkClicked
        '显示文件
        Dim s_frm As frmpic
        s_frm = MyProg.Check_WinForm_Open(frmpic.Name)
        If IsNothing(s_frm) Then
            s_frm = New frmpic()
            s_frm.TopMost = True
            s_frm.Show()
            ' myTop is really the x coordinate: with a 1920-wide work area and a 400-wide form, x
            ' = 1500, leaving 20 pixels at the right edge; myLeft sets y the same way from the
            ' height.
            Dim myTop As Integer = Screen.PrimaryScreen.WorkingArea.Width - s_frm.Width - 20
            Dim myLeft As Integer = Screen.PrimaryScreen.WorkingArea.Height - s_frm.Height - 20
            s_frm.Location = New Point(myTop, myLeft)
        End If
        Dim oldImg As Image = s_frm.PicDoc.Image
        s_frm.PicDoc.Image = New Bitmap(Me.memoryStream)
        ' The old image is disposed only after the new one is assigned, so the picture box never
        ' shows a disposed image.
        If oldImg IsNot Nothing Then oldImg.Dispose()

    End Sub

End Class
