' Moves pictures between this client and a remote HTTP server and prepares local JPEG copies for
' upload. upload_file posts a file to an upload URL with a softid query value and returns the
' server-assigned name read from the JSON reply. Img_compress and ClipToJpg each write a JPEG into
' the folder named by LOA_Str_IMGlist_Down_local_save_path, creating it if needed, and return the
' new full path. Each function signals failure by returning an empty string, because exceptions
' are caught inside.
Option Compare Text
Imports LitJson
Imports System.IO
Imports System.Collections.Specialized

'用于实现远程服务器的文件上传与下载
Namespace http_fileupload
Module mdl_http_fileupload

    '用于实现 在"进销存单据", 及 "图片管理"界面中, 用到的图片上传功能
    Public LOA_Str_IMGlist_Down_local_save_path As String = IO.Path.Combine(Application.StartupPath, "ftp_temp_img") + IO.Path.DirectorySeparatorChar


    '上传指定路径文件名的文件至远程的http服务器
    Public Function upload_file(ByVal locfullpathfn As String) As String
        Try
            If Not File.Exists(locfullpathfn) Then
                MessageBox.Show("文件不存在,上传失败!")
                Return ""
            End If

            '实现文件的上传
            Dim posturl As String = WindowsApplication1.ASHX.mdl_ashx.LOA_Str_IMGlist_url_upload
            Dim bigdatacollection As NameValueCollection = New NameValueCollection()
            bigdatacollection.Add("softid", Class_ocean.SOFTID)
            Dim web As System.Net.WebClient = New System.Net.WebClient()
            web.QueryString = bigdatacollection
            ' UploadFile sends the file with the softid pair in the query string and returns the
            ' raw response bytes, which are read here as UTF-8 JSON.
            Dim result() As Byte = web.UploadFile(posturl, "post", locfullpathfn)
            Dim postresult As String = System.Text.Encoding.UTF8.GetString(result)

            Dim mypost As JsonData = JsonMapper.ToObject(postresult)
            Dim retval As String = CStr(mypost("retval"))
            Dim newfn As String = ""
            ' Only a retval of "0" counts as success and yields newfn. Any other value returns an
            ' empty string with no message, unlike the missing-file and exception paths.
            If retval = "0" Then
                newfn = CStr(mypost("newfn"))
                Return newfn
            End If

            Return ""
        Catch ex As Exception
            MessageBox.Show("上传失败!" & vbNewLine & ex.Message)
            Return ""
        End Try
    End Function


    '压缩上传图片实现的算法
    Public Function Img_compress(ByVal fn As String, Optional ByVal Int_SmallSize As Integer = 1024) As String
        '将图片最长边压缩到 int_smallimgsize 大小,保存图片,然后返回图片文件名
        If Not File.Exists(fn) Then
            ' A missing source file returns an empty string with no message.
            Return ""
        End If

        '开始压缩
        Dim fs As Stream = Nothing
        Dim img As System.Drawing.Image = Nothing
        Dim tmpnewheight As Integer
        Dim tmpnewwidth As Integer

        Try
            ' The file is known to exist here; it is opened for reading only and may be open elsewhere.
            fs = New FileStream(fn, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            ' The stream stays open while img is in use, because an image decoded from a stream
            ' depends on it; both are released in Finally.
            img = System.Drawing.Bitmap.FromStream(fs)

            Dim temp_img_dir As String = LOA_Str_IMGlist_Down_local_save_path
            If Not Directory.Exists(temp_img_dir) Then '如果不存在本地保存图片的目录，就创建一个新的
                Directory.CreateDirectory(temp_img_dir)
            End If
            ' The millisecond timestamp keeps the names of successive calls apart; the output is
            ' JPEG even when no resizing happens.
            Dim tmp_imgfn As String = temp_img_dir & "temp_img_" & Now.ToString("yyyyMMddHHmmssfff") & ".jpg"
            ' Only an image whose longer side exceeds Int_SmallSize is scaled, and its aspect
            ' ratio is kept. For 3000 x 2000 with a limit of 1024, the height is 2000 / (3000 /
            ' 1024) = 682.67, rounded to 683 on assignment, and the width is 1024.
            If img.Height > Int_SmallSize Or img.Width > Int_SmallSize Then
                If img.Height > img.Width Then
                    tmpnewheight = Int_SmallSize
                    tmpnewwidth = img.Width / (img.Height / Int_SmallSize)
                Else
                    tmpnewheight = img.Height / (img.Width / Int_SmallSize)
                    tmpnewwidth = Int_SmallSize
                End If
                Using thumb As System.Drawing.Image = img.GetThumbnailImage(tmpnewwidth, tmpnewheight, Nothing, System.IntPtr.Zero)
                    thumb.Save(tmp_imgfn, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using

                Return tmp_imgfn
            Else
                img.Save(tmp_imgfn, System.Drawing.Imaging.ImageFormat.Jpeg)
                fs.Close()
                Return tmp_imgfn
            End If
        Catch ex As Exception
            MessageBox.Show("图片转换失败!" & vbNewLine & ex.Message)
            Return ""
        Finally
            ' Finally runs after both return paths and after the Catch, so the decoded image and
            ' the file stream are released however the method exits.
            If Not IsNothing(img) Then
                img.Dispose()
            End If
            If Not IsNothing(fs) Then
                fs.Close()
            End If
        End Try
    End Function

    '剪贴板直接读取图片，保存图片到缓存，并返回保存后的文件名
    Public Function ClipToJpg() As String
        Try
            If IsNothing(Clipboard.GetDataObject()) Then
                Return ""
            End If

            Dim dataObj As IDataObject = Clipboard.GetDataObject()
            ' Only clipboard content that offers a bitmap format is accepted; anything else
            ' returns an empty string.
            If Not dataObj.GetDataPresent(DataFormats.Bitmap) Then
                Return ""
            End If

            Dim temp_img_dir As String = LOA_Str_IMGlist_Down_local_save_path
            If Not Directory.Exists(temp_img_dir) Then '如果不存在本地保存图片的目录，就创建一个新的
                Directory.CreateDirectory(temp_img_dir)
            End If

            Dim gd As System.Guid = System.Guid.NewGuid
            ' A GUID with its dashes removed gives each paste its own 32-character file name in
            ' the shared folder.
            Dim tmp_imgfn As String = gd.ToString.Replace("-", "") & ".jpg"
            Dim tmp_imgfullfn As String = LOA_Str_IMGlist_Down_local_save_path & tmp_imgfn

            ' GetData with autoConvert True lets other image formats on the clipboard arrive as a
            ' bitmap, and the Using disposes it once the JPEG is written.
            Using clip_img As Image = CType(dataObj.GetData(DataFormats.Bitmap, True), Image)
                clip_img.Save(tmp_imgfullfn, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using

            Return tmp_imgfullfn
        Catch ex As Exception
            ' Any failure, such as an unreadable clipboard or a write error, returns an empty
            ' string with no message.
            Return ""
        End Try
    End Function

End Module
End Namespace
