' Shows one picture in a PictureBox, taken from a local file, an in-memory image or a web URL,
' with a main and a secondary caption. The three disp_pic_from_* entry points hide the left and
' right panels. disp_pic is given a UC_imglist and a row index of its DGV, and it leaves those
' panels as they are. disp_pic stores that control and index in fields; the panel clicks and the
' arrow keys move the index by one and pass it to the control's look method. Pictures fetched over
' HTTP go through show_http_image, which keeps the bitmap it created in _http_img until a newer
' one replaces it or the form is disposed.
Option Compare Text
Imports System.Windows.Forms

Public Class frmimg_disp
    '显示本地文件图片，传入文件全路径名
    Public Sub disp_pic_from_localfn(ByVal picfn As String, ByVal remark As String, Optional sectitle As String = "")
        ' When the file is missing nothing happens at all: no message is shown, and the picture
        ' and captions keep their previous state.
        If IO.File.Exists(picfn) Then
            pic.Load(picfn)
            Me.Panleft.Visible = False
            Me.Panright.Visible = False
            Me.lbmain.Text = remark
            Me.lbsec.Text = sectitle
        End If
    End Sub

    '显示内存中的图片
    Public Sub disp_pic_from_image(ByVal img As System.Drawing.Image, ByVal remark As String, Optional sectitle As String = "")
        ' The image stays owned by the caller; it is not stored in _http_img, so the form's
        ' Disposed handler does not dispose it.
        Me.pic.Image = img
        Me.Panleft.Visible = False
        Me.Panright.Visible = False
        Me.lbmain.Text = remark
        Me.lbsec.Text = sectitle
    End Sub

    '显示网络上的图片,需传入url完整路径
    Public Sub disp_pic_from_http(ByVal picurl As String, ByVal remark As String, Optional sectitle As String = "")
        Try
            ' The picture is copied into its own bitmap, so the response and its stream can be
            ' closed at once.
            show_http_image(picurl)
            Me.Panleft.Visible = False
            Me.Panright.Visible = False
            Me.lbmain.Text = remark
            Me.lbsec.Text = sectitle
        Catch ex As Exception
            ' Any failure while downloading or decoding lands here before the panels and captions
            ' are touched, so they keep their previous state.
            MessageBox.Show("图片显示有误!")
        End Try
    End Sub

#Region "内部帮助程序,实现上/下一张"
    ''' <summary>
    ''' Row of _UC_imglist1.DGV whose picture is shown; disp_pic sets it, and the panel click
    ''' handlers move it by one within 0 and the last row index.
    ''' </summary>
    Dim _dgv_curr_row_index As Integer = 0
    Dim _UC_imglist1 As UC_imglist
    ''' <summary>
    ''' Bitmap most recently created by show_http_image; the form owns it and disposes it when
    ''' another HTTP picture replaces it or the form is disposed.
    ''' </summary>
    Dim _http_img As System.Drawing.Image

    Private Sub show_http_image(ByVal url As String)
        Dim newimg As System.Drawing.Image
        ' The nested Using blocks release the temporary image, the stream and the response in that
        ' order, even if decoding throws; newimg is the only object that outlives them.
        Using resp As System.Net.WebResponse = System.Net.WebRequest.Create(url).GetResponse()
            Using s As IO.Stream = resp.GetResponseStream()
                Using tmp As System.Drawing.Image = System.Drawing.Image.FromStream(s)
                    newimg = New System.Drawing.Bitmap(tmp)
                End Using
            End Using
        End Using
        ' The new bitmap is shown before the old one is disposed, so the PictureBox never points
        ' at a disposed image.
        Me.pic.Image = newimg
        If _http_img IsNot Nothing Then _http_img.Dispose()
        _http_img = newimg
    End Sub

    Private Sub frmimg_disp_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        If _http_img IsNot Nothing Then _http_img.Dispose()
        _http_img = Nothing
    End Sub
    '加载UC_imglist控件中的内容
    Public Sub disp_pic(ByRef UC_imglist1 As UC_imglist, ByVal dgv_curr_row_index As Integer)
        ' Reads the description, picfn and id cells of the given row and chooses a source. A picfn
        ' longer than five characters that starts with http, in any case, is downloaded.
        ' Otherwise, for a row whose id is above zero, picfn abc.jpg becomes the download folder
        ' path plus abc.jpg. Any other picfn is loaded as given. An empty cell or a failed load
        ' ends in the message box below.
        Try
            ' The index and control are stored first, so the panel handlers can still navigate
            ' from this row if loading the picture below fails.
            _dgv_curr_row_index = dgv_curr_row_index
            _UC_imglist1 = UC_imglist1

            Dim _tmp_imgdesc As String = UC_imglist1.DGV.Rows(dgv_curr_row_index).Cells("图片描述").Value.ToString
            Me.lbmain.Text = "图片描述 :  " & _tmp_imgdesc
            '读取文件名,如果是完整的http地址,就直接显示网络图片；如果是本地的文件名,就读取本地的文件
            Dim _tmp_fn As String = UC_imglist1.DGV.Rows(dgv_curr_row_index).Cells("picfn").Value.ToString
            Dim _Long_bill_id As Long = MyProg.Mdl_公共子程序.OC_DbFiledVal_Ret_LongVal(UC_imglist1.DGV.Rows(dgv_curr_row_index).Cells("id").Value)
            If _tmp_fn.Length > 5 Then
                If _tmp_fn.Substring(0, 4).ToUpper = "http".ToUpper Then
                    '说明是以http开头的网络穿过来的图片的路径和文件名
                    show_http_image(_tmp_fn)
                    ' Leaving here skips the id-based prefixing below, which would otherwise turn
                    ' the URL into a local path.
                    Exit Sub
                End If
            End If

            If _Long_bill_id > 0 Then
                '说明是从FTP服务器下载的图片文件
                _tmp_fn = http_fileupload.LOA_Str_IMGlist_Down_local_save_path & _tmp_fn
            End If

            '采用直接读取本地的文件
            Me.pic.Load(_tmp_fn)

        Catch ex As Exception
            MessageBox.Show("显示图片失败!" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub Panleft_MouseHover(sender As Object, e As System.EventArgs) Handles Panleft.MouseHover
        Me.Panleft.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Panleft_MouseLeave(sender As Object, e As System.EventArgs) Handles Panleft.MouseLeave
        Me.Panleft.BackColor = Color.White
    End Sub

    Private Sub Panright_MouseHover(sender As Object, e As System.EventArgs) Handles Panright.MouseHover
        Me.Panright.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub Panright_MouseLeave(sender As Object, e As System.EventArgs) Handles Panright.MouseLeave
        Me.Panright.BackColor = Color.White
    End Sub

    '上一张
    Private Sub Panleft_Click(sender As System.Object, e As System.EventArgs) Handles Panleft.Click
        Try
            ' Row 0 is the lower bound, and at that row the index is left unchanged. Any
            ' exception, including one raised before disp_pic has set _UC_imglist1, is swallowed
            ' with no message.
            If _dgv_curr_row_index = 0 Then
                MessageBox.Show("已经是第一张图片了!")
                Exit Sub
            End If

            _dgv_curr_row_index = _dgv_curr_row_index - 1

            _UC_imglist1.look(_dgv_curr_row_index)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Panright_Click(sender As System.Object, e As System.EventArgs) Handles Panright.Click
        Try
            ' With 5 rows the last index is 4, so at index 4 the index stays put and a message is
            ' shown. An empty grid also stops here, because the index is at least 0 and 0 >= -1.
            If _dgv_curr_row_index >= _UC_imglist1.DGV.Rows.Count - 1 Then
                MessageBox.Show("已经是最后一张的图片了!")
                Exit Sub
            End If

            _dgv_curr_row_index = _dgv_curr_row_index + 1

            _UC_imglist1.look(_dgv_curr_row_index)
        Catch ex As Exception
        End Try
    End Sub

#End Region


    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returning False for the four arrow keys, without calling the base, skips the default
    ''' arrow-key focus movement between child controls, so those keys stay free for the KeyDown
    ''' handler's navigation.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        '不提供子控件间的方向键切换功能
        Select Case keyData
            Case Keys.Down, Keys.Up, Keys.Left, Keys.Right
                Return False
            Case Else
                Return MyBase.ProcessDialogKey(keyData)
        End Select
    End Function
    Private Sub frmimg_disp_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim tmp_str As String = CInt(e.KeyCode)
        ' Left and Up go back one picture and Right and Down go forward, through the panel click
        ' handlers, so the same bounds checks and messages apply.
        Select Case e.KeyCode
            Case Keys.Left, Keys.Up
                Panleft_Click(Me, Nothing)
            Case Keys.Right, Keys.Down
                Panright_Click(Me, Nothing)
        End Select
    End Sub

    Private Sub frmimg_disp_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Try
            ' The panels' top edges sit at half the picture height. Panright is placed so that its
            ' right margin equals Panleft's left margin: pic width 800, Panleft.Left 10 and
            ' Panright.Width 40 give Panright.Left 750. The Double results are rounded when
            ' assigned to the Integer properties.
            Me.Panleft.Top = Me.pic.Height / 2
            Me.Panright.Left = Me.pic.Width - Me.Panleft.Left - Me.Panright.Width
            Me.Panright.Top = Me.pic.Height / 2
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnsave_Click(sender As System.Object, e As System.EventArgs) Handles btnsave.Click
        '图片另存为 .jpg格式
        Dim tmp_fm As New SaveFileDialog
        tmp_fm.Filter = "JPG文件|*.jpg"
        Dim strfn As String = ""
        If tmp_fm.ShowDialog = DialogResult.OK Then
            strfn = tmp_fm.FileName
        Else
            Exit Sub
        End If
        ' The dialog is shown first, so with no picture loaded the user picks a name and the
        ' method then returns without writing anything.
        If Me.pic.Image Is Nothing Then Exit Sub
        ' The picture is always encoded as JPEG, whatever extension the chosen name has.
        Me.pic.Image.Save(strfn, System.Drawing.Imaging.ImageFormat.Jpeg)
        MessageBox.Show("图表已保存为图片文件！" & vbNewLine & strfn)
    End Sub
End Class
